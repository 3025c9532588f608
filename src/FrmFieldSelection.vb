' Lets the user tick which names from the comma-separated SelectedFields stay selected, and keeps
' the tick states in an XML file next to the executable. On load the list is filled from
' SelectedFields with every item ticked, then, if the file exists, ticks are restored by position
' from the DataSet table named after the file. Closing the dialog in any way joins the ticked
' names back into SelectedFields and rewrites the table. ColFilteredTbl then uses SelectedFields
' to remove unlisted columns from a DataTable.
Option Explicit On 

Imports System.Data.SqlClient
Imports System.Data
Imports ADODB
Public Class FrmFieldSelection
    ''' <summary>
    ''' Shared by ReadXml, AddTable and WriteXml; AddTable adds to it, so it must already be created
    ''' before AddTable is called.
    ''' </summary>
    Dim XmlDs As DataSet
    ''' <summary>
    ''' Any ticked item whose text occurs anywhere inside this string is left out of GetSelect's
    ''' result.
    ''' </summary>
    Dim StrCaption As String
    Dim StrSel As String

    Private Sub FrmFieldSelection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim xmlFile As New System.IO.FileInfo(Application.StartupPath & "\" & XmlFileName)
        ListAdd()
        If xmlFile.Exists = True Then
            LoadExistingValues()
        End If

    End Sub

    Private Function ListAdd()
        Dim strarray() As String
        Dim strarraysub As String
        ChkLstCol.Items.Clear()
        ChkLstCol.MultiColumn = True
        ' An empty SelectedFields leaves the list empty, and a value with no comma becomes one
        ' item; for "A, B" the items are "A" and " B", both ticked, with the space kept.
        If (SelectedFields <> "") Then
            If InStr(SelectedFields, ",") > 0 Then
                strarray = SelectedFields.Split(",")
                For Each strarraysub In strarray
                    ChkLstCol.Items.Add(strarraysub, True)
                Next
            Else
                ChkLstCol.Items.Add(SelectedFields, True)
            End If
        End If
    End Function

    Public Function LoadExistingValues()

        Call ReadXml(XmlFileName)

    End Function

    Public Function ReadXml(ByVal TableName As String)
        Try
            Dim StrFile As String
            Dim i As Integer
            StrFile = Application.StartupPath & "\" & TableName
            Dim XmlFile As New System.IO.FileInfo(StrFile)
            If XmlFile.Exists = True Then
                XmlDs = New DataSet
                XmlDs.ReadXml(StrFile)
                ' The table has the same name as the file; if the file holds no such table, a new
                ' one is built with every current list item marked selected.
                If XmlDs.Tables.Contains(TableName) = False Then
                    AddTable(TableName)
                End If
            Else
                If XmlDs Is Nothing Then
                    XmlDs = New DataSet
                    AddTable(TableName)
                End If
                If XmlDs.Tables.Contains(TableName) = False Then
                    AddTable(TableName)
                End If
            End If
            ' Row i is matched to list item i purely by position, so the saved rows must be in the
            ' same order as SelectedFields; if there are fewer rows than items, Rows(i) throws and
            ' the remaining items keep their ticks.
            For i = 0 To ChkLstCol.Items.Count - 1
                If XmlDs.Tables(TableName).Rows(i).Item("Select") Then
                    ChkLstCol.SetItemCheckState(i, CheckState.Checked)
                Else
                    ChkLstCol.SetItemCheckState(i, CheckState.Unchecked)
                End If
            Next
        Catch ex As Exception
            ' Any read failure still leaves a table of this name in XmlDs, so WriteXml can save
            ' later.
            If XmlDs Is Nothing Then
                XmlDs = New DataSet
                AddTable(TableName)
            End If
            If XmlDs.Tables.Contains(TableName) = False Then
                AddTable(TableName)
            End If
        End Try
    End Function

    Public Function AddTable(ByVal TableName As String)
        Dim i As Integer
        ' Row order follows list order, which is what the positional mapping in ReadXml and
        ' WriteXml relies on.
        Dim XmlTable As New DataTable(TableName)
        XmlTable.Columns.Add("Field", System.Type.GetType("System.String"))
        XmlTable.Columns.Add("Select", System.Type.GetType("System.Boolean"))

        Dim DtRow As DataRow
        For i = 0 To ChkLstCol.Items.Count - 1
            DtRow = XmlTable.NewRow
            DtRow.Item("Field") = ChkLstCol.Items(i).ToString
            DtRow.Item("Select") = True
            XmlTable.Rows.Add(DtRow)
        Next
        XmlDs.Tables.Add(XmlTable)
    End Function

    Public Function WriteXml(ByVal TableName As String)
        Dim i As Integer
        Try
            If XmlDs Is Nothing Then
                XmlDs = New DataSet
                AddTable(TableName)
            End If
            If XmlDs.Tables.Contains(TableName) = False Then
                AddTable(TableName)
            End If
            For i = 0 To ChkLstCol.Items.Count - 1
                ' Check states are written back by position, so a row is first added for each
                ' list item the table lacks.
                If i >= XmlDs.Tables(TableName).Rows.Count Then
                    XmlDs.Tables(TableName).Rows.Add(ChkLstCol.Items(i).ToString, True)
                End If
                XmlDs.Tables(TableName).Rows(i).Item("Select") = ChkLstCol.GetItemChecked(i)
            Next
            ' The whole DataSet is written, so other tables read from the file are saved back as
            ' well.
            XmlDs.WriteXml(Application.StartupPath & "\" & TableName)
        Catch ex As Exception
            MsgBox("Unable to save settings " & ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

    End Function

    Private Function GetSelect() As String
        Dim i As Integer

        ' With items A, B, C and only A and C ticked, the loop builds "A,C," and the Substring
        ' below removes the trailing comma to give "A,C".
        If ChkLstCol.CheckedIndices.Count > 0 Then
            For i = 0 To ChkLstCol.Items.Count - 1
                If ChkLstCol.GetItemChecked(i) Then
                    If InStr(StrCaption, ChkLstCol.Items(i).ToString) = 0 Then
                        GetSelect = GetSelect & Trim(ChkLstCol.Items(i).ToString) & ","
                    End If
                Else
                End If
            Next
            GetSelect = GetSelect.Substring(0, GetSelect.Length - 1)
        Else
            GetSelect = ""
        End If
        Return GetSelect
    End Function

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        BindFinalString()
        Me.Close()

    End Sub

    ''' <summary>
    ''' SelectedFields is updated first, then the tick states are saved under the same file name
    ''' that ReadXml loads.
    ''' </summary>
    Public Function BindFinalString()
        SelectedFields = GetSelect()
        WriteXml(XmlFileName)
    End Function

    Private Sub FrmFieldSelection_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        BindFinalString()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        BindFinalString()
        Me.Close()
    End Sub
    Private Function FieldListed(ByVal FieldName As String) As Boolean
        Dim strarraysub As String
        ' Each entry is trimmed before an exact, case-sensitive comparison with the column name.
        For Each strarraysub In SelectedFields.Split(",")
            If Trim(strarraysub) = FieldName Then Return True
        Next
        Return False
    End Function

    Public Function ColFilteredTbl(ByVal dt As DataTable) As DataTable

        Try
            ' Looping over a copy of the columns lets dt.Columns be changed inside the loop
            ' without breaking the enumeration.
            For Each DC As DataColumn In New ArrayList(dt.Columns)

                ' A column is kept when its name is one of the entries in SelectedFields; every
                ' other column is removed from dt itself, and dt is returned.
                If Not FieldListed(DC.ColumnName) Then
                    dt.Columns.Remove(DC.ColumnName)
                    dt.AcceptChanges()
                End If

            Next
            Return dt
        Catch ex As Exception
            ' After the message the function ends without a Return, so the caller receives Nothing
            ' rather than dt.
            MsgBox(ex.Message)
        End Try
    End Function
End Class
