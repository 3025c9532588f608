Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' The F1 lookups: a clsGblSearch help opens the help list (frmHelp) on its query's rows from the
' server stand-in and hands back the row the user picks.
<Collection("WovenService")>
Public Class LookupTests
    Implements IClassFixture(Of WovenServiceFixture)
    Private ReadOnly Server As WovenServiceFixture

    Public Sub New(ByVal server As WovenServiceFixture)
        Me.Server = server
    End Sub

    Private Sub AddCountry(ByVal id As Integer, ByVal country As String, ByVal currency As String)
        Dim parameters() As Target.WovenServ.SqlParameter = {
            New Target.WovenServ.SqlParameter With {.ParameterName = "@Id", .Value = id},
            New Target.WovenServ.SqlParameter With {.ParameterName = "@Country", .Value = country},
            New Target.WovenServ.SqlParameter With {.ParameterName = "@Curr", .Value = currency}}
        Server.Service().FillDatasetFromQuery("insert into tblCountryMst (CountryId, Country, Curr, Symbol, Exchange, IntegerPart, RealPart) values (@Id, @Country, @Curr, '', 1, '', '')", parameters)
    End Sub

    ' Runs the lookup while a timer answers the first window it opens.
    Private Shared Function Answering(Of T)(ByVal lookup As Func(Of T), ByVal answer As Action(Of Form)) As T
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   For Each window As Form In Application.OpenForms
                                       If window.Visible Then
                                           timer.Stop()
                                           answer(window)
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            Return lookup()
        Finally
            timer.Dispose()
        End Try
    End Function

    <Fact>
    Public Sub TheCountryHelpListsTheSavedCountriesAndHandsBackThePickedOne()
        AddCountry(41, "Kenya", "KES")
        AddCountry(42, "Japan", "JPY")
        AddCountry(43, "Latvia", "EUR")
        Dim shown As New List(Of String)
        Dim picked = Answering(Function() New Target.clsGblSearch().CountryMaster(" Where CountryId < 50", ""),
                               Sub(help)
                                   Dim list = CType(help.Controls.Find("lstView", True)(0), ListView)
                                   For Each item As ListViewItem In list.Items
                                       shown.Add(item.Text)
                                   Next
                                   list.Items(1).Selected = True
                                   ' Enter on the list, as the user picks a row.
                                   GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, {New KeyEventArgs(Keys.Enter)})
                               End Sub)
        Assert.Equal({"Japan", "Kenya", "Latvia"}, shown)
        Assert.True(picked.Ret)
        Assert.Equal("Kenya|41|KES", picked.Country & "|" & picked.CountryId & "|" & picked.Currency)
    End Sub

    ' The many-row help (frmHelpmulti): every ticked row comes back.
    <Fact>
    Public Sub TheMultiCountryHelpHandsBackEveryTickedCountry()
        AddCountry(51, "Oman", "OMR")
        AddCountry(52, "Peru", "PEN")
        Dim picked = Answering(Function() New Target.clsGblSearch().CountryMasterNew(" Where CountryId > 50", ""),
                               Sub(help)
                                   Dim list = CType(help.Controls.Find("lstView", True)(0), ListView)
                                   For Each item As ListViewItem In list.Items
                                       item.Checked = True
                                   Next
                                   GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, {New KeyEventArgs(Keys.Enter)})
                               End Sub)
        Assert.True(picked.Ret)
        Assert.Equal({"Oman", "Peru"}, picked.Country)
        Assert.Equal({51, 52}, picked.CountryId)
    End Sub

    <Fact>
    Public Sub ASearchThatFindsNothingHandsBackNothingChosen()
        Dim shown As Form = Nothing
        Dim picked = Answering(Function() New Target.clsGblSearch().CountryMaster("", "", "Atlantis"),
                               Sub(box)
                                   shown = box
                                   box.Close()
                               End Sub)
        ' The program's "Records Not Found" message, not the help list.
        Assert.IsNotType(Of Target.frmHelp)(shown)
        Assert.False(picked.Ret)
        Assert.Equal(0, Target.modHelp.HelpDT.Rows.Count)
    End Sub

    ' A cut slip whose buyer is no longer in the buyer master: the one row found fails to copy,
    ' and no half-filled pick goes back as chosen.
    <Fact>
    Public Sub ACutSlipThatFailsToCopyIsNotHandedBackAsChosen()
        Server.Service().FillDatasetFromQuery("insert into tblSample_CutSlipHdr (SCutSlipId, SCutSlipNo, SCutslipDate, BuyerId, Company_id) values (6602, 6602, '2024-01-05', 9966, 1)", Nothing)
        Using boxes As New Dialogs()
            Dim picked = New Target.clsGblSearch().SampleCutSlipHelp("", " And SC.SCutSlipId=6602")
            Assert.Single(boxes.Seen)
            Assert.False(picked.Ret)
        End Using
    End Sub

    ' A buyer in no buyer group, picked by its name in the receipt's buyer help: it comes back
    ' with a blank group and no error box.
    <Fact>
    Public Sub AReceiptBuyerWithNoGroupIsHandedBackWithoutAnError()
        Server.Service().ExecuteQuery("insert into tblBuyerMst (BuyerId, Buyer, ShCode) values (6651, 'VEGA APPAREL', 'VA')")
        Target.modCommon.gblUserDet.strBuyerIds = "(6651)"
        Using boxes As New Dialogs()
            Dim picked = New Target.clsGblSearch().BuyerHelpForReceipt("VEGA", True)
            Assert.Empty(boxes.Seen)
            Assert.True(picked.Ret)
            Assert.Equal("VEGA APPAREL|6651|", picked.Buyer & "|" & picked.BuyerId & "|" & picked.BuyerGrp)
        End Using
    End Sub
End Class
