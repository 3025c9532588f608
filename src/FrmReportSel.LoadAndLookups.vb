' Drives a report-selection form: the Load handler lays the form out according to the string in
' Me.Tag, and the lookup routines fill the selection textboxes. Each lookup fills the shared
' StrColName, StrColCap and StrColWidth arrays and the HelpQry text, opens a frmHelp dialog, and
' then reads the first row of HelpDT back into the form. Textboxes carry the display text in Text
' and the key in Tag. Later steps test Tag with Val, so a nonzero Tag means a value has been
' picked. For the PPS mode, the checked state of six checklists is restored from settings.xml, or
' set to all checked when that file is missing or malformed.
#Region " Imports "

Imports AxFPUSpreadADO
Imports BarcodeLib.Barcode


#End Region
Partial Public Class FrmReportSel
    Inherits System.Windows.Forms.Form

#Region " Critical Help "
    ''' <summary>
    ''' Looks up a critical-order header and copies its company, buyer and order number onto the
    ''' form. The column arrays and HelpQry must be filled before frmHelp is created.
    ''' </summary>
    Function CritHelp(Optional ByVal StrDefText As String = "") As Object
        Dim StrClose As String

        ' ReDim with an upper bound of 10 gives 11 slots, indices 0 to 10. The three arrays stay
        ' index-aligned with each other and with the columns in the select list.
        ReDim StrColName(10)
        ReDim StrColCap(10)
        ReDim StrColWidth(10)
        StrColName(0) = "CriticalId" : StrColName(1) = "OrderNo" : StrColName(2) = "Buyer" : StrColName(3) = "CompanyId" : StrColName(4) = "BuyerId" : StrColName(5) = "Style" : StrColName(6) = "DelDt" : StrColName(7) = "EntryDt" : StrColName(8) = "Purpose" : StrColName(9) = "Completed" : StrColName(10) = "Company"

        StrColCap(0) = "Critical Id" : StrColCap(1) = "Order No" : StrColCap(2) = "Buyer" : StrColCap(3) = " " : StrColCap(4) = " " : StrColCap(5) = "Style" : StrColCap(6) = "Del Dt" : StrColCap(7) = "Entry Dt" : StrColCap(8) = "Purpose" : StrColCap(9) = "Completed" : StrColCap(10) = "Company"

        ' A width of 0 gives CompanyId, BuyerId and Completed no display width. CompanyId and
        ' BuyerId are still read from HelpDT below to fill the Tags.
        StrColWidth(0) = 50 : StrColWidth(1) = 100 : StrColWidth(2) = 100 : StrColWidth(3) = 0 : StrColWidth(4) = 0 : StrColWidth(5) = 80 : StrColWidth(6) = 100 : StrColWidth(7) = 60 : StrColWidth(8) = 60 : StrColWidth(9) = 0 : StrColWidth(10) = 80
        ' Only one completion state is listed at a time. When ChkClose is checked, only completed
        ' headers appear; otherwise only open ones.
        If ChkClose.Checked = True Then
            StrClose = " and A.Completed = 'Y'"
        Else
            StrClose = " and A.Completed = 'N'"
        End If
        HelpQry = " Select A.CriticalId ,A.OrderNo ,C.Buyer , A.CompanyId ,A.BuyerId  , A.Style ,"
        ' Conversion style 103 turns the dates into dd/mm/yyyy text, so these columns come back as
        ' strings rather than dates.
        HelpQry = HelpQry & " Convert(varchar(10),A.DelDt ,103) as DelDt  ,  CONVERT(VARCHAR(10),A.EntryDt,103) AS EntryDt ,"
        HelpQry = HelpQry & "A.Purpose ,A.Completed , B.Company  From tblCriticalHdr A ,tblCompanyMst B ,tblBuyerMst C "
        ' The joins are written as conditions in the Where clause. Ordering by CriticalID
        ' descending puts the newest headers first.
        HelpQry = HelpQry & " Where(A.CompanyID = B.CompanyID And A.BuyerID = C.BuyerID) " & StrClose & " order By A.CriticalID DESC"
        Dim frmHlp As New frmHelp
        ' The dialog is shown only when PopulateControls returns True.
        If frmHlp.PopulateControls(0, "Crititcal Help", 1, Trim(StrDefText), True) = True Then
            frmHlp.ShowDialog()
        End If
        Try
            ' An empty HelpDT means nothing was chosen, and the form fields keep their previous
            ' values.
            If HelpDT.Rows.Count <> 0 Then
                txtCompany.Text = HelpDT.Rows(0)("Company").ToString
                txtCompany.Tag = HelpDT.Rows(0)("CompanyId").ToString
                txtBuyerName.Text = HelpDT.Rows(0)("Buyer").ToString
                txtBuyerName.Tag = HelpDT.Rows(0)("BuyerId").ToString
                TxtOrderNo.Text = HelpDT.Rows(0)("OrderNo").ToString
                ' This Tag receives the order number text rather than a numeric id. ProdPlan exits
                ' early whenever Val of this Tag is nonzero, so an order number that begins with
                ' digits stops later IPO lookups until the Tag is cleared.
                TxtOrderNo.Tag = HelpDT.Rows(0)("OrderNo").ToString
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
#End Region
    ''' <summary>
    ''' Hides the customer link and the style checkbox by default, then adjusts the layout per mode.
    ''' A Tag value that matches no Case keeps that default layout.
    ''' </summary>
    Private Sub FrmReportSel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If txtCompany.Enabled = True Then txtBuyerName.Focus()

        LlblCust.Visible = False
        ChkStyle.Visible = False

        Select Case Me.Tag

            Case "OrderReview"
                CmdDosPrint.Visible = False
                ChkStyle.Visible = True

                lblStyle.Visible = False
            ' CE mode moves PanelDtl to the top and stacks pnlPost 10 pixels below PanelDtl's
            ' height.
            Case "CE"
                PanelDtl.Top = 2
                pnlPost.Top = PanelDtl.Height + 10
                pnlPost.Visible = True

            Case "ORDCON"
                CmdDosPrint.Visible = False
                ' The Windows print button takes the place of the hidden DOS print button.
                CmdWindowsPrint.Left = CmdDosPrint.Left
            Case "ProdPlanStatus"
                LinkLabel1.Visible = True
            Case "PPS"
                LlblCust.Visible = True
                ' The checklists are filled from settings.xml only in PPS mode.
                Call loadsetting()
            Case "BuyerApproval"
                pnlApproval.Visible = True
                CmdDosPrint.Enabled = False
                ' The same ChkClose box is relabelled here. CritHelp reads it to choose completed
                ' or open headers.
                ChkClose.Text = "Completed"
                pnlIpoNo.BringToFront()
                pnlIpoNo.Location = New System.Drawing.Point(8, 72)
                PanelDtl.Size = New System.Drawing.Size(364, 192)
                lblOrderNo.Font = New Font("Arial", 8.25, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point, CType(0, Byte))
                lblOrderNo.ForeColor = Color.Blue
                ' Style and article become read-only, so they can only be filled by a lookup.
                TxtStyle.ReadOnly = True
                TxtArtNo.ReadOnly = True
            Case "OT"
                Panel1.Visible = False
                pnlIpoNo.Location = New System.Drawing.Point(8, 70)
                pnlIpoNo.BringToFront()
                pnlChange.Location = New System.Drawing.Point(8, 152)
                pnlChange.BringToFront()
                ChkClose.Visible = False
            ' CT uses the same panel placement as OT, but repurposes the new-company and new-buyer
            ' fields as colour fields. Only the new-colour textbox stays editable, limited to 20
            ' characters.
            Case "CT"
                Panel1.Visible = False
                pnlIpoNo.Location = New System.Drawing.Point(8, 70)
                pnlIpoNo.BringToFront()
                pnlChange.Location = New System.Drawing.Point(8, 152)
                pnlChange.BringToFront()
                lilblNewCompany.Text = "Old Color"
                lilblNewCompany.Enabled = False
                txtNewCompany.Enabled = False
                lilblNewBuyer.Text = "New Color"
                lilblNewBuyer.Enabled = False
                ChkClose.Visible = False
                txtNewBuyer.MaxLength = 20
        End Select


        If Me.Tag <> "CE" Then
        End If
        ' Clear runs after every mode-specific layout change.
        Call Clear()
    End Sub

