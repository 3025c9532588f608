' Configures the report-selection form for whichever mode its Tag names and supplies two lookup
' dialogs that fill its fields. On load, shared defaults are applied first, then mode-specific
' layout, then a final block that runs for every mode and overrides earlier captions and
' selections. In PPS mode the fabric and trim check lists are restored from settings.xml, with all
' items checked whenever the file is missing or unusable. CritHelp and GIPOHelp follow the same
' order: fill StrColName, StrColCap, StrColWidth and HelpQry, then call frmHelp.PopulateControls
' and show the dialog, then read the first row of HelpDT.
Partial Public Class FrmReportSelNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the critical-record lookup and copies the chosen row's company, buyer and order number
    ''' into the form. The display name goes into each box's Text, and the id goes into its Tag.
    ''' StrDefText is trimmed and passed to the dialog as its starting text.
    ''' </summary>
    Function CritHelp(Optional ByVal StrDefText As String = "")
        Dim Cond As String

        ' The upper bound is COLSHIPMODE - 1, so index COLSEASON must fall inside it. Each slot
        ' matches one column of HelpQry, in the same order.
        ReDim StrColName(COLSHIPMODE - 1)
        ReDim StrColCap(COLSHIPMODE - 1)
        ReDim StrColWidth(COLSHIPMODE - 1)

        StrColName(0) = "CriticalId"
        StrColName(1) = "OrderNo"
        StrColName(2) = "Buyer"
        StrColName(3) = "CompanyId"
        StrColName(4) = "BuyerId"
        StrColName(5) = "Style"
        StrColName(6) = "DelDt"
        StrColName(7) = "EntryDt"
        StrColName(8) = "Purpose"
        StrColName(9) = "Completed"
        StrColName(COLSEASON) = "Company"

        StrColCap(0) = "Critical Id"
        StrColCap(1) = "Order No"
        StrColCap(2) = "Buyer"
        ' CompanyId and BuyerId get blank captions here and zero widths below. They stay hidden in
        ' the grid but remain in HelpDT, where they are read into the Tag properties.
        StrColCap(3) = " "
        StrColCap(4) = " "
        StrColCap(5) = "Style"
        StrColCap(6) = "Del Dt"
        StrColCap(7) = "Entry Dt"
        StrColCap(8) = "Purpose"
        StrColCap(9) = "Completed"
        StrColCap(COLSEASON) = "Company"

        StrColWidth(0) = 50
        StrColWidth(1) = 100
        StrColWidth(2) = 100
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 80
        StrColWidth(6) = 100
        StrColWidth(7) = 60
        StrColWidth(8) = 60
        ' Completed is returned but hidden, since the filter below already fixes its value.
        StrColWidth(9) = 0
        StrColWidth(COLSEASON) = 80

        ' ChkClose chooses between completed ('Y') and open ('N') headers. Rows with any other
        ' Completed value never appear.
        If ChkClose.Checked = True Then
            Cond = " and A.Completed = 'Y'"
        Else
            Cond = " and A.Completed = 'N'"
        End If

        ' Style 103 makes SQL Server format the dates as dd/mm/yyyy text. The highest CriticalId
        ' is listed first.
        HelpQry = " Select A.CriticalId ,A.OrderNo ,C.Buyer , A.CompanyId ,A.BuyerId " & _
            " , A.Style , Convert(varchar(10),A.DelDt ,103) as DelDt  , " & _
            " CONVERT(VARCHAR(10),A.EntryDt,103) AS EntryDt ,A.Purpose ,A.Completed , B.Company " & _
            " From tblCriticalHdr A ,tblCompanyMst B ,tblBuyerMst C " & _
            " Where(A.CompanyID = B.CompanyID And A.BuyerID = C.BuyerID) " & Cond & _
            " order By A.CriticalID DESC"

        Dim ObjFrmHlp As New frmHelp

        ' If PopulateControls returns False, the dialog is skipped and HelpDT is read in whatever
        ' state it already holds.
        If ObjFrmHlp.PopulateControls(0, "Crititcal Help", 1, Trim(StrDefText), True) Then
            ObjFrmHlp.ShowDialog()
        End If

        Try
            ' A nonzero row count counts as True, and only row 0 is used. TxtOrderNo.Tag holds the
            ' order number itself, because no order id is selected.
            If HelpDT.Rows.Count Then
                txtCompany.Text = HelpDT.Rows(0).Item("Company").ToString
                txtCompany.Tag = HelpDT.Rows(0).Item("CompanyId").ToString
                txtBuyerName.Text = HelpDT.Rows(0).Item("Buyer").ToString
                txtBuyerName.Tag = HelpDT.Rows(0).Item("BuyerId").ToString
                TxtOrderNo.Text = HelpDT.Rows(0).Item("OrderNo").ToString
                TxtOrderNo.Tag = HelpDT.Rows(0).Item("OrderNo").ToString
            End If
        Catch ex As Exception
            ' Any failure is shown in full, and the method then returns normally.
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Each mode hides or reveals controls from a common baseline set here. The tail after the
    ''' Select block then applies to every mode.
    ''' </summary>
    Private Sub FrmReportSel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If txtCompany.Enabled Then
            txtBuyerName.Focus()

        End If

        LlblCust.Visible = False
        ChkStyle.Visible = False
        CheckBoxSelAll.Visible = False
        ComboBoxType.SelectedIndex = 0
        ' Spread column 1 is hidden by default. Only OC and OrderCancel give it a width again.
        AxfpSpreadOrderReview.ColWidth(1) = 0

        ' Tags that match no case get only the common settings. CE has no setup of its own, but it
        ' is excluded from centering below.
        Select Case Tag

            Case "OrdRecon"
                ChkStyle.Visible = True
                ChkStyle.Checked = False
                ChkStyle.Text = "Recons Done Y/N"
            Case "MaterialReview"
                ChkIpoWise.Visible = False
                ChkStyle.Visible = True
                ChkStyle.Text = "IpoWise"
            Case "OrderReview"
                CmdDosPrint.Visible = False
                ChkStyle.Visible = True
                ChkIpoWise.Visible = True
                lblStyle.Visible = False
            Case "CE"
            Case "ORDCON"
                CmdDosPrint.Visible = False
                ' The Windows print button moves into the slot left by the hidden DOS print
                ' button.
                CmdWindowsPrint.Left = CmdDosPrint.Left
            Case "ProdPlanStatus"
                LinkLabel1.Visible = True

            Case "PPS"
                LlblCust.Visible = True

                ' Only PPS restores the check-list choices from settings.xml.
                loadsetting()
            Case "BuyerApproval"
                pnlApproval.Visible = True
                Panel2.Visible = False
                CmdDosPrint.Enabled = False
                ChkClose.Text = "Completed"
                pnlIpoNo.BringToFront()
                Me.lblOrderNo.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                Me.lblOrderNo.ForeColor = Color.Blue
                TxtStyle.ReadOnly = True
                TxtArtNo.ReadOnly = True
            Case "OT"
                PanelDtl.Visible = False
                PanelColorTrasfer.Visible = True
                PanelColorTrasfer.BringToFront()
                ' pnlChange is placed at a fixed position and brought above PanelColorTrasfer.
                pnlChange.Location = New Point(8, 152)
                pnlChange.BringToFront()
                lilblNewCompany.Enabled = False
                txtNewCompany.Enabled = False
                lilblNewBuyer.Enabled = False
                ChkClose.Visible = False
                txtNewBuyer.MaxLength = 20
                ' OT reuses the color-transfer panel for company and buyer: the old/new color
                ' labels are renamed, and their text boxes are made editable.
                Me.LabelOLdColor.Text = "New Company"
                Me.LabelOLdColor.ForeColor = Color.Blue
                Me.LabelOLdColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))

                TextBoxColorOld.ReadOnly = False
                TextBoxColorOld.BackColor = Color.White
                Me.LabelNewColor.Text = "New Buyer"
                Me.LabelNewColor.ForeColor = Color.Blue
                Me.LabelNewColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))

                TextBoxColorNew.ReadOnly = False
                TextBoxColorNew.BackColor = Color.White
                Me.LabelCaption.Text = " Order Transfer"

                ' Both transfer modes start with the new-value fields cleared.
                clearNew()
            Case "CT"
                PanelDtl.Visible = False
                PanelColorTrasfer.Visible = True
                PanelColorTrasfer.BringToFront()
                pnlChange.Location = New Point(8, 152)
                pnlChange.BringToFront()
                ' CT keeps the color meaning but renames the link labels to Old Color and New
                ' Color.
                lilblNewCompany.Text = "Old Color"
                lilblNewCompany.Enabled = False
                txtNewCompany.Enabled = False
                lilblNewBuyer.Text = "New Color"
                lilblNewBuyer.Enabled = False
                ChkClose.Visible = False
                txtNewBuyer.MaxLength = 20
                clearNew()

            Case "OC"
                ' Clearing MaxRows starts the closing grid empty until a search fills it.
                AxfpSpreadOrderReview.MaxRows = 0
                AxfpSpreadOrderReview.ColWidth(1) = 8.63

                CmdWindowsPrint.Enabled = True
                CmdWindowsPrint.Visible = True
                ComboBoxClosed.Visible = True
                Label15.Visible = True
                lilblGarment.Visible = True
                TxtGarment.Visible = True
                LabelSeason.Visible = True
                TxtSeason.Visible = True
                CheckBoxSelAll.Visible = True

                lblHeading.Text = "Order Closing"
                txtCompany.Text = Trim(gblCompDet.Company)
                ' The Tag holds Val of the logged-in company id, so it is numeric, not the raw
                ' string.
                txtCompany.Tag = Val(gblCompDet.CompanyId)
                LabelTotalRecords.Text = " Total Records : 0"

            Case "OrderCancel"
                AxfpSpreadOrderReview.ColWidth(1) = 8.63
                AxfpSpreadOrderReview.MaxRows = 0
                ' Column 1 of the spread is captioned Cancelled for this mode.
                AxfpSpreadOrderReview.Text = "Cancelled"
                Label15.Text = "Cancelled"
                CmdWindowsPrint.Enabled = True
                CmdWindowsPrint.Visible = True
                ComboBoxClosed.Visible = True
                Label15.Visible = True
        End Select

Exit_From:
        ' Centers PanelDtl on the form. For example, a form 800 wide with a panel 600 wide gives
        ' an X of (800 - 600) / 2 = 100.
        If Tag <> "CE" Then
            PanelDtl.Location = New Point((Me.Width - PanelDtl.Width) / 2, (Me.Height - PanelDtl.Height) / 2)
        End If

        ' This runs for every mode and replaces any caption set above. ComboBoxClosed must contain
        ' at least two items, or setting SelectedIndex to 1 throws.
        CmdWindowsPrint.Text = "Update"
        PnlCustom.Visible = False
        pnlPost.Visible = False
        pnlPost.Location = New Point(102, 240)
        ComboBoxClosed.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Row 0 of the file holds the fabric flags and row 1 the trim flags. Each row stores three
    ''' lists back to back in consecutive columns. For example, with 5 fabric items and 3 PO-plan
    ''' items, PO-plan reads columns 5 to 7 and the actual list starts at column 8.
    ''' </summary>
    Private Sub loadsetting()

        Try
            Dim dsImp As New DataSet
            Dim i As Integer
            ' Dir returns an empty string for a missing file, so Len is 0 and the Else branch
            ' applies the defaults without a message.
            If Len(Dir(Application.StartupPath & "\settings.xml")) Then
                dsImp.ReadXml(Application.StartupPath & "\settings.xml")
                If dsImp.Tables.Count = 0 Then
                    MsgBox("Default settings loaded", MsgBoxStyle.Critical, Me.Text)
                    DefaultSet()
                    Exit Sub
                End If
                ' Files with fewer than 21 columns or fewer than 2 rows are rejected before any
                ' list is touched.
                If dsImp.Tables(0).Columns.Count < 21 Then
                    MsgBox("Default settings loaded", MsgBoxStyle.Critical, Me.Text)
                    DefaultSet()
                    Exit Sub
                End If
                If dsImp.Tables(0).Rows.Count < 2 Then
                    MsgBox("Default settings loaded", MsgBoxStyle.Critical, Me.Text)
                    DefaultSet()
                    Exit Sub
                End If

                For i = 0 To CLBfabric.Items.Count - 1
                    ' Each cell is converted to Boolean implicitly. A value that will not convert,
                    ' or a column index past the end, raises an error. The Catch then overwrites
                    ' any flags already applied with the all-checked defaults.
                    CLBfabric.SetItemChecked(i, dsImp.Tables(0).Rows(0).Item(i))

                Next

                ' The offset i - CLBfabric.Items.Count maps the column index back to the list's
                ' own item index, which starts at 0.
                For i = CLBfabric.Items.Count To CLBfabric.Items.Count + (CLBFpoPlan.Items.Count - 1)
                    CLBFpoPlan.SetItemChecked(i - CLBfabric.Items.Count, dsImp.Tables(0).Rows(0).Item(i))

                Next
                For i = CLBfabric.Items.Count + CLBFpoPlan.Items.Count To CLBfabric.Items.Count + CLBFpoPlan.Items.Count + (CLBfActual.Items.Count - 1)
                    CLBfActual.SetItemChecked(i - (CLBfabric.Items.Count + CLBFpoPlan.Items.Count), dsImp.Tables(0).Rows(0).Item(i))

                Next
                ' Trim lists restart at column 0 but read row 1.
                For i = 0 To CLBTrim.Items.Count - 1
                    CLBTrim.SetItemChecked(i, dsImp.Tables(0).Rows(1).Item(i))

                Next

                For i = CLBTrim.Items.Count To CLBTrim.Items.Count + (CLBTpoPlan.Items.Count - 1)
                    CLBTpoPlan.SetItemChecked(i - CLBTrim.Items.Count, dsImp.Tables(0).Rows(1).Item(i))

                Next
                For i = CLBTrim.Items.Count + CLBTpoPlan.Items.Count To CLBTrim.Items.Count + CLBTpoPlan.Items.Count + (CLBTactual.Items.Count - 1)
                    CLBTactual.SetItemChecked(i - (CLBTrim.Items.Count + CLBTpoPlan.Items.Count), dsImp.Tables(0).Rows(1).Item(i))

                Next
            Else
                DefaultSet()
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox("Default settings loaded", MsgBoxStyle.Critical, Me.Text)
            DefaultSet()
        End Try
    End Sub

    ''' <summary>
    ''' Checks every item in all six fabric and trim lists. This is the fallback for every failed or
    ''' missing settings load.
    ''' </summary>
    Private Sub DefaultSet()
        Dim i As Integer

        For i = 0 To CLBfabric.Items.Count - 1
            CLBfabric.SetItemChecked(i, True)

        Next

        For i = 0 To CLBfActual.Items.Count - 1
            CLBfActual.SetItemChecked(i, True)

        Next

        For i = 0 To CLBFpoPlan.Items.Count - 1
            CLBFpoPlan.SetItemChecked(i, True)
        Next
        For i = 0 To CLBTactual.Items.Count - 1
            CLBTactual.SetItemChecked(i, True)

        Next

        For i = 0 To CLBTpoPlan.Items.Count - 1
            CLBTpoPlan.SetItemChecked(i, True)

        Next
        For i = 0 To CLBTrim.Items.Count - 1
            CLBTrim.SetItemChecked(i, True)

        Next

    End Sub

    ''' <summary>
    ''' Opens the IPO lookup over QryBookedOrders and returns the chosen row as an IPONO. Ret is
    ''' True only when a row was selected. Otherwise the result keeps its default values. StrCond is
    ''' appended as written after "Where 1 = 1", so it must begin with its own And.
    ''' </summary>
    Public Function GIPOHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False) As IPONO
        ' Upper bound 22 gives 23 slots, one per selected column. Explicit numbers and the named
        ' constants together cover every index.
        ReDim StrColName(22)
        ReDim StrColCap(22)
        ReDim StrColWidth(22)

        StrColName(0) = "Orderid"
        StrColName(1) = "Ipono"
        StrColName(2) = "Orderno"
        StrColName(3) = "Style"
        StrColName(4) = "ArtNo"
        StrColName(5) = "Garment"
        StrColName(6) = "Season"
        StrColName(7) = "Qty"
        StrColName(8) = "Buyer"
        StrColName(9) = "Company"
        StrColName(COLSEASON) = "GarmentID"
        StrColName(COLSHIPMODE) = "SeasonID"
        StrColName(COLSHIPPEDQTY) = "CompanyID"
        StrColName(COLINVOICENO) = "BuyerID"
        StrColName(COLBALANCEQTY) = "Country"
        StrColName(COLPENDINGVALUE) = "CountryID"
        StrColName(16) = "OrderDT"
        StrColName(17) = "WdQty"
        StrColName(18) = "FabSpec"
        StrColName(19) = "TrimSpec"
        StrColName(20) = "GarmentType"
        StrColName(21) = "ShipDt"
        StrColName(22) = "FacDelDt"

        StrColCap(0) = "Orderid"
        StrColCap(1) = "Ipono"
        StrColCap(2) = "Orderno"
        StrColCap(3) = "Style"
        StrColCap(4) = "Article. No"
        StrColCap(5) = "Garment"
        StrColCap(6) = "Season"
        StrColCap(7) = "Qty"
        StrColCap(8) = "Buyer"
        StrColCap(9) = "Company"
        StrColCap(COLSEASON) = "GarmentID"
        StrColCap(COLSHIPMODE) = "SeasonID"
        StrColCap(COLSHIPPEDQTY) = "CompanyID"
        StrColCap(COLINVOICENO) = "BuyerID"
        StrColCap(COLBALANCEQTY) = "Country"
        StrColCap(COLPENDINGVALUE) = "CountryID"
        StrColCap(16) = "OrderDt"
        StrColCap(17) = "WoQty"
        StrColCap(18) = "FabSpec"
        StrColCap(19) = "TrimSpec"
        StrColCap(20) = "GarmentType"
        StrColCap(21) = "Shipment Date"
        StrColCap(22) = "Factory Delivery Date"
        ' Zero-width columns are hidden in the grid but still returned in HelpDT for the fields
        ' below.
        StrColWidth(0) = 0
        StrColWidth(1) = 60
        StrColWidth(2) = 60
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 80
        StrColWidth(8) = 100
        StrColWidth(9) = 100
        StrColWidth(COLSEASON) = 0
        StrColWidth(COLSHIPMODE) = 0
        StrColWidth(COLSHIPPEDQTY) = 0
        StrColWidth(COLINVOICENO) = 0
        StrColWidth(COLBALANCEQTY) = 0
        StrColWidth(COLPENDINGVALUE) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 0
        StrColWidth(18) = 0
        StrColWidth(19) = 0
        StrColWidth(20) = 0
        StrColWidth(21) = 60
        StrColWidth(22) = 60


        HelpQry = " Select Orderid,Ipono,Orderno,Style,ArtNo,Garment, " & _
                " Season,Qty, Buyer, Company,GarmentId,SeasonID, " & _
                " CompanyId,BuyerId,Country,CountryID, " & _
                " Convert(varchar(10),OrderDt,103)as OrderDt,Wdqty, " & _
                " FabSpec,TrimSpec, GarmentType ,ShipDt,FacDelDt " & _
                " From QryBookedOrders " & _
                " Where 1 = 1 "

        If blnChkBuyerLog Then
            ' strBuyerIds is inserted directly after "in", so it must already be a parenthesized
            ' list.
            HelpQry += " And BuyerId in " & Trim(gblUserDet.strBuyerIds)
        End If
        If Len(StrCond) > 0 Then
            HelpQry += StrCond
        End If
        ' Newest IPO numbers appear first.
        HelpQry += " Order by Ipono Desc"
        Dim ObjFrmHlp As New frmHelp
        If ObjFrmHlp.PopulateControls(1, "IPO Selection", 1, Trim(StrDeftext), True) Then
            ObjFrmHlp.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count Then
                ' Assigning to the function name builds the return value field by field. A field
                ' may already be filled when a later conversion fails and the Catch runs.
                GIPOHelp.Orderid = HelpDT.Rows(0).Item("Orderid")
                GIPOHelp.Ipono = HelpDT.Rows(0).Item("Ipono")
                GIPOHelp.OrderNo = HelpDT.Rows(0).Item("Orderno")
                GIPOHelp.Style = HelpDT.Rows(0).Item("Style")
                GIPOHelp.Article = HelpDT.Rows(0).Item("Artno")
                GIPOHelp.Garment = HelpDT.Rows(0).Item("Garment")
                GIPOHelp.Season = HelpDT.Rows(0).Item("Season")
                GIPOHelp.Qty = HelpDT.Rows(0).Item("Qty")
                GIPOHelp.Buyer = HelpDT.Rows(0).Item("Buyer")
                GIPOHelp.Company = HelpDT.Rows(0).Item("Company")
                GIPOHelp.GarmentId = HelpDT.Rows(0).Item("GarmentID")
                GIPOHelp.SeasonID = HelpDT.Rows(0).Item("SeasonID")
                GIPOHelp.CompanyID = HelpDT.Rows(0).Item("CompanyID")
                GIPOHelp.BuyerID = HelpDT.Rows(0).Item("BuyerID")
                GIPOHelp.country = HelpDT.Rows(0).Item("Country")
                GIPOHelp.CountryID = HelpDT.Rows(0).Item("CountryID")
                GIPOHelp.OrderDt = HelpDT.Rows(0).Item("OrderDt")
                GIPOHelp.WoQty = HelpDT.Rows(0).Item("Wdqty")
                GIPOHelp.FabSpec = HelpDT.Rows(0).Item("FabSpec")
                GIPOHelp.TrimSpec = HelpDT.Rows(0).Item("TrimSpec")
                GIPOHelp.Ret = True
                GIPOHelp.GarmentType = HelpDT.Rows(0).Item("GarmentType")
                ' ToString turns a null date into an empty string. The fields above are assigned
                ' without it.
                GIPOHelp.ShipDate = HelpDT.Rows(0).Item("ShipDt").ToString
                GIPOHelp.FacDelDate = HelpDT.Rows(0).Item("FacDelDt").ToString
                ' In CE mode, choosing an IPO also loads its pre- versus post-data.
                If Me.Tag = "CE" Then
                    GetPreVsPostData()
                End If

            End If
        Catch Ex As Exception
            MsgBox(Ex.ToString)
        End Try
    End Function

End Class
