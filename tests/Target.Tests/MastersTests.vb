Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' The Admin and Master screens against the server stand-in: each job run through the screen's own
' toolbar and handlers, its result read back through the program's proxy.
<Collection("WovenService")>
Public Class MastersTests
    Private ReadOnly Server As WovenServiceFixture

    Public Sub New(ByVal server As WovenServiceFixture)
        Me.Server = server
    End Sub

    Private Function Rows(ByVal sql As String) As DataTable
        Dim ds As New DataSet
        ds.ReadXml(New Xml.XmlNodeReader(Server.Service().ExecuteQuery(sql)))
        Return If(ds.Tables.Count = 0, New DataTable, ds.Tables(0))
    End Function

    ' Runs the job while a timer answers each message box it shows: Yes where it asks, else OK.
    Private Shared Sub Answering(ByVal owner As Form, ByVal job As Action)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each window As Form In Application.OpenForms
                                       If window Is owner OrElse Not window.Visible OrElse Not window.Modal Then Continue For
                                       Dim buttons = window.Controls.OfType(Of Button)().ToList()
                                       Dim yes = buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                                       If yes Is Nothing Then yes = buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = "OK")
                                       If yes IsNot Nothing Then yes.PerformClick() Else window.Close()
                                       Exit For
                                   Next
                               End Sub
        timer.Start()
        Try
            job()
        Finally
            timer.Dispose()
        End Try
    End Sub

    ' A toolbar button clicked as the user clicks it, found by its Tag.
    Private Shared Sub Click(ByVal form As Form, ByVal tag As String)
        Dim bar = CType(form.Controls.Find("tbrGeneral", True)(0), ToolBar)
        Dim button = bar.Buttons.Cast(Of ToolBarButton)().First(Function(b) CStr(b.Tag) = tag)
        Answering(form, Sub() GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(bar, {New ToolBarButtonClickEventArgs(button)}))
    End Sub

    Private Shared Function Field(ByVal form As Form, ByVal name As String) As Control
        Return form.Controls.Find(name, True)(0)
    End Function

    Private Shared Function Opened(Of T As {Form, New})(Optional ByVal tag As String = Nothing) As T
        Dim form As New T
        If tag IsNot Nothing Then form.Tag = tag
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub TheUOMMasterSavesANewUnitAndDeletesIt()
        Dim form = Opened(Of Target.FrmUOMMaster)()
        Click(form, "Add")
        Field(form, "txtUOMCode").Text = "DOZ"
        Field(form, "txtUOMDesc").Text = "Dozen"
        Click(form, "Save")
        Dim saved = Rows("select UOMId, UOMDesc from tblUOMMst where UOMCode = 'DOZ'")
        Assert.Equal("Dozen", saved.Rows(0)("UOMDesc"))
        Field(form, "txtUOMCode").Tag = saved.Rows(0)("UOMId")
        Click(form, "Delete")
        form.Close()
        Assert.Equal(0, Rows("select UOMId from tblUOMMst where UOMCode = 'DOZ'").Rows.Count)
    End Sub
End Class