#Region "Load Pps Details"
    ''' <summary>
    ''' Restores checklist states from settings.xml in the startup folder. The first table needs at
    ''' least 21 columns and 2 rows. Row 0 holds the fabric lists one after another (CLBfabric, then
    ''' CLBFpoPlan, then CLBfActual), and row 1 holds the trim lists in the same pattern. For
    ''' example, with 5, 4 and 3 items the fabric columns are 0–4, 5–8 and 9–11. An exception stops
    ''' the restore silently, keeping any checks already applied.
    ''' </summary>
    Private Sub loadsetting()
        Try
            Dim i As Integer
            Dim myds As New DataSet
            ' Dir returns an empty string when the file does not exist, so a missing file goes
            ' straight to DefaultSet.
            If Len(Dir(Application.StartupPath & "\settings.xml")) <> 0 Then
                myds.ReadXml(Application.StartupPath & "\settings.xml")
                ' Each of the three shape checks shows the same message and falls back to
                ' DefaultSet before any checklist is touched.
                If myds.Tables.Count = 0 Then
                    MsgBox("Default settings loaded", MsgBoxStyle.Critical, Me.Text)
                    Call DefaultSet()
                    Exit Sub
                End If
                If myds.Tables(0).Columns.Count < 21 Then
                    MsgBox("Default settings loaded", MsgBoxStyle.Critical, Me.Text)
                    Call DefaultSet()
                    Exit Sub
                End If
                If myds.Tables(0).Rows.Count < 2 Then
                    MsgBox("Default settings loaded", MsgBoxStyle.Critical, Me.Text)
                    Call DefaultSet()
                    Exit Sub
                End If
                For i = 0 To CLBfabric.Items.Count - 1
                    ' Each cell is passed as the checked flag, so its value must convert to
                    ' Boolean.
                    CLBfabric.SetItemChecked(i, myds.Tables(0).Rows(0).Item(i))
                Next i
                For i = CLBfabric.Items.Count To (CLBfabric.Items.Count + CLBFpoPlan.Items.Count) - 1
                    ' Subtracting CLBfabric's item count turns the running column index back into
                    ' an item index within CLBFpoPlan.
                    CLBFpoPlan.SetItemChecked(i - CLBfabric.Items.Count, myds.Tables(0).Rows(0).Item(i))
                Next i
                For i = CLBfabric.Items.Count + CLBFpoPlan.Items.Count To (CLBfabric.Items.Count + CLBFpoPlan.Items.Count) + CLBfActual.Items.Count - 1
                    CLBfActual.SetItemChecked(i - (CLBfabric.Items.Count + CLBFpoPlan.Items.Count), myds.Tables(0).Rows(0).Item(i))
                Next i
                For i = 0 To CLBTrim.Items.Count - 1
                    ' Trim flags come from row 1, with the same column-offset scheme as the fabric
                    ' rows.
                    CLBTrim.SetItemChecked(i, myds.Tables(0).Rows(1).Item(i))
                Next i
                For i = CLBTrim.Items.Count To (CLBTrim.Items.Count + CLBTpoPlan.Items.Count) - 1
                    CLBTpoPlan.SetItemChecked(i - CLBTrim.Items.Count, myds.Tables(0).Rows(1).Item(i))
                Next i
                For i = CLBTrim.Items.Count + CLBTpoPlan.Items.Count To (CLBTrim.Items.Count + CLBTpoPlan.Items.Count) + CLBTactual.Items.Count - 1
                    CLBTactual.SetItemChecked(i - (CLBTrim.Items.Count + CLBTpoPlan.Items.Count), myds.Tables(0).Rows(1).Item(i))
                Next i
            Else
                Call DefaultSet()
                Exit Sub
            End If
        Catch ex As Exception

        End Try

    End Sub
#End Region
#Region "Load Default Settings"
    ''' <summary>
    ''' Checks every item in all six checklists. Loaders use this as the fallback whenever saved
    ''' settings cannot be used.
    ''' </summary>
    Private Sub DefaultSet()
        Dim I As Integer
        For I = 0 To CLBfabric.Items.Count - 1
            CLBfabric.SetItemChecked(I, True)
        Next I
        For I = 0 To CLBfActual.Items.Count - 1
            CLBfActual.SetItemChecked(I, True)
        Next I
        For I = 0 To CLBFpoPlan.Items.Count - 1
            CLBFpoPlan.SetItemChecked(I, True)
        Next I
        For I = 0 To CLBTactual.Items.Count - 1
            CLBTactual.SetItemChecked(I, True)
        Next I
        For I = 0 To CLBTpoPlan.Items.Count - 1
            CLBTpoPlan.SetItemChecked(I, True)
        Next I
        For I = 0 To CLBTrim.Items.Count - 1
            CLBTrim.SetItemChecked(I, True)
        Next I

    End Sub
#End Region


#Region "IPO Help"

    ''' <summary>
    ''' Opens the booked-order lookup and returns the chosen row as an IPONO. Ret is set True only
    ''' when a row was picked, and callers test it. "Where 1 = 1" lets every optional filter be
    ''' appended starting with " And". The buyer restriction appends gblUserDet.strBuyerIds directly
    ''' after "in", so that string must carry its own parentheses. StrCond is appended verbatim and
    ''' must begin with " And".
    ''' </summary>
    Function GIPOHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False) As IPONO
        ' An upper bound of 22 gives 23 columns, matching the 23 fields in the select list.
        ReDim StrColName(22)
        ReDim StrColCap(22)
        ReDim StrColWidth(22)
        StrColName(0) = "Orderid"
        StrColName(1) = "Ipono" : StrColName(2) = "Orderno" : StrColName(3) = "Style" : StrColName(4) = "ArtNo" : StrColName(5) = "Garment" : StrColName(6) = "Season" : StrColName(7) = "Qty" : StrColName(8) = "Buyer" : StrColName(9) = "Company" : StrColName(10) = "GarmentID" : StrColName(11) = "SeasonID" : StrColName(12) = "CompanyID" : StrColName(13) = "BuyerID" : StrColName(14) = "Country" : StrColName(15) = "CountryID" : StrColName(16) = "OrderDT" : StrColName(17) = "WdQty" : StrColName(18) = "FabSpec" : StrColName(19) = "TrimSpec" : StrColName(20) = "GarmentType" : StrColName(21) = "ShipDt" : StrColName(22) = "FacDelDt"

        StrColCap(0) = "Orderid"
        StrColCap(1) = "Ipono" : StrColCap(2) = "Orderno" : StrColCap(3) = "Style" : StrColCap(4) = "Article. No" : StrColCap(5) = "Garment" : StrColCap(6) = "Season" : StrColCap(7) = "Qty" : StrColCap(8) = "Buyer" : StrColCap(9) = "Company" : StrColCap(10) = "GarmentID" : StrColCap(11) = "SeasonID" : StrColCap(12) = "CompanyID" : StrColCap(13) = "BuyerID" : StrColCap(14) = "Country" : StrColCap(15) = "CountryID" : StrColCap(16) = "OrderDt" : StrColCap(17) = "WoQty" : StrColCap(18) = "FabSpec" : StrColCap(19) = "TrimSpec" : StrColCap(20) = "GarmentType" : StrColCap(21) = "Shipment Date" : StrColCap(22) = "Factory Delivery Date"


        ' Orderid and most id and detail columns get width 0, but their values are still read from
        ' HelpDT into the result.
        StrColWidth(0) = 0
        StrColWidth(1) = 60 : StrColWidth(2) = 60 : StrColWidth(3) = 80 : StrColWidth(4) = 80 : StrColWidth(5) = 80 : StrColWidth(6) = 80 : StrColWidth(7) = 80 : StrColWidth(8) = 100 : StrColWidth(9) = 100 : StrColWidth(10) = 0 : StrColWidth(11) = 0 : StrColWidth(12) = 0 : StrColWidth(13) = 0 : StrColWidth(14) = 0 : StrColWidth(15) = 0 : StrColWidth(16) = 0 : StrColWidth(17) = 0 : StrColWidth(18) = 0 : StrColWidth(19) = 0 : StrColWidth(20) = 0 : StrColWidth(21) = 60 : StrColWidth(22) = 60
        HelpQry = " Select Orderid,Ipono,Orderno,Style,ArtNo,Garment, " _
                     & " Season,Qty, Buyer, Company,GarmentId,SeasonID, " _
                     & " CompanyId,BuyerId,Country,CountryID, " _
                     & " Convert(varchar(10),OrderDt,103)as OrderDt,Wdqty, " _
                     & " FabSpec,TrimSpec, GarmentType ,ShipDt,FacDelDt " _
                     & " From QryBookedOrders " _
                     & " Where 1 = 1 "
        If blnChkBuyerLog = True Then HelpQry = HelpQry & " And BuyerId in " & Trim(gblUserDet.strBuyerIds)

        If Len(StrCond) > 0 Then HelpQry = HelpQry & StrCond

        HelpQry = HelpQry & " Order by Ipono Desc"

        Dim frmHlp As New frmHelp
        If frmHlp.PopulateControls(1, "IPO Selection", 1, Trim(StrDeftext), True) = True Then
            frmHlp.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                GIPOHelp.Orderid = HelpDT.Rows(0)("Orderid")
                GIPOHelp.Ipono = HelpDT.Rows(0)("Ipono")
                GIPOHelp.OrderNo = HelpDT.Rows(0)("Orderno")
                GIPOHelp.Style = HelpDT.Rows(0)("Style")
                GIPOHelp.Article = HelpDT.Rows(0)("Artno")
                GIPOHelp.Garment = HelpDT.Rows(0)("Garment")
                GIPOHelp.Season = HelpDT.Rows(0)("Season")
                GIPOHelp.Qty = HelpDT.Rows(0)("Qty")
                GIPOHelp.Buyer = HelpDT.Rows(0)("Buyer")
                GIPOHelp.Company = HelpDT.Rows(0)("Company")
                GIPOHelp.GarmentId = HelpDT.Rows(0)("GarmentID")
                GIPOHelp.SeasonID = HelpDT.Rows(0)("SeasonID")
                GIPOHelp.CompanyID = HelpDT.Rows(0)("CompanyID")
                GIPOHelp.BuyerID = HelpDT.Rows(0)("BuyerID")

                GIPOHelp.country = HelpDT.Rows(0)("Country")
                GIPOHelp.CountryID = HelpDT.Rows(0)("CountryID")
                ' OrderDt arrives as dd/mm/yyyy text because of the conversion in the query.
                GIPOHelp.OrderDt = HelpDT.Rows(0)("OrderDt")
                GIPOHelp.WoQty = HelpDT.Rows(0)("Wdqty")
                GIPOHelp.FabSpec = HelpDT.Rows(0)("FabSpec")
                GIPOHelp.TrimSpec = HelpDT.Rows(0)("TrimSpec")
                GIPOHelp.Ret = True
                GIPOHelp.GarmentType = HelpDT.Rows(0)("GarmentType")
                ' ShipDt and FacDelDt are converted with ToString, so a null date becomes an empty
                ' string.
                GIPOHelp.ShipDate = HelpDT.Rows(0)("ShipDt").ToString
                GIPOHelp.FacDelDate = HelpDT.Rows(0)("FacDelDt").ToString
                ' In CE mode, choosing an order immediately loads its pre/post data.
                If Me.Tag = "CE" Then Call GetPreVsPostData()

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
#End Region
    ''' <summary>
    ''' Runs an IPO lookup limited to orders that have a production plan, unless an order is already
    ''' selected (nonzero order Tag). Only ids with nonzero Tags become filters. For example,
    ''' company Tag 3 and buyer Tag 0 give " And CompanyID=3" followed by the fixed spec, process
    ''' and plan conditions. The buyer-log restriction is always on.
    ''' </summary>
    Public Sub ProdPlan()

        If Val(TxtOrderNo.Tag) <> 0 Then
            Exit Sub
        End If

        Dim cond As String
        Dim IPO As IPONO
        IPO = Nothing
        cond = ""
        If Val(txtCompany.Tag) <> 0 Then cond = " And CompanyID=" & Val(txtCompany.Tag)
        If Val(txtBuyerName.Tag) <> 0 Then cond = cond & " And BuyerID=" & Val(txtBuyerName.Tag)
        If Val(TxtSeason.Tag) <> 0 Then cond = cond & " And SeasonID=" & Val(TxtSeason.Tag)
        If Val(TxtGarment.Tag) <> 0 Then cond = cond & " And GarmentID=" & Val(TxtGarment.Tag)

        cond = cond & " And (FabSpec = 'Y'  or Trimspec  = 'Y')"
        cond = cond & " And ProdProcess = 'Y'"
        cond = cond & " And OrderID IN (Select OrderID from tblProdPlanHdr)"

        ' The current IPO text is passed as the dialog's default search text.
        IPO = GIPOHelp(Trim(TxtIpono.Text), cond, True)
        If IPO.Ret = True Then

            ' Val strips the value to a number, so "00123" is shown as 123.
            TxtIpono.Text = Val(IPO.Ipono)
            txtCompany.Text = Trim(IPO.Company)
            txtCompany.Tag = Trim(IPO.CompanyID)
            TxtOrderNo.Text = Trim(IPO.OrderNo)
            TxtOrderNo.Tag = Val(IPO.Orderid)

            TxtGarment.Text = Trim(IPO.Garment)
            TxtGarment.Tag = Val(IPO.GarmentId)
            TxtArtNo.Text = Trim(IPO.Article)
            TxtStyle.Text = Trim(IPO.Style)
            txtBuyerName.Text = Trim(IPO.Buyer)
            txtBuyerName.Tag = Val(IPO.BuyerID)
            TxtArtNo.Tag = Trim(IPO.GarmentType)
            TxtSeason.Text = Trim(IPO.Season)
            TxtSeason.Tag = Trim(IPO.SeasonID)
            ' ReturnDate converts the shipment and factory delivery date strings into strsd and
            ' strdt.
            strsd = ReturnDate(IPO.ShipDate)
            strdt = ReturnDate(IPO.FacDelDate)
        End If

    End Sub

    ''' <summary>
    ''' Works as a toggle. When a company is already selected, clicking clears it; otherwise
    ''' clicking opens the company lookup.
    ''' </summary>
    Private Sub liLblCompany_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles liLblCompany.LinkClicked
        If Val(txtCompany.Tag) <> 0 Then
            txtCompany.Text = ""
            txtCompany.Tag = ""
        Else
            Call CompanyHelp()
        End If
    End Sub

    ''' <summary>
    ''' Searches with the current company text as the default. On success it stores the id in Tag
    ''' and moves focus to the buyer box.
    ''' </summary>
    Private Sub CompanyHelp()
        Dim objGblSearch As New clsGblSearch()
        Dim objGblType As New clsGblSearch.CompanyType
        objGblType = objGblSearch.CompanyHelp(Trim(txtCompany.Text))
        If objGblType.Ret = True Then
            txtCompany.Text = Trim(objGblType.Company)
            txtCompany.Tag = Val(objGblType.CompanyId)
            If txtBuyerName.Enabled = True Then txtBuyerName.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Same toggle as the company link: clear when a buyer is set, otherwise look one up.
    ''' </summary>
    Private Sub liolblBuyerName_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles liolblBuyerName.LinkClicked
        If Val(txtBuyerName.Tag) <> 0 Then
            txtBuyerName.Text = ""
            txtBuyerName.Tag = ""
        Else
            Call BuyerHelp()
        End If
    End Sub

    Private Sub BuyerHelp()
        Dim objGblSearch As New clsGblSearch()
        Dim objGblType As clsGblSearch.BuyerType
        ' The current buyer text seeds the search. A lookup with Ret False leaves the fields
        ' unchanged.
        objGblType = objGblSearch.BuyerHelp(Trim(txtBuyerName.Text), True, 0)
        If objGblType.Ret = False Then Exit Sub
        txtBuyerName.Text = objGblType.Buyer
        txtBuyerName.Tag = objGblType.BuyerId
        If TxtGarment.Enabled = True Then TxtGarment.Focus()
    End Sub
    ''' <summary>
    ''' The IPO link opens a different lookup depending on the form's mode. BuyerApproval and CT
    ''' have their own lookups, and every other mode uses OrderIdHelp.
    ''' </summary>
    Private Sub lilblIpoNo_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lilblIpoNo.LinkClicked
        Select Case Me.Tag
            Case "BuyerApproval"
                BuyerApprovalHelp()
            Case "CT"
                ShipIPOHelp()
            Case Else
                OrderIdHelp()
        End Select
    End Sub

End Class
