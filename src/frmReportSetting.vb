Imports System.Xml

Public Class frmReportSetting

    Private Sub frmReportSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadTree()
    End Sub

    ''' <summary>
    ''' Builds a two-level tree from GetDataSet: each row of the first table becomes a parent node
    ''' named after the report, and each row of the second table with a matching ReportName becomes
    ''' a child carrying ReportCode as text and ReportId as Tag. Any exception, including a result
    ''' with fewer than two tables, is shown in a message box and leaves the tree partly filled.
    ''' </summary>
    Private Function LoadTree()
        Try
            Dim dsTree As New DataSet
            dsTree = GetDataSet()
            trvReports.Nodes.Clear()
            Dim tnode As New TreeNode
            Dim vnode As New TreeNode

            For i As Integer = 0 To dsTree.Tables(0).Rows.Count - 1
                tnode = New TreeNode
                tnode.Text = (dsTree.Tables(0).Rows(i)(0))
                ' Quotes are doubled so a name such as Jack's becomes Jack''s and the Select
                ' filter still parses.
                Dim dr() As DataRow = dsTree.Tables(1).Select(" ReportName = '" & dsTree.Tables(0).Rows(i)(0).ToString().Replace("'", "''") & "'")
                If dr.Length > 0 Then
                    For c As Integer = 0 To dr.Length - 1
                        vnode = New TreeNode
                        vnode.Text = dr(c)("ReportCode")
                        ' Only child nodes get a Tag, and AfterSelect reads it back as the report
                        ' id to load.
                        vnode.Tag = dr(c)("ReportId")
                        vnode.ForeColor = Color.Blue
                        tnode.Nodes.Add(vnode)
                    Next
                End If
                trvReports.Nodes.Add(tnode)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Function

    Private Function GetDataSet()
        Dim xmlDoc As New Xml.XmlDocument
        Dim wvsService As New WovenServ.WovenService
        Dim ds As New DataSet

        ' The procedure result is reloaded into an XmlDocument so that cnvtToDs can turn it into
        ' the DataSet that LoadTree indexes.
        xmlDoc.LoadXml(wvsService.FillDatasetFromProcedure("Sh_ReportMaster", Nothing).OuterXml())
        ds = cnvtToDs(xmlDoc)
        Return ds
    End Function

    ''' <summary>
    ''' View state: only Edit is enabled and the grid is locked.
    ''' </summary>
    Private Function WhenEdit()
        btnEdit.Enabled = True
        btnSave.Enabled = False
        btnCancel.Enabled = False
        grdDetails.Enabled = False
    End Function

    ''' <summary>
    ''' Editing state: all three buttons and the grid are enabled.
    ''' </summary>
    Private Function WhenSave()
        btnEdit.Enabled = True
        btnSave.Enabled = True
        btnCancel.Enabled = True
        grdDetails.Enabled = True
    End Function

    ''' <summary>
    ''' Clears the grid and disables everything, so Edit stays off until another report is selected.
    ''' </summary>
    Private Function WhenCancel()
        btnEdit.Enabled = False
        btnSave.Enabled = False
        btnCancel.Enabled = False
        grdDetails.Enabled = False
        grdDetails.MaxRows = 0
    End Function

    ''' <summary>
    ''' Same buttons as WhenEdit, but the grid's enabled state is left unchanged.
    ''' </summary>
    Private Function DisableButtons()
        btnEdit.Enabled = True
        btnSave.Enabled = False
        btnCancel.Enabled = False
    End Function
    Private Sub trvReports_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvReports.AfterSelect
        ' A tag that evaluates to 0 marks a report-name node, so only the buttons are reset and
        ' the grid keeps its current rows.
        If Val(e.Node.Tag) = 0 Then
            DisableButtons()
            Exit Sub
        End If
        ' Red marks the loaded report, and BeforeSelect turns it back to blue on the next
        ' selection.
        e.Node.ForeColor = Color.Red
        WhenEdit()

        LoadGrid(Val(e.Node.Tag))

    End Sub
    ''' <summary>
    ''' If the result has no tables, the grid is not touched and still shows the previous report.
    ''' </summary>
    Private Function LoadGrid(ByVal ReportId As Integer)
        Dim ds As New DataSet
        ds = GetGridDS(ReportId)
        If ds.Tables.Count > 0 Then
            With grdDetails
                .MaxRows = ds.Tables(0).Rows.Count
                For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                    ' Grid rows start at 1, so table row 0 goes to grid row 1.
                    .Row = i + 1
                    .Col = 1
                    ' Only "T" ticks the box; any other value clears it.
                    If ds.Tables(0).Rows(i)("Selected") = "T" Then
                        .Text = 1
                    Else
                        .Text = 0
                    End If
                    .Col = 2
                    .Text = ds.Tables(0).Rows(i)("ColumnName")
                    .Col = 3
                    ' Alignment is used directly as the combo's selected index.
                    .TypeComboBoxCurSel = ds.Tables(0).Rows(i)("Alignment")
                    .Col = 4
                    .Text = ds.Tables(0).Rows(i)("ColWidth")
                Next
            End With

        End If
    End Function

    Private Function GetGridDS(ByVal ReportId As Integer) As DataSet
        Dim xmlDoc As New XmlDocument
        Dim wvsServ As New WovenServ.WovenService
        Dim DS As New DataSet
        Dim strQuery As String
        ' ReportId is an Integer, so only digits are joined into the query.
        strQuery = " select * from tblreportdtl where reportid = " & ReportId.ToString
        xmlDoc.LoadXml(wvsServ.FillDatasetFromQuery(strQuery, Nothing).OuterXml)
        DS = cnvtToDs(xmlDoc)
        Return DS
    End Function

    Private Sub trvReports_BeforeSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles trvReports.BeforeSelect
        If trvReports.SelectedNode Is Nothing Then

        Else
            trvReports.SelectedNode.ForeColor = Color.Blue
        End If
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        WhenSave()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' This handler only returns the form to the view state and sends no grid data anywhere.
        WhenEdit()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        WhenCancel()
    End Sub
End Class
