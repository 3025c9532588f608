' Toolbar clicks drive one record through its life cycle. Add and Edit set OPTYPE and put the form
' into edit mode. Save checks the CriticalPathS dataset and then sends it to a WovenService object
' for an insert or an update, and Delete sends it for deletion. After each successful save, update
' or delete, HistorySave runs and Init resets the form to its search state. cnvtToDs turns an XML
' document into a DataSet of string columns.
Imports System
Imports System.Xml
Imports System.Data
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices.ComTypes
Imports System.Web
Imports IsstControls
Imports Microsoft.Office.Interop

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Each direct child of the document element becomes one row. Siblings with the same
    ''' element name share one table named after them, and the first of them supplies the columns;
    ''' a later one adds any column it lacks. For example, Root holding Header, Detail, Detail gives
    ''' a Header table with 1 row and a Detail table with 2 rows.
    ''' </summary>
    Public Function cnvtToDs(ByVal xdoc As XmlDocument) As DataSet


        Dim ds As New DataSet
        Dim xDtNode As XmlNode
        Dim dtCount As XmlNode
        Dim dr As DataRow
        Dim i As Long
        Dim dt As DataTable
        Dim tblName As String

        ' The document must have a root element. A root with no children returns an empty DataSet.
        If xdoc.DocumentElement.HasChildNodes Then
            For Each xDtNode In xdoc.DocumentElement.ChildNodes

                ' tblName starts as Nothing, which VB compares as an empty string, so the first
                ' node always opens a new table. A name met again after a different name adds
                ' rows to the table already opened with that name.
                If tblName <> xDtNode.Name AndAlso Not ds.Tables.Contains(xDtNode.Name) Then
                    tblName = xDtNode.Name
                    dt = New DataTable(tblName)
                    dr = dt.NewRow
                    ' The first node's children become the columns, in document order. A first
                    ' node with no children gives a table with one row and no columns.
                    For i = 0 To xDtNode.ChildNodes.Count - 1
                        dtCount = xDtNode.ChildNodes.Item(i)
                        dt.Columns.Add(dtCount.Name)
                        dr(dtCount.Name) = Trim(xDtNode.ChildNodes(i).InnerText)
                    Next
                    dt.Rows.Add(dr)
                    ds.Tables.Add(dt)
                Else
                    If tblName <> xDtNode.Name Then
                        tblName = xDtNode.Name
                        dt = ds.Tables(tblName)
                    End If
                    dr = dt.NewRow
                    ' If a later node repeats a child name, the later value overwrites the earlier
                    ' one in that row.
                    For i = 0 To xDtNode.ChildNodes.Count - 1
                        dtCount = xDtNode.ChildNodes.Item(i)
                        ' A child that the first node with that name lacks adds its column.
                        If Not dt.Columns.Contains(dtCount.Name) Then dt.Columns.Add(dtCount.Name)
                        dr(dtCount.Name) = Trim(xDtNode.ChildNodes(i).InnerText)
                    Next
                    dt.Rows.Add(dr)
                End If

            Next
        End If
        Return ds
    End Function

    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Try
            ' Tag is matched against these strings. A button whose Tag matches no case does
            ' nothing.
            Select Case e.Button.Tag
                Case "Add"
                    OPTYPE = "New"
                    EnableForNew()
                    ToolbarWhenAdd(tbrGeneral)
                Case "Edit"
                    OPTYPE = "Edit"
                    ToolbarWhenAdd(tbrGeneral)
                    EnableForEdit()
                Case "Delete"
                    ' Answering No leaves OPTYPE and the data unchanged.
                    If MsgBox("Do U Want Delete? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    OPTYPE = "Delete"
                    Delete()
                Case "Exit"
                    Me.Close()
                Case "Mode"
                    Init()
                Case "Save"
                    ' ValidToSave shows its own message and sets focus on failure. It also runs
                    ' RefreshList before Save is reached.
                    If ValidToSave() Then
                        Save()
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Sub Save()
        Dim ObjDBUtil As New WovenServ.WovenService
        ' Any OPTYPE other than "New" goes to UpdateCriticalPath.
        If OPTYPE = "New" Then
            ' The number returned by the insert is written into the single Header row. Only a
            ' value above zero counts as saved. Otherwise no message appears and the form keeps
            ' its data.
            CriticalPathS.Tables("Header").Rows(0)("CriticalPathNo") = ObjDBUtil.InsertCriticalPath(CriticalPathS)

            If CriticalPathS.Tables("Header").Rows(0)("CriticalPathNo") > 0 Then

                ResetHeaderBindings()
                HistorySave()
                MsgBox("Record Saved.", MsgBoxStyle.Information, Me.Text)
                Init()
            End If

        Else
            ' When the update returns False, nothing is shown and the form is not reset.
            If ObjDBUtil.UpdateCriticalPath(CriticalPathS) Then

                MsgBox("Record Updated.", MsgBoxStyle.Information, Me.Text)
                HistorySave()
                Init()
            End If

        End If
    End Sub
    Sub Delete()
        Dim ObjDBUtil As New WovenServ.WovenService
        ' On False, the record stays on screen and OPTYPE stays "Delete".
        If ObjDBUtil.DeleteCriticalPath(CriticalPathS) Then
            HistorySave()
            MsgBox("Record Deleted.", MsgBoxStyle.Information, Me.Text)
            Init()
        End If
    End Sub
    ''' <summary>
    ''' Checks run in order, and the first failure returns False. A bulk order needs a nonzero Ipono
    ''' and any other order needs a nonzero SampleID. At least one Detail row is also required.
    ''' </summary>
    Function ValidToSave() As Boolean
        If CBool(CriticalPathS.Tables("Header").Rows(0)("OrderTypeIsBulk")) Then
            If CriticalPathS.Tables("Header").Rows(0)("Ipono") = 0 Then
                MsgBox("Enter the IpoNo.", MsgBoxStyle.Information, Me.Text)
                txtIpono.Focus()
                Return False
            End If
        Else
            If CriticalPathS.Tables("Header").Rows(0)("SampleID") = 0 Then
                MsgBox("Enter the SampleNo.", MsgBoxStyle.Information, Me.Text)
                txtSampleNo.Focus()
                Return False
            End If
        End If
        If CriticalPathS.Tables("Detail").Rows.Count = 0 Then
            MsgBox("Enter atleast one task to save.", MsgBoxStyle.Information, Me.Text)
            Return False
        End If

        RefreshList()
        Return True

    End Function
    ''' <summary>
    ''' Runs after each successful save, update or delete, and for the Mode button. Clearing OPTYPE
    ''' means a later Save takes the update path until Add sets "New" again.
    ''' </summary>
    Sub Init()

        OPTYPE = ""
        LabelTrackChanges.Tag = ""

        ClearControls()
        EnableBeforeSearch()
        ToolbarWhenLoad(tbrGeneral)
        Me.txtCriticalPathNo.Focus()
    End Sub
    Sub ClearControls()
        CriticalPathS.Tables("Header").Rows.Clear()
        ' The row comes from table index 0. Rows.Add accepts it only if that table is Header,
        ' which leaves exactly one blank Header row for the bindings.
        CriticalPathS.Tables("Header").Rows.Add(CriticalPathS.Tables(0).NewRow)
        CriticalPathS.Tables("Detail").Rows.Clear()
        CriticalPathS.Tables("UserDetail").Rows.Clear()

        ' Rebinding after the rows change makes the controls show the blank row instead of the
        ' removed one.
        ResetHeaderBindings()
        ResetDetailBindings()

        grpOrderType.Enabled = True
        lsvHolidays.Items.Clear()
    End Sub

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    End Sub


End Class
