' The partial form holds the lookup routines behind the report selection screen. Each routine
' opens a clsGblSearch dialog with the typed text and an SQL filter fragment built from IDs held
' in other text boxes' Tag properties. On a confirmed pick (Ret = True) it copies names into Text
' and IDs into Tag, so a Tag is the shared state that narrows later lookups. The form's own Tag
' picks which search runs and which extra clauses apply, and a non-zero TxtOrderNo.Tag stops the
' order lookups until it is reset.
Imports System.Math
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing
Partial Public Class FrmReportSelNew
    Inherits System.Windows.Forms.Form

#Region " Help "
    ''' <summary>
    ''' Order lookup used for the production-plan report tags; once an order ID sits in
    ''' TxtOrderNo.Tag it returns at once. Besides the optional company, buyer, season and garment
    ''' filters, it always limits results to orders with a fabric or trim spec, a production-process
    ''' flag and at least one row in tblProdPlanHdr.
    ''' </summary>
    Public Sub ProdPlan()
        If Val(TxtOrderNo.Tag) <> 0 Then Exit Sub

        Dim IpoType As IPONO
        IpoType = Nothing

        Dim StrAppend As String = ""
        ' Val of a blank or non-numeric Tag is 0, so an unset filter adds nothing. A Tag of "12"
        ' appends " And CompanyID=12", and every clause starts with " And " so the fragments can
        ' be chained in any order.
        If Val(txtCompany.Tag) <> 0 Then
            StrAppend = " And CompanyID=" & Val(txtCompany.Tag)
        End If
        If Val(txtBuyerName.Tag) <> 0 Then
            StrAppend = StrAppend & " And BuyerID=" & Val(txtBuyerName.Tag)
        End If
        If Val(TxtSeason.Tag) <> 0 Then
            StrAppend = StrAppend & " And SeasonID=" & Val(TxtSeason.Tag)
        End If
        If Val(TxtGarment.Tag) <> 0 Then
            StrAppend = StrAppend & " And GarmentID=" & Val(TxtGarment.Tag)
        End If
        StrAppend = StrAppend & " And (FabSpec = 'Y'  or Trimspec  = 'Y')"
        StrAppend = StrAppend & " And ProdProcess = 'Y'"
        StrAppend = StrAppend & " And OrderID IN (Select OrderID from tblProdPlanHdr)"

        ' Results are copied only when Ret is True, so a cancelled search leaves every field
        ' unchanged.
        IpoType = GIPOHelp(Trim(Me.TxtIpono.Text), StrAppend, True)
        If IpoType.Ret = True Then
            Me.TxtIpono.Text = Val(IpoType.Ipono)
            Me.txtCompany.Text = Trim(IpoType.Company)
            Me.txtCompany.Tag = Trim(IpoType.CompanyID)
            Me.TxtOrderNo.Text = Trim(IpoType.OrderNo)
            Me.TxtOrderNo.Tag = Val(IpoType.Orderid)
            Me.TxtGarment.Text = Trim(IpoType.Garment)
            Me.TxtGarment.Tag = Val(IpoType.GarmentId)
            Me.TxtArtNo.Text = Trim(IpoType.Article)
            Me.TxtStyle.Text = Trim(IpoType.Style)
            Me.txtBuyerName.Text = Trim(IpoType.Buyer)
            Me.txtBuyerName.Tag = Val(IpoType.BuyerID)
            Me.TxtArtNo.Tag = Trim(IpoType.GarmentType)
            Me.TxtSeason.Text = Trim(IpoType.Season)
            Me.TxtSeason.Tag = Trim(IpoType.SeasonID)
            ' strsd and strdt are form-level values; ReturnDate strips any time part from the ship
            ' and factory delivery dates.
            strsd = ReturnDate(IpoType.ShipDate)
            strdt = ReturnDate(IpoType.FacDelDate)
        End If

    End Sub


    Private Sub liLblCompany_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles liLblCompany.LinkClicked
        ' The link works as a toggle: if a company is already chosen, the click clears both text
        ' and ID instead of searching, so a second click is needed to choose again.
        If Val(Me.txtCompany.Tag) <> 0 Then
            Me.txtCompany.Text = ""
            Me.txtCompany.Tag = ""
            Exit Sub
        End If

        CompanyHelp()
    End Sub


    ''' <summary>
    ''' IsNew selects which pair of boxes gets the result: the main filter boxes, or the "New" boxes
    ''' whose tags ShipIPOHelp reads. Focus moves on to the matching buyer box only when it is
    ''' enabled.
    ''' </summary>
    Private Sub CompanyHelp(Optional ByVal IsNew As Boolean = False)
        Dim cmpType As clsGblSearch.CompanyType
        Dim clsCo As New clsGblSearch
        cmpType = Nothing
        If IsNew = False Then
            cmpType = clsCo.CompanyHelp(Trim(Me.txtCompany.Text))
            If cmpType.Ret = True Then
                Me.txtCompany.Text = Trim(cmpType.Company)
                Me.txtCompany.Tag = Val(cmpType.CompanyId)
                If Me.txtBuyerName.Enabled = True Then
                    Me.txtBuyerName.Focus()
                End If
            End If
        Else
            cmpType = clsCo.CompanyHelp(Trim(Me.TextBoxComanyNew.Text))
            If cmpType.Ret = True Then
                Me.TextBoxComanyNew.Text = Trim(cmpType.Company)
                Me.TextBoxComanyNew.Tag = Val(cmpType.CompanyId)
                If Me.TextBoxBuyerNew.Enabled = True Then
                    Me.TextBoxBuyerNew.Focus()
                End If
            End If
        End If

    End Sub

    Private Sub liolblBuyerName_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles liolblBuyerName.LinkClicked
        ' Same clear-or-search toggle as the company link.
        If Val(Me.txtBuyerName.Tag) <> 0 Then
            Me.txtBuyerName.Text = ""
            Me.txtBuyerName.Tag = ""
            Exit Sub
        End If
        BuyerHelp()
    End Sub
    'Buyer Help
    Private Sub BuyerHelp(Optional ByVal IsNew As Boolean = False)
        Dim clsBuyer As New clsGblSearch
        Dim BuyerType As clsGblSearch.BuyerType

        If IsNew = False Then
            ' The buyer name and ID go into Text and Tag as returned, without Trim or Val. Later
            ' readers wrap the Tag in Val, so a blank ID still counts as no filter.
            BuyerType = clsBuyer.BuyerHelp(Trim(Me.txtBuyerName.Text), True, 0)
            If BuyerType.Ret = False Then Exit Sub
            Me.txtBuyerName.Text = BuyerType.Buyer
            Me.txtBuyerName.Tag = BuyerType.BuyerId
            If Me.TextBoxStyle.Enabled = True Then
                Me.TextBoxStyle.Focus()
            End If
        Else
            BuyerType = clsBuyer.BuyerHelp(Trim(Me.TextBoxBuyerNew.Text), True, 0)
            If BuyerType.Ret = False Then Exit Sub
            Me.TextBoxBuyerNew.Text = BuyerType.Buyer
            Me.TextBoxBuyerNew.Tag = BuyerType.BuyerId
            If Me.TextBoxIponoNew.Enabled = True Then
                Me.TextBoxIponoNew.Focus()
            End If
        End If
    End Sub

    Private Sub lilblIpoNo_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lilblIpoNo.LinkClicked
        ' The form Tag routes the IPO link: BuyerApproval and CT have dedicated searches, and
        ' otherwise ChkStyle chooses between the style list and the order search.
        If Me.Tag = "BuyerApproval" Then
            BuyerApprovalHelp()
        ElseIf Me.Tag = "CT" Then
            ShipIPOHelp()
        Else
            If Me.ChkStyle.Checked = True Then
                IPOList()
            Else
                OrderIdHelp()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Style-based IPO list. It filters on the prefixed columns M.CompanyId and B.BuyerId and skips
    ''' the buyer clause for a zero or negative ID. There is no order-tag guard, so it can be
    ''' reopened freely, and it fills the IPO, style and buyer but not the order number.
    ''' </summary>
    Private Sub IPOList()
        Dim clsIPO As New clsGblSearch
        Dim IPOType As New clsGblSearch.IPONO
        Dim StrAppend As String
        If Val(txtCompany.Tag) <> 0 Then
            StrAppend = " And M.CompanyId = " & Val(txtCompany.Tag)
        End If
        If Val(txtBuyerName.Tag) > 0 Then
            StrAppend = StrAppend & " and B.BuyerId=" & Val(txtBuyerName.Tag)
        End If

        IPOType = clsIPO.IPOStyleHelp(Trim(Me.TxtIpono.Text), StrAppend, True, True, True)
        If IPOType.Ret = False Then
            Exit Sub
        Else
            Me.TxtIpono.Text = IPOType.Ipono
            Me.TxtStyle.Text = IPOType.Style
            Me.txtBuyerName.Text = IPOType.Buyer
            Me.txtBuyerName.Tag = IPOType.BuyerID
        End If
        clsIPO = Nothing : IPOType = Nothing
    End Sub

    Private Function ReturnDate(ByVal inputDate As Object) As Date
        ' Longer inputs are cut to their first 10 characters, which drops a trailing time from a
        ' date string. The value is then parsed and rebuilt as year/month/day with zero padding
        ' (month 3 becomes "03", day 5 becomes "05") and parsed again, giving a date at midnight.
        ' An unparsable input makes CDate throw.
        If Len(inputDate) > 10 Then inputDate = Strings.Left(inputDate, 10)
        Return CDate(Year(CDate(inputDate)) & "/" & IIf(Month(CDate(inputDate)) < 10, "0" & Month(CDate(inputDate)), Month(CDate(inputDate))) & "/" & IIf(Day(CDate(inputDate)) < 10, "0" & Day(CDate(inputDate)), Day(CDate(inputDate))))
    End Function

    Private Function BuyerApprovalHelp() As Object
        ' Buyer-approval search. It is guarded by the order tag like the other order lookups, and
        ' its clauses use the Q. and H. prefixed columns expected by CriticalIPOHelp in this call.
        If Val(TxtOrderNo.Tag) <> 0 Then Exit Function

        Dim clsIPO As New clsGblSearch
        Dim IPOType As clsGblSearch.IPONO
        Dim StrAppend As String = ""
        IPOType = Nothing

        If Val(txtCompany.Tag) <> 0 Then
            StrAppend = " And Q.CompanyID=" & Val(txtCompany.Tag)
        End If
        If Val(txtBuyerName.Tag) <> 0 Then
            StrAppend = StrAppend & " And Q.BuyerID=" & Val(txtBuyerName.Tag)
        End If
        ' ChkClose always adds one of the two Completed conditions, so completed and open
        ' approvals are never listed together.
        If ChkClose.Checked = True Then
            StrAppend = StrAppend & " And H.Completed = 'Y'"
        Else
            StrAppend = StrAppend & " And H.Completed = 'N'"
        End If

        IPOType = clsIPO.CriticalIPOHelp(Trim(Me.TxtIpono.Text), StrAppend, False, False, False)
        If IPOType.Ret = True Then
            Me.TxtIpono.Text = Val(IPOType.Ipono)
            Me.txtCompany.Text = Trim(IPOType.Company)
            Me.txtCompany.Tag = Trim(IPOType.CompanyID)
            Me.TxtOrderNo.Text = Trim(IPOType.OrderNo)
            Me.TxtOrderNo.Tag = Val(IPOType.Orderid)
            Me.TxtGarment.Text = Trim(IPOType.Garment)
            Me.TxtGarment.Tag = Val(IPOType.GarmentId)
            Me.TxtArtNo.Text = Trim(IPOType.Article)
            Me.TxtStyle.Text = Trim(IPOType.Style)
            Me.txtBuyerName.Text = Trim(IPOType.Buyer)
            Me.txtBuyerName.Tag = Val(IPOType.BuyerID)
            Me.TxtArtNo.Tag = Trim(IPOType.GarmentType)
            Me.TxtSeason.Text = Trim(IPOType.Season)
            Me.TxtSeason.Tag = Trim(IPOType.SeasonID)
        End If
    End Function

    'Ipo help
    Private Sub OrderIdHelp()
        ' The production-plan tags are handed to ProdPlan before the guard, since ProdPlan applies
        ' its own guard and filters.
        If Me.Tag = "ProdPlan" Or Me.Tag = "ProdPlanStatus" Then
            ProdPlan() : Exit Sub
        End If

        If Val(TxtOrderNo.Tag) <> 0 Then Exit Sub

        Dim clsIPO As New clsGblSearch
        Dim IPOType As New clsGblSearch.IPONO
        Dim StrAppend As String = ""

        If Val(txtCompany.Tag) <> 0 Then
            StrAppend = " And CompanyID=" & Val(txtCompany.Tag)
        End If
        If Val(txtBuyerName.Tag) <> 0 Then
            StrAppend = StrAppend & " And BuyerID=" & Val(txtBuyerName.Tag)
        End If
        If Val(TxtSeason.Tag) <> 0 Then
            StrAppend = StrAppend & " And SeasonID=" & Val(TxtSeason.Tag)
        End If
        If Val(TxtGarment.Tag) <> 0 Then
            StrAppend = StrAppend & " And GarmentID=" & Val(TxtGarment.Tag)
        End If

        ' OC and ORDCON skip the fabric/trim spec requirement; every other form tag keeps it.
        Select Case Me.Tag
            Case "OC", "ORDCON"

            Case Else
                StrAppend = StrAppend & " And (FabSpec = 'Y'  or Trimspec  = 'Y')"
        End Select
        ' Tag-specific narrowing: CE needs a costing number, PP a purchase-plan flag for fabric or
        ' trim, and OrdRecon the ORRFlag.
        If Me.Tag = "CE" Then
            StrAppend = StrAppend & " And CostNo > 0 "
        End If
        If Me.Tag = "PP" Then
            StrAppend = StrAppend & " And (PurPlanF = 'Y' Or PurPlanT = 'Y')"
        End If
        ' Closed is always filtered one way or the other here, unlike OrderIdHelpStyle where the
        ' combo can leave it open.
        If ChkClose.Checked = True Then
            StrAppend = StrAppend & " and Closed='Y'"
        Else
            StrAppend = StrAppend & " and Closed='N'"
        End If
        If Me.Tag = "OrdRecon" Then
            StrAppend = StrAppend & " and ORRFlag='Y'"
        End If
        If Me.Tag = "BuyerApproval" Then

            IPOType = clsIPO.CriticalIPOHelp(Trim(Me.TxtIpono.Text), StrAppend, False, True, False)
        Else
            IPOType = clsIPO.IPOHelp(Trim(Me.TxtIpono.Text), StrAppend, False, True, False, 1)
        End If
        If IPOType.Ret = False Then Exit Sub
        ' The IPO number, order number, order id and style are copied back. The order tag then
        ' makes the guard above skip a later lookup until it is cleared.
        Me.TxtIpono.Text = Val(IPOType.Ipono)
        Me.TxtOrderNo.Text = Trim(IPOType.OrderNo)
        Me.TxtOrderNo.Tag = Val(IPOType.Orderid)
        Me.TxtStyle.Text = Trim(IPOType.Style)
        ' After a CE selection, the pre- versus post-data is refreshed for the newly chosen order.
        If Me.Tag = "CE" Then
            GetPreVsPostData()
        End If

    End Sub

    ''' <summary>
    ''' Variant of OrderIdHelp that writes into TextBoxStyle and TextBoxIpoNo. strdflttext and
    ''' intcolindx go straight to IPOHelp, where OrderIdHelp passes the IPO text and 1.
    ''' </summary>
    Private Sub OrderIdHelpStyle(Optional ByVal BoolIPono As Boolean = True, Optional ByVal strdflttext As String = "", Optional ByVal intcolindx As Integer = 1)
        If Me.Tag = "ProdPlan" Or Me.Tag = "ProdPlanStatus" Then
            ProdPlan() : Exit Sub
        End If

        If Val(TxtOrderNo.Tag) <> 0 Then Exit Sub

        Dim clsIPO As New clsGblSearch
        Dim IPOType As New clsGblSearch.IPONO
        Dim StrAppend As String = ""

        If Val(txtCompany.Tag) <> 0 Then
            StrAppend = " And CompanyID=" & Val(txtCompany.Tag)
        End If
        If Val(txtBuyerName.Tag) <> 0 Then
            StrAppend = StrAppend & " And BuyerID=" & Val(txtBuyerName.Tag)
        End If
        If Val(TxtSeason.Tag) <> 0 Then
            StrAppend = StrAppend & " And SeasonID=" & Val(TxtSeason.Tag)
        End If
        If Val(TxtGarment.Tag) <> 0 Then
            StrAppend = StrAppend & " And GarmentID=" & Val(TxtGarment.Tag)
        End If
        ' The style is matched as a prefix with single quotes doubled, so AB'C becomes StyleNo
        ' like 'AB''C%'.
        If Len(Trim(Me.TextBoxStyle.Text)) <> 0 Then
            StrAppend = StrAppend & " And StyleNo like '" & Replace(Trim(Me.TextBoxStyle.Text), "'", "''") & "%' "
        End If
        ' A non-blank TextBoxIpoNo.Tag pins the search to that one order ID.
        If Len(Trim(Me.TextBoxIpoNo.Tag)) <> 0 Then
            StrAppend = StrAppend & " And Orderid=" & Val(Me.TextBoxIpoNo.Tag)
        End If
        Select Case Me.Tag
            Case "OC", "ORDCON"

            Case Else
                StrAppend = StrAppend & " And (FabSpec = 'Y'  or Trimspec  = 'Y')"
        End Select
        If Me.Tag = "CE" Then
            StrAppend = StrAppend & " And CostNo > 0 "
        End If
        If Me.Tag = "PP" Then
            StrAppend = StrAppend & " And (PurPlanF = 'Y' Or PurPlanT = 'Y')"
        End If
        ' ComboBoxClosed index 1 keeps open orders and index 2 closed ones; index 0 or any other
        ' index adds no Closed filter, so both are listed.
        If Me.ComboBoxClosed.SelectedIndex = 1 Then
            StrAppend = StrAppend & " and Closed='N'"
        ElseIf Me.ComboBoxClosed.SelectedIndex = 2 Then
            StrAppend = StrAppend & " and Closed='Y'"
        End If
        If Me.Tag = "OrdRecon" Then
            StrAppend = StrAppend & " and ORRFlag='Y'"
        End If
        If Me.Tag = "BuyerApproval" Then
            IPOType = clsIPO.CriticalIPOHelp(Trim(Me.TextBoxStyle.Text), StrAppend, False, True, False)
        Else
            IPOType = clsIPO.IPOHelp(Trim(strdflttext), StrAppend, False, True, False, intcolindx)
        End If
        If IPOType.Ret = False Then Exit Sub
        ' BoolIPono decides whether the IPO number and order ID are copied as well as the style.
        If BoolIPono = True Then
            Me.TextBoxStyle.Text = Val(IPOType.Style)
            Me.TextBoxIpoNo.Text = Val(IPOType.Ipono)
            Me.TextBoxIpoNo.Tag = Val(IPOType.Orderid)
        Else
            Me.TextBoxStyle.Text = Val(IPOType.Style)
        End If
        ' The style text is overwritten with the trimmed style in both branches, so this value is
        ' the one that stays.
        Me.TextBoxStyle.Text = Trim(IPOType.Style)
        ' Focus goes to the closed-status filter when it is shown, otherwise straight to the View
        ' button.
        If Me.ComboBoxClosed.Visible = True Then
            Me.ComboBoxClosed.Focus()
        Else
            Me.ButtonView.Focus()
        End If
        If Me.Tag = "CE" Then
            GetPreVsPostData()
        End If

    End Sub

    ' ''ShipmentHelp
    Public Sub ShipIPOHelp()
        ' Shipment IPO search. The guard reads TxtOrderNo.Tag and the company and buyer filters
        ' come from the "New" boxes, while the season and garment filters are shared with the main
        ' lookups.
        If Val(TxtOrderNo.Tag) <> 0 Then Exit Sub
        Dim clsship As clsGblSearch
        Dim IPOType As clsGblSearch.ShipIpoNoType
        Dim StrAppend As String = ""
        clsship = New clsGblSearch
        IPOType = Nothing

        If Val(TextBoxComanyNew.Tag) <> 0 Then
            StrAppend = " And CompanyID=" & Val(TextBoxComanyNew.Tag)
        End If
        If Val(TextBoxBuyerNew.Tag) <> 0 Then
            StrAppend = StrAppend & " And BuyerID=" & Val(TextBoxBuyerNew.Tag)
        End If
        If Val(TxtSeason.Tag) <> 0 Then
            StrAppend = StrAppend & " And SeasonID=" & Val(TxtSeason.Tag)
        End If
        If Val(TxtGarment.Tag) <> 0 Then
            StrAppend = StrAppend & " And GarmentID=" & Val(TxtGarment.Tag)
        End If

        IPOType = clsship.ShipIpoHelp(Trim(Me.TextBoxIponoNew.Text), StrAppend)
        If IPOType.Ret = True Then
            ' The current colour is placed in TextBoxColorOld, and focus moves to TextBoxColorNew
            ' when it is enabled.
            Me.TextBoxIponoNew.Text = Val(IPOType.IpoNo)
            Me.TextBoxOrdernoNew.Text = Trim(IPOType.OrderNo)
            Me.TextBoxOrdernoNew.Tag = Val(IPOType.OrderId)
            Me.TextBoxStyleNew.Text = Trim(IPOType.Style)
            Me.TextBoxColorOld.Text = Trim(IPOType.color)
            If Me.TextBoxColorNew.Enabled = True Then
                Me.TextBoxColorNew.Focus()
            End If
        End If
        Exit Sub
    End Sub


    Private Sub lilblGarment_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lilblGarment.LinkClicked
        ' The link passes a synthetic F2 key press to TxtGarment_KeyDown, so clicking it does
        ' whatever that handler does for F2.
        TxtGarment_KeyDown(sender, New KeyEventArgs(Keys.F2))
    End Sub
    ''F2F3 Related Code
    Private Sub GarmentHelp()
        Dim clsGarment As New clsGblSearch
        Dim GarmentType As clsGblSearch.GarmentType
        GarmentType = Nothing
        ' A confirmed garment sets text and ID, then moves focus to the season box when it is
        ' enabled.
        GarmentType = clsGarment.GarmentMaster(Trim(TxtGarment.Text), False, "", "")
        If GarmentType.Ret = True Then
            TxtGarment.Text = Trim(GarmentType.Garment)
            TxtGarment.Tag = Val(GarmentType.GarmentId)
            If TxtSeason.Enabled = True Then
                TxtSeason.Focus()
            End If
        End If
    End Sub

    Private Sub lilblSeason_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lilblSeason.LinkClicked
        ' Unlike the company and buyer links, this link has no clear-on-second-click branch here
        ' and always calls Season.
        Season()
    End Sub


#End Region


End Class
