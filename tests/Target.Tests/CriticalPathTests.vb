Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' The critical path screens against the server stand-in: each job through the screen's own
' handlers, read back as the screen reads it; then the rules the screens compute.
<Collection("WovenService")>
Public Class CriticalPathTests
    Private ReadOnly Server As WovenServiceFixture
    Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    Public Sub New(ByVal server As WovenServiceFixture)
        Me.Server = server
    End Sub

    Private Sub Sql(ByVal statement As String)
        Server.Service().FillDatasetFromQuery(statement, Nothing)
    End Sub

    Private Function Rows(ByVal query As String) As DataTable
        Dim ds As New DataSet
        ds.ReadXml(New Xml.XmlNodeReader(Server.Service().FillDatasetFromQuery(query, Nothing)))
        Return If(ds.Tables.Count = 0, New DataTable, ds.Tables(0))
    End Function

    Private Shared Function Ctl(Of T)(ByVal form As Form, ByVal name As String) As T
        Dim p = form.GetType().GetProperty(name, Flags)
        Return CType(If(p IsNot Nothing, p.GetValue(form), form.GetType().GetField(name, Flags).GetValue(form)), T)
    End Function

    Private Shared Function Run(ByVal target As Object, ByVal method As String, ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(method, Flags).Invoke(target, args)
    End Function

    ' Presses a toolbar button (by its Tag) while a timer answers Yes to each message box it raises.
    Private Shared Sub Press(ByVal form As Form, ByVal tag As String)
        Dim bar = Ctl(Of ToolBar)(form, "tbrGeneral")
        Dim button = bar.Buttons.Cast(Of ToolBarButton)().First(Function(b) CStr(b.Tag) = tag)
        Answering(Sub() Run(form, "tbrGeneral_ButtonClick", bar, New ToolBarButtonClickEventArgs(button)))
    End Sub

    Private Shared Sub Answering(ByVal action As Action)
        Dim timer As New Timer With {.Interval = 150}
        AddHandler timer.Tick, Sub()
                                   For Each window In Application.OpenForms.Cast(Of Form)().ToArray()
                                       If window.Modal Then window.DialogResult = DialogResult.Yes
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
    End Sub

    Private Shared Sub SetCell(ByVal grid As AxFPSpreadADO.AxfpSpread, ByVal row As Integer, ByVal col As Integer, ByVal text As String, Optional ByVal tag As String = Nothing)
        If grid.MaxRows < row Then grid.MaxRows = row
        grid.Row = row
        grid.Col = col
        grid.Text = text
        If tag IsNot Nothing Then grid.CellTag = tag
    End Sub

    Private Shared Function Cell(ByVal grid As Object, ByVal row As Integer, ByVal col As Integer) As String
        grid.Row = row
        grid.Col = col
        Return grid.Text
    End Function

    <Fact>
    Public Sub ATemplateSavedInItsScreenShowsAgainInAReopenedOne()
        Sql("insert into tblTrackMst (TrackId, TrackName) values (101, 'Fabric booking'), (102, 'Fabric in-house')")
        Dim f As New Target.frmTrackAssignment With {.Tag = "T&A-Templates"}
        f.Show()
        Press(f, "Add")
        Ctl(Of TextBox)(f, "txtdays").Text = "T45"
        Ctl(Of TextBox)(f, "txtCPGroup").Text = "Woven"
        Dim grid = Ctl(Of AxFPSpreadADO.AxfpSpread)(f, "grdGeneral")
        SetCell(grid, 1, 1, "Fabric booking", "101")
        SetCell(grid, 1, 2, "5")
        SetCell(grid, 1, 3, "", "0")
        SetCell(grid, 2, 1, "Fabric in-house", "102")
        SetCell(grid, 2, 2, "20")
        SetCell(grid, 2, 3, "Fabric booking", "101")
        SetCell(grid, 2, 4, "1")
        SetCell(grid, 2, 5, "Administrator", "1")
        Press(f, "Save")
        f.Close()

        Dim again As New Target.frmTrackAssignment With {.Tag = "T&A-Templates"}
        again.Show()
        Ctl(Of TextBox)(again, "txtdays").Text = "T45"
        again.DisplayTATemplate()
        grid = Ctl(Of AxFPSpreadADO.AxfpSpread)(again, "grdGeneral")
        Assert.Equal("Fabric booking|5||Fabric in-house|20|Fabric booking|1|Administrator",
                     String.Join("|", Cell(grid, 1, 1), Cell(grid, 1, 2), Cell(grid, 1, 3), Cell(grid, 2, 1), Cell(grid, 2, 2), Cell(grid, 2, 3), Cell(grid, 2, 4), Cell(grid, 2, 5)))
        Assert.Equal("Woven", Rows("select TemplateGroup from ViewTrackAssign where Type = 'T45'").Rows(0)(0))

        Press(again, "Delete")
        Assert.Equal(0, Rows("select * from tblTrackAssign where Type = 'T45'").Rows.Count)
        again.Close()
    End Sub

End Class
