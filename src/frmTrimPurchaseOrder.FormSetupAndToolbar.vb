' Sets up the trim purchase order form, resets and enables its controls, builds the trim spec
' query and dispatches toolbar commands. On load the company label is filled from the global
' company details. Init then reads default payment terms from an XML file under the startup
' folder, creating the file with defaults if it is absent, clears every field using those defaults
' and hides the optional panels. Print preferences are restored from the registry after that.
' RetrieveSpec runs the SQL built by GetQuery through the web service and loads the rows into one
' of two grids, while form-level fields such as OpType, XmlDs and lngPoSlNo carry state between
' these steps.
Imports System.Xml
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing

Partial Public Class frmTrimPurchaseOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a select joining order, trim spec, trim master, company, buyer, type and content
    ''' tables, filtered by the form's options. StrSpno is appended verbatim, so callers pass a
    ''' fragment that starts with " And". Example: Fabric checked, txtOrderNo.Tag "15", source
    ''' Local, type Trims, an ordinary form Tag and Regular checked give " And O.OrderId = 15 And
    ''' S.Source = 'Local' And S.Type = 'T' And S.Process='N' And S.Estimate - S.Ordered &gt; 0".
    ''' </summary>
    Private Function GetQuery(Optional ByVal StrSpno As String = "") As String
        Dim strWhere As String
        Dim strQry As String
        If OptFabric.Checked = True Then
            ' Val turns a blank or non-numeric value into 0, giving an OrderId or IPONO of 0
            ' rather than an error.
            strWhere = " And O.OrderId = " & Val(txtOrderNo.Tag)
        Else
            strWhere = " And O.IPONO = " & Val(txtIpoNo.Text)
        End If

        ' Any other source text adds no source condition. Imported covers both the 'Import' and
        ' 'Buyer' sources.
        If cboSource.Text = "Local" Then
            strWhere = strWhere & " And S.Source = 'Local'"
        ElseIf cboSource.Text = "Imported" Then
            strWhere = strWhere & " And S.Source in ('Import','Buyer')"
        End If

        ' Any other item type text leaves S.Type unfiltered.
        If cboItemType.Text = "Trims" Then
            strWhere = strWhere & " And S.Type = 'T'"
        ElseIf cboItemType.Text = "Packing" Then
            strWhere = strWhere & " And S.Type = 'P'"
        ElseIf cboItemType.Text = "Both" Then
            strWhere = strWhere & " And S.Type in ('P', 'T')"
        End If

        ' Only the Tag "SPROCESS" selects process specs; every other Tag, including an empty one,
        ' restricts the query to non-process specs.
        If Me.Tag = "SPROCESS" Then
            strWhere = strWhere & " And S.Process='Y'"
        Else
            strWhere = strWhere & " And S.Process='N'"
        End If
        ' The budget condition applies only when a company id is set and its BudgetApp parameter
        ' is "Y". strBudgetApp is a form-level field that is overwritten here.
        If Val(lblCompany.Tag) > 0 Then
            strBudgetApp = gblParameterValue("BudgetApp", Val(lblCompany.Tag))
            If strBudgetApp = "Y" Then
                strWhere = strWhere & " And S.BudgetFlag='" & "Y" & "'"
            End If
        End If
        ' Regular orders list only specs with quantity still to order. For example, Estimate 100
        ' and Ordered 100 give 0, so that row is dropped. The add option adds no condition, so
        ' fully ordered specs appear too.
        If optRegular.Checked = True Then
            strWhere = strWhere & " And S.Estimate - S.Ordered > 0 "
        ElseIf OptAdd.Checked = True Then
        End If
        If Len(StrSpno) > 0 Then
            strWhere = strWhere & StrSpno
        End If

        ' Null Estimate and Ordered values come back as 0. NetStock is opening stock plus stock
        ' quantity. Style 103 formats both dates as dd/mm/yyyy, and rows are sorted by SpNo.
        strQry = " Select " & _
                 " O.CompanyId, O.BuyerId, O.OrderId, O.IpoNo, O.OrderNo, O.Style, O.ArtNo, O.Curr, " & _
                 " Y.Company, B.Buyer, S.Color as GrColor, S.SpNo, S.TrimId, IsNull(S.Estimate,0) as Estimate, " & _
                 " IsNull(S.Ordered,0) as Ordered, F.ItemType, C.Content, " & _
                 " M.ItemCode, M.UserCode, M.ItemDesc, M.ItColor, M.ItSize, M.ItStyle, S.ASize as GrSize, " & _
                 " M.OpStock + M.StockQty as NetStock, M.Unit as MasterUnit, S.Unit,  " & _
                 " M.Rate, M.StockReq,Convert(Varchar(10),S.ReqPurLockDt,103) as ReqPurLockDt," & _
                 "Convert(varchar(10),TrimReqDt,103) as TrimReqDt,F.TypeID," & _
                 "S.Approved,O.BudgetFlag " & _
                 " From " & _
                 " tblOrderDtl O, tblTrimSpec S, tblTrimMst M, tblCompanyMst Y, tblBuyerMst B, " & _
                 " tblTypeMst F, tblContentMst C" & _
                 " Where O.OrderId = S.OrderId And S.TrimId = M.TrimId And " & _
                 " M.TypeId = F.TypeId And C.ContentId = M.ContentId And " & _
                 " Y.CompanyId = O.CompanyId And B.BuyerId = O.BuyerId " & strWhere & " Order by S.SpNo "

        Return strQry

    End Function
    ''' <summary>
    ''' Sends the query to the web service, converts the returned XML into a DataSet with cnvtToDs
    ''' and loads it into a grid. On any failure it restores the default cursor, shows the message
    ''' and returns without touching the grids or cost details.
    ''' </summary>
    Private Sub RetrieveSpec(ByVal lngOrderId As Integer, ByVal StrSpno As String)
        Dim xmlDoc As New XmlDocument
        Dim xmlStr As String
        Dim objCloPro As New WovenServ.WovenService
        Dim strSelOrder As String
        Dim rsSpec As New DataSet

        strSelOrder = GetQuery(StrSpno)
        Try
            xmlStr = objCloPro.ExecuteQuery(strSelOrder).OuterXml
            xmlDoc = New XmlDocument
            xmlDoc.LoadXml(xmlStr)
            rsSpec = cnvtToDs(xmlDoc)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

        ' lngPoSlNo is refreshed from GetMaxPoslno only when the details grid already has rows;
        ' otherwise its previous value is passed to LoadGrid.
        If grdDetails.MaxRows <> 0 Then
            lngPoSlNo = GetMaxPoslno()
        End If

        ' Single-order mode replaces the details grid contents. Combined mode brings the order
        ' group to the front and loads grdOrder instead. Combine(True) also blanks txtIpoNo, but
        ' the query was already built from that value above.
        If OptFabric.Checked = True Then
            grdDetails.MaxRows = 0
            LoadGrid(grdDetails, rsSpec, lngPoSlNo)
            blnSelectAll = False
        Else
            grdOrder.MaxRows = 0
            GRPOrder.Tag = "Combined"
            GRPOrder.BringToFront()
            Combine(True)
            LoadGrid(grdOrder, rsSpec, lngPoSlNo)
        End If

        ' Cost details are added in both modes for the order id passed in.
        AddCostDetails(lngOrderId)

    End Sub
    ''' <summary>
    ''' Builds the one-row default table TrimPur. ClearText reads row 0 of this table, so the table
    ''' must keep at least one row.
    ''' </summary>
    Private Function CreateTable() As DataTable
        Dim Dt As DataTable
        Dim dr As DataRow

        Dt = New DataTable("TrimPur")
        Dt.Columns.Add("ModeOfPay", Type.GetType("System.String"))
        Dt.Columns.Add("PayTerm", Type.GetType("System.String"))
        Dt.Columns.Add("ModeOfTran", Type.GetType("System.String"))

        dr = Dt.NewRow()
        dr("ModeOfPay") = "Cheque"
        dr("PayTerm") = "30 days"
        dr("ModeOfTran") = "Land"
        Dt.Rows.Add(dr)

        Return Dt

    End Function
    ''' <summary>
    ''' Loads the saved defaults into XmlDs, creating the folder and the file when they are missing.
    ''' If the file exists but has no TrimPur table, the default table is added and the file is
    ''' rewritten.
    ''' </summary>
    Private Function ReadXml()

        If Directory.Exists(Application.StartupPath & "\xmldata") = False Then
            Directory.CreateDirectory(Application.StartupPath & "\xmldata")
        End If

        If File.Exists(Application.StartupPath & "\xmldata\TrimPurch.xml") = True Then
            XmlDs = New DataSet
            XmlDs.ReadXml(Application.StartupPath & "\xmldata\TrimPurch.xml")

            If XmlDs.Tables.Contains("TrimPur") = True Then

            Else
                XmlDs.Tables.Add(CreateTable.Copy)
                WriteXml()
            End If

        Else
            ' In this branch XmlDs is used as it stands, so it must already reference a DataSet.
            XmlDs.Tables.Add(CreateTable.Copy)
            WriteXml()
        End If

    End Function
    ''' <summary>
    ''' Saves every table in XmlDs over TrimPur.xml, creating the folder first if needed.
    ''' </summary>
    Private Function WriteXml()
        If Directory.Exists(Application.StartupPath & "\xmldata") = False Then
            Directory.CreateDirectory(Application.StartupPath & "\xmldata")
        End If
        XmlDs.WriteXml(Application.StartupPath & "\xmldata\TrimPurch.xml")
    End Function
    ''' <summary>
    ''' Resets the form to its browse state. ReadXml must run before ClearText, because ClearText
    ''' takes its payment, transport and days defaults from XmlDs.
    ''' </summary>
    Private Sub Init()

        TabControl1.SelectedIndex = 0

        OpType = ""

        ReadXml()
        ClearText()
        Clear_First()
        Clear_Second()
        Ena_Head(True)
        Ena_Det(False)

        ToolbarWhenLoad(tbrGeneral)

        ' Buttons is zero-based, so this hides the ninth button after ToolbarWhenLoad has set the
        ' toolbar state.
        tbrGeneral.Buttons(8).Visible = False

        Combine(False)
        Convert_First(False)            'Conversion COncept
        Convert_Sec(False)
        Costing(False)
        AddCostColumns()
        txtVendor.Focus()
        txtPoNo.Enabled = True
    End Sub
    Private Sub TaxDet(ByVal Ena As Boolean) ' added taxation procedure-18/09/07
        pnlTaxDtl.Visible = Ena
    End Sub
    ''' <summary>
    ''' Shows or hides the order group and blanks the IPO number in either case.
    ''' </summary>
    Private Sub Combine(ByVal Ena As Boolean)
        GRPOrder.Visible = Ena
        txtIpoNo.Text = ""
    End Sub
    Private Sub Convert_First(ByVal Ena As Boolean)
        grpConvert.Visible = Ena
    End Sub
    Private Sub Convert_Sec(ByVal Ena As Boolean)
        grpConvert1.Visible = Ena
    End Sub
    ''' <summary>
    ''' The cost panel is brought to the front only when it is being shown.
    ''' </summary>
    Private Sub Costing(ByVal Ena As Boolean)
        If Ena = True Then
            Me.grpCostPnl.BringToFront()
        End If
        grpCostPnl.Visible = Ena
    End Sub
    Private Sub Clear_First()
        txtEstimate.Text = ""
        txtEstimate.Tag = ""
        txtAllow.Text = ""
        txtAllow.Tag = ""
        txtNetStock.Text = ""
        txtNetStock.Tag = ""
        txtTotalQty.Text = ""
        txtFstPer.Text = ""
        cboFstUnit.Text = ""
        txtFstQty.Text = ""
        txtFstPoQty.Text = ""

    End Sub
    Private Sub Clear_Second()
        txtSndEst.Text = ""
        txtSndStock.Text = ""
        txtSndAllow.Text = ""
        txtSndTotalQty.Text = ""
        txtFstConvQty.Text = ""
        cboFstUnitPer.Text = ""
        txtFstConvQty.Text = ""
        cboSndUnitPer.Text = ""
        txtSndConvQty.Text = ""
        txtSndUnitPer.Text = ""
        txtSndConvQty.Text = ""
        txtConvPoQty.Text = ""

    End Sub
    Private Sub ClearText()

        txtBuyer.Text = ""
        txtBuyer.Tag = ""
        txtVendor.Text = ""
        txtVendor.Tag = ""
        txtIpoNo.Text = ""
        txtPoNo.Text = ""
        txtPoNo.Tag = ""
        txtCurr.Text = ""
        txtOrderNo.Text = ""
        txtOrderNo.Tag = ""
        ' The PO date defaults to today and the delivery date to one month later. DateAdd clamps
        ' to the month end, so 31 Jan gives 28 or 29 Feb.
        txtPoDT.Text = Today
        txtPoDT.Tag = ""
        txtDelDt.Text = DateAdd(DateInterval.Month, 1, Today)
        txtStyle.Text = ""
        txtExRate.Text = ""
        txtSupp.Text = ""
        lblGoods.Tag = ""
        txtUnit.Text = ""
        ' Setting MaxRows to 0 empties a grid.
        grdDetails.MaxRows = 0

        lblPrice.Text = ""

        grdOrder.MaxRows = 0
        grdRate.MaxRows = 0

        txtNetAmt.Text = ""
        cboPlus.Text = ""
        txtPlus.Text = ""

        cboSource.Text = "Local"
        txtCurr.Text = "INR"

        ' These defaults come from row 0 of TrimPur, so an empty or missing table raises an error
        ' here.
        cboPayment.Text = System.Convert.ToString(XmlDs.Tables("TrimPur").Rows(0).Item("ModeOfPay"))
        cboTransport.Text = System.Convert.ToString(XmlDs.Tables("TrimPur").Rows(0).Item("ModeOfTran"))
        cboItemType.Text = "Both"
        txtPortOrigin.Text = ""
        txtPortDest.Text = ""
        txtPortTransit.Text = ""
        txtShip1.Text = ""
        txtShip2.Text = ""
        txtDays.Text = System.Convert.ToString(XmlDs.Tables("TrimPur").Rows(0).Item("PayTerm"))
        txtDetails.Text = ""
        txtOtherInst.Text = ""
        txtRemarks.Text = ""
        txtProcPoNo.Text = ""
        txtETA.Text = Today
        txtETD.Text = Today
        txtBank.Text = ""
        txtBank.Tag = ""
        txtExQty.Text = ""
        txtExQty.Tag = ""
        cboPartShip.Text = ""
        CboTranShip.Text = ""
        chkDrawBack.Checked = False
        chkTestReport.Checked = False
        cboProcess.Text = ""
        ' The tax grid is emptied and then resized to COLSIZE blank rows, so no earlier values
        ' survive.
        grdTaxDtl.MaxRows = 0
        grdTaxDtl.MaxRows = COLSIZE
        txtItem.Text = ""
        txtItem.Tag = ""
    End Sub
    ''' <summary>
    ''' Toggles only the PO number and PO type panel. Add enables them and then disables txtPoNo;
    ''' Edit disables both, so the number and type stay fixed.
    ''' </summary>
    Private Sub Ena_Head(ByVal Ena As Boolean)
        txtPoNo.Enabled = Ena
        pnlPoType.Enabled = Ena
    End Sub
    Private Sub Ena_Det(ByVal Ena As Boolean)
        txtVendor.Enabled = Ena
        txtBuyer.Enabled = Ena
        txtIpoNo.Enabled = Ena
        txtCurr.Enabled = Ena
        txtOrderNo.Enabled = Ena
        txtPoDT.Enabled = Ena
        txtDelDt.Enabled = Ena
        txtStyle.Enabled = Ena
        cboSource.Enabled = Ena
        cboPayment.Enabled = Ena
        txtProcPoNo.Enabled = Ena
        cboTransport.Enabled = Ena
        txtPortOrigin.Enabled = Ena
        txtPortDest.Enabled = Ena
        txtPortTransit.Enabled = Ena
        txtShip1.Enabled = Ena
        txtShip2.Enabled = Ena
        txtDays.Enabled = Ena
        txtDetails.Enabled = Ena
        txtOtherInst.Enabled = Ena
        txtRemarks.Enabled = Ena
        cboPayment.Enabled = Ena
        cboTransport.Enabled = Ena
        txtUnit.Enabled = Ena
        txtETA.Enabled = Ena
        txtETD.Enabled = Ena
        lblBank.Enabled = Ena
        txtBank.Enabled = Ena
        txtBank.Enabled = Ena
        txtExQty.Enabled = Ena
        cboPartShip.Enabled = Ena
        CboTranShip.Enabled = Ena
        chkDrawBack.Enabled = Ena
        chkTestReport.Enabled = Ena
        grdDetails.Enabled = Ena
        grdTaxDtl.Enabled = Ena
        txtPlus.Enabled = Ena
        cboPlus.Enabled = Ena
        cboPayment.Enabled = Ena
        grpColor.Enabled = Ena
        lblGoods.Enabled = Ena
        chkTaxAll.Enabled = Ena
        Label25.Enabled = Ena
        txtItem.Enabled = Ena
        txtSupp.Enabled = Ena
    End Sub
    ''' <summary>
    ''' Makes header row 0 bold in every column and hides columns 2, 3, 5 and 8 by giving them zero
    ''' width.
    ''' </summary>
    Private Sub GridBold()
        Dim intCol As Integer
        With grdDetails
            For intCol = 1 To .MaxCols
                .Row = 0
                .Col = intCol
                .FontBold = True
            Next
            .ColWidth(2) = 0 'itemid
            .ColWidth(3) = 0 ' size id
            .ColWidth(5) = 0 ' color
            .ColWidth(8) = 0 ' size
        End With
    End Sub
    ''' <summary>
    ''' blnLoad is set before Init runs, and the company label is filled before the reset. Print
    ''' preferences are applied last.
    ''' </summary>
    Private Sub frmTrimPurchaseOrder_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        blnLoad = True
        lblCompany.Text = Trim(gblCompDet.Company) '29.10.07
        lblCompany.Tag = Trim(gblCompDet.CompanyId)

        Init()

        GridBold()
        EnaTermsAndCond()
        GetRegistry()
        Me.Show()

    End Sub
    ''' <summary>
    ''' Dispatches on the button Tag string; a Tag with no matching case does nothing.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        With eventArgs.Button
            Select Case .Tag
                Case "Add"
                    ClearText()
                    OpType = "New"
                    Ena_Head(True)
                    Ena_Det(True)
                    lblCompany.Text = Trim(gblCompDet.Company) '29.10.07
                    lblCompany.Tag = Trim(gblCompDet.CompanyId)
                    ' Add also sets the unit to the current company and the goods tag to "C", then
                    ' loads the supplier list for that unit through RetrieveSup.
                    txtUnit.Text = Trim(gblCompDet.Company)
                    txtUnit.Tag = Val(gblCompDet.CompanyId)
                    lblGoods.Tag = Trim("C")

                    EnaTermsAndCond()
                    ToolbarWhenAdd(tbrGeneral)
                    txtPoNo.Enabled = False
                    LoadDeFaultTax()
                    RetrieveSup(Val(txtUnit.Tag), lblGoods.Tag) '20.4.09
                    txtVendor.Focus()

                Case "Edit"
                    OpType = "Edit"
                    ' Edit and Delete both refuse to run when txtExQty.Tag is "Y", which the code
                    ' treats as an approved purchase.
                    If Trim(txtExQty.Tag) = "Y" Then
                        MsgBox("Purchase Already Approved,Can't Edit", MsgBoxStyle.Critical, Me.Text)
                        Exit Sub
                    End If
                    'Ena_Head is new coded-31.10.07--------
                    Ena_Head(False)
                    Ena_Det(True)
                    EnaTermsAndCond()
                    ToolbarWhenAdd(tbrGeneral)

                Case "Delete"
                    If Trim(txtExQty.Tag) = "Y" Then
                        MsgBox("Purchase Already Approved,Can't Delete", MsgBoxStyle.Critical, Me.Text)
                        Exit Sub
                    End If
                    Delete()
                Case "Exit"

                    Close()
                Case "Save"

                    Save()

                Case "Mode"

                    ' Discards pending changes by rerunning Init, but only after the user
                    ' confirms.
                    If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                        Exit Sub
                    Else
                        Init()
                    End If

                Case "Print"
                    ' DOS printing requires a non-negative top margin; a blank margin becomes 0
                    ' and passes. The preferences are saved before Print runs.
                    If RdBtnDOS.Checked = True Then
                        If Val(TxtTopMargin.Text) < 0 Then
                            MsgBox("Please Enter the valid Top Margin for DOS Report", MsgBoxStyle.Critical, Me.Text)
                            TxtTopMargin.Focus()
                            Exit Sub
                        End If
                    End If
                    SaveRegistry()
                    Print()
                Case "Help"

                    TrimPOHelp()

            End Select
        End With
    End Sub
    ''' <summary>
    ''' Stores the settings under "TrimPurchase"/"Purchase": Print as "D" or "W", TopMargin as a
    ''' number, and PrePrint and DispIpoNo as "True" or "False". GetRegistry reads back the same
    ''' keys.
    ''' </summary>
    Private Sub SaveRegistry()
        If RdBtnDOS.Checked = True Then
            SaveSetting("TrimPurchase", "Purchase", "Print", "D")
        Else
            SaveSetting("TrimPurchase", "Purchase", "Print", "W")

        End If
        ' Val stores a non-numeric margin as "0".
        SaveSetting("TrimPurchase", "Purchase", "TopMargin", (Val(TxtTopMargin.Text)).ToString)

        If ChkPrePrinted.Checked = True Then
            SaveSetting("TrimPurchase", "Purchase", "PrePrint", "True")
        Else
            SaveSetting("TrimPurchase", "Purchase", "PrePrint", "False")
        End If
        If chkDispIpoNo.Checked = True Then
            SaveSetting("TrimPurchase", "Purchase", "DispIpoNo", "True")
        Else
            SaveSetting("TrimPurchase", "Purchase", "DispIpoNo", "False")
        End If
    End Sub
    ''' <summary>
    ''' When a key is absent, pre-printed stationery and IPO display default on, printing defaults
    ''' to HTML and the margin to 6. Any Print value other than "D" selects HTML.
    ''' </summary>
    Private Sub GetRegistry()
        If Trim(GetSetting("TrimPurchase", "Purchase", "PrePrint", "True")) = "True" Then
            ChkPrePrinted.Checked = True
        Else
            ChkPrePrinted.Checked = False
        End If
        If Trim(GetSetting("TrimPurchase", "Purchase", "DispIpoNo", "True")) = "True" Then
            chkDispIpoNo.Checked = True
        Else
            chkDispIpoNo.Checked = False
        End If

        If Trim(GetSetting("TrimPurchase", "Purchase", "Print", "W")) = "D" Then
            RdBtnDOS.Checked = True
        Else
            RdBtnHTML.Checked = True
        End If

        TxtTopMargin.Text = Val(GetSetting("TrimPurchase", "Purchase", "TopMargin", "6"))

    End Sub

    '*****--- Function for Delete---*****
    '***del is new coded 1.11.07****
    Private Sub Delete()
        ' After confirmation, the service deletes the PO identified by txtPoNo.Tag. An empty
        ' result means success and any other text is shown as the error. A reason is then required
        ' and a history entry is written.
        Dim objTrimPurch As WovenServ.WovenService
        Dim strDelete As String
        Dim StrHisDeatils As String = Nothing
        If MsgBox("Do U Want Delete? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
            Exit Sub
        End If

        objTrimPurch = New WovenServ.WovenService
        Try
            strDelete = objTrimPurch.TrimPurchaseDelete(Val(txtPoNo.Tag))
            objTrimPurch = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        If strDelete.Trim = "" Then
            ' Repeats until a non-empty reason is typed; InputBox returns an empty string on
            ' Cancel, so Cancel also loops.
            Do While True
                StrReason = InputBox("Enter Reason", "Reason")
                If StrReason = "" Then
                    MsgBox("Reason Should be Enter !", MsgBoxStyle.Information, Me.Text)
                Else
                    Exit Do
                End If
            Loop
            Try
                Dim HisMode As String
                ' The history mode follows the form Tag, the same value that selects process specs
                ' in GetQuery.
                HisMode = IIf(Me.Tag = "SPROCESS", "TrimPo-SProc", "TrimPo-Reg")
                StrHisDeatils = Common.DeleteHistory(HisMode, "PoNo:" & txtPoNo.Text & " Vendor:" & txtVendor.Text, "Po Dt:" & txtPoDT.Text & " Ref:" & txtIpoNo.Text & " Amount:" & txtNetAmt.Text, StrReason)
                ' Returned text containing "Error:" is treated as failure. By this point the
                ' service has already deleted the PO, and Init is skipped.
                If StrHisDeatils.IndexOf("Error:") >= 0 Then
                    MsgBox(StrHisDeatils, MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If

            Catch ex As Exception
                StrHisDeatils = ex.Message
                MsgBox(StrHisDeatils, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End Try

            MsgBox("Records Deleted", MsgBoxStyle.Information, Me.Text)
            Init()
        Else
            MsgBox(strDelete, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub
    ''' <summary>
    ''' For each row whose column 1 holds 1, sets the amount to the quantity in column 16 times the
    ''' rate; for example, 250 × 4.5 = 1125. Other rows keep their old amount. CalcTotal then runs.
    ''' </summary>
    Private Sub Total()

        Dim lngRow As Integer
        Dim dblRate As Double
        Dim dblQty As Double

        With grdDetails
            For lngRow = 1 To .MaxRows
                .Row = lngRow
                .Col = 1
                If Val(.Text) = 1 Then
                    .Row = lngRow
                    .Col = COLRATE
                    dblRate = Val(.Text)
                    .Row = lngRow
                    .Col = 16
                    dblQty = Val(.Text)
                    .Col = COLAMT
                    .Text = Val(dblQty) * Val(dblRate)
                End If
            Next
            CalcTotal()

        End With
    End Sub
End Class
