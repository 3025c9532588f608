' Saves a buyer order to the WovenService web service. Save first runs three validations. It then
' copies the header fields, the filled lines of the fpDetail grid, the per-line country rows held
' in DestDt and the instruction lines of grdInst into DataTables, turns them into XML with
' modCommon.GetXMLDoc and sends them to tBuyerOrderSaveV2. Header, detail, the gblDs row and
' instructions travel in dsOrder, while the country rows travel separately in oDs. The returned
' string is either an error marked with a tilde or the order's IPO number, which is then written
' back to the form and recorded through HistorySave.
Imports System.Data.SqlClient
Imports System.Data
Imports System.Math
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic
Partial Public Class frmBuyerOrder
    Inherits System.Windows.Forms.Form
#Region "Form Events"
    ''' <summary>
    ''' Builds and submits the whole order in one call, then handles the service's reply. Any
    ''' validation that returns False stops the save before any table is built or the service is
    ''' called.
    ''' </summary>
    Private Sub Save()
        If Not SaveValidation() Then Exit Sub
        If Not GridValidation() Then Exit Sub
        If Not CountryValidate() Then Exit Sub
        ' The proxy is created outside the Try, so both the success path and the failure path set
        ' it to Nothing.
        Dim objSave As New WovenServ.WovenService
        Dim oDs As New DataSet("CountryOrder")
        Dim dtHdr As New DataTable("tblBuyerHdr")
        Dim dtDtl As New DataTable("tblBuyerDtl")
        Dim dtDtl3 As New DataTable("tblInstDtl")
        Dim drIpo As DataRow
        Dim dblFabLockDays As Double
        Dim dblTrimLockDays As Double
        Dim strFabDt As String
        Dim strTrimDt As String
        Dim strDtlSlno As Long
        Dim strErr As String
        Dim strSeasonId As String
        Dim strIpodt As String
        Dim varItem As VariantType
        Dim strPcDt As String
        Dim drDtl As DataRow
        Dim itemp As Integer
        Dim drDtl3 As DataRow
        Dim drdest() As DataRow
        Dim strData As String

        ' Lock days are read per company from the company id held in txtCompany.Tag. A value above
        ' zero moves the lock date forward from the IPO date; zero or less gives the sentinel date
        ' instead.
        dblTrimLockDays = CDbl(modCommon.gblParameterValue("TrimLockDays", Val(txtCompany.Tag)))
        dblFabLockDays = CDbl(modCommon.gblParameterValue("FabLockDays", Val(txtCompany.Tag)))
        If dblTrimLockDays > 0 Then
            ' Example: with TrimLockDays of 15, an IPO date on day 10 of a month gives day 25 of
            ' that month, formatted by DtToYMD. The same trim lock date is later stamped on every
            ' detail row.
            strTrimDt = DtToYMD(DateAdd(DateInterval.Day, dblTrimLockDays, CDate(DtIPODate.Text)))
        Else
            strTrimDt = "19000101"
        End If
        If dblFabLockDays > 0 Then
            strFabDt = DtToYMD(DateAdd(DateInterval.Day, dblFabLockDays, CDate(DtIPODate.Text)))
        Else
            strFabDt = "19000101"
        End If
        Try
            ' The column names and types here form the header layout sent to the service; renaming
            ' or retyping a column changes the XML it receives.
            With dtHdr
                .Columns.Add("CompanyId", Type.GetType("System.Int32"))
                .Columns.Add("BuyerId", Type.GetType("System.Int32"))
                .Columns.Add("IPONO", Type.GetType("System.Int32"))
                .Columns.Add("IPODt", Type.GetType("System.String"))
                .Columns.Add("PckDt", Type.GetType("System.String"))
                .Columns.Add("UserId", Type.GetType("System.Int32"))
                .Columns.Add("TotalQty", Type.GetType("System.Int32"))
                .Columns.Add("WithLc", Type.GetType("System.String"))
                .Columns.Add("OrderType", Type.GetType("System.String"))
                .Columns.Add("Term1", Type.GetType("System.String"))
                .Columns.Add("Term2", Type.GetType("System.String"))
                .Columns.Add("IsAmend", Type.GetType("System.String"))
                .Columns.Add("GarmentType", Type.GetType("System.String"))
                .Columns.Add("OpType", Type.GetType("System.String"))
                .Columns.Add("Sample", Type.GetType("System.String"))
                .Columns.Add("Label", Type.GetType("System.String"))
                .Columns.Add("Amendby", Type.GetType("System.String"))
                .Columns.Add("AmendReason", Type.GetType("System.String"))
                .Columns.Add("F_GarmentId", Type.GetType("System.Int32"))
                .Columns.Add("F_SeasonId", Type.GetType("System.Int32"))
                .Columns.Add("StyleNo", Type.GetType("System.String"))
                .Columns.Add("Fabric", Type.GetType("System.String"))
                .Columns.Add("F_ImageId", Type.GetType("System.Int32"))
                .Columns.Add("F_CostNo", Type.GetType("System.Int32"))
                .Columns.Add("F_EnqNo", Type.GetType("System.Int32"))
                .Columns.Add("F_SampleNo", Type.GetType("System.Int32"))
                .Columns.Add("Composition_Id", Type.GetType("System.Int32"))
                .Columns.Add("Division_Id", Type.GetType("System.Int32"))
                .Columns.Add("SCountryId", Type.GetType("System.Int32"))


            End With
            drIpo = dtHdr.NewRow
            drIpo("CompanyId") = Val(txtCompany.Tag)
            drIpo("BuyerId") = Val(txtBuyer.Tag)
            drIpo("IPONO") = Val(txtIPONo.Text)
            ' Builds the date as year, month and day joined into one string. The month or day gets
            ' a leading "0" when it compares below COLCURR; the same pattern is reused for the
            ' packing date and each grid date.
            strIpodt = Year(CDate(DtIPODate.Text)) & IIf(Month(CDate(DtIPODate.Text)) < COLCURR, "0" & Month(CDate(DtIPODate.Text)), Month(CDate(DtIPODate.Text))) & IIf(Day(CDate(DtIPODate.Text)) < COLCURR, "0" & Day(CDate(DtIPODate.Text)), Day(CDate(DtIPODate.Text)))
            drIpo("IPODt") = strIpodt

            strPcDt = Year(CDate(DtPckDate.Text)) & IIf(Month(CDate(DtPckDate.Text)) < COLCURR, "0" & Month(CDate(DtPckDate.Text)), Month(CDate(DtPckDate.Text))) & IIf(Day(CDate(DtPckDate.Text)) < COLCURR, "0" & Day(CDate(DtPckDate.Text)), Day(CDate(DtPckDate.Text)))
            drIpo("PckDt") = strPcDt
            drIpo("UserId") = Val(txtUser1.Tag)
            drIpo("TotalQty") = Val(txtQty.Text)
            drIpo("WithLc") = IIf(chkLc.Checked = True, "Y", "N")
            ' The combo position picks the code: index 0 gives "B", 1 gives "S", 2 gives "J" and 3
            ' gives "O". Reordering the combo items changes the code that is sent.
            drIpo("OrderType") = Choose(cboOrderType.SelectedIndex + 1, "B", "S", "J", "O")
            drIpo("GarmentType") = Choose(cboFType.SelectedIndex + 1, "W", "K", "L", "O")
            drIpo("Term1") = Trim(CboTerm1.Text)
            drIpo("Term2") = Trim(cboTerm2.Text)
            drIpo("IsAmend") = IIf(chkAmend.Checked = True, "Y", "N")
            ' A sample type is only sent when the order type text is exactly "Sample"; every other
            ' type sends an empty string.
            If cboOrderType.Text = "Sample" Then
                drIpo("Sample") = Trim(cboSampType.Text)
            Else
                drIpo("Sample") = Trim("")
            End If
            drIpo("Label") = Trim(txtLabel.Text)
            ' OpType is sent on the header, the country rows and the instruction rows. It also
            ' decides below whether the assortment prompt appears after a successful save.
            drIpo("OpType") = Trim(OpType)
            drIpo("Amendby") = Trim(gblUserName)
            drIpo("AmendReason") = Trim(txtAmendReason.Text)
            drIpo("F_GarmentId") = Val(TxtGarment.Tag)
            drIpo("F_SeasonId") = Val(txtSeason.Tag)
            drIpo("Fabric") = Trim(TxtFabric.Text)
            drIpo("StyleNo") = Trim(txtstyle.Text)
            drIpo("F_ImageId") = Val(pbxPhoto.Tag)
            drIpo("F_CostNo") = Val(txtCostNo.Tag)
            drIpo("F_EnqNo") = Val(txtEnqNo.Tag)
            drIpo("F_SampleNo") = Val(txtSampleNo.Tag)
            drIpo("Composition_Id") = Val(TextBoxComposition.Tag)
            drIpo("Division_Id") = Val(ComboBoxDivision.SelectedValue)
            drIpo("SCountryId") = Val(txtSalesCountry.Tag)
            dtHdr.Rows.Add(drIpo)

            ' i is the grid row being read and also serves as the line number that links a detail
            ' row to its country rows in DestDt.
            Dim i As Integer = 1
            With fpDetail
                dtDtl.Columns.Add("OrderId", Type.GetType("System.Int32"))
                dtDtl.Columns.Add("CompanyId", Type.GetType("System.Int32"))
                dtDtl.Columns.Add("BuyerId", Type.GetType("System.Int32"))
                dtDtl.Columns.Add("CountryId", Type.GetType("System.Int32"))
                dtDtl.Columns.Add("ORderNo", Type.GetType("System.String"))
                dtDtl.Columns.Add("ModelNo", Type.GetType("System.String"))
                dtDtl.Columns.Add("ArtNo", Type.GetType("System.String"))
                dtDtl.Columns.Add("Qty", Type.GetType("System.Int32"))
                dtDtl.Columns.Add("Rate", Type.GetType("System.Double"))
                dtDtl.Columns.Add("Costno", Type.GetType("System.Int32"))
                dtDtl.Columns.Add("SampleNo", Type.GetType("System.Int64"))
                dtDtl.Columns.Add("Exchange_Rate", Type.GetType("System.Double"))
                dtDtl.Columns.Add("Curr", Type.GetType("System.String"))
                dtDtl.Columns.Add("Unit", Type.GetType("System.String"))
                dtDtl.Columns.Add("ShipMode", Type.GetType("System.String"))
                dtDtl.Columns.Add("OrderDt", Type.GetType("System.String"))
                dtDtl.Columns.Add("ShipDt", Type.GetType("System.String"))
                dtDtl.Columns.Add("FacDelDt", Type.GetType("System.String"))
                dtDtl.Columns.Add("Dest", Type.GetType("System.String"))
                dtDtl.Columns.Add("CatCode", Type.GetType("System.String"))
                dtDtl.Columns.Add("IsAmend", Type.GetType("System.String"))
                dtDtl.Columns.Add("OrderSLNo", Type.GetType("System.Int64"))
                dtDtl.Columns.Add("FabLockDt", Type.GetType("System.String"))
                dtDtl.Columns.Add("TrimLockDt", Type.GetType("System.String"))
                dtDtl.Columns.Add("GarmentDesc", Type.GetType("System.String"))
                dtDtl.Columns.Add("StylishId", Type.GetType("System.Int64"))

            End With
            ' Rows are read from the top and the loop ends at the first row whose column 1 (order
            ' number) is blank, so any filled rows below a blank row are not saved.
            With fpDetail
                strDtlSlno = 0
                While i <= .MaxRows
                    .Row = i
                    .Col = 1
                    If Len(Trim(.Text)) < 1 Then
                        Exit While
                    Else
                        ' Because the loop exits at the first blank row, this counter always
                        ' equals i. Example: rows 1 to 3 filled and row 4 blank give OrderSlNo 1,
                        ' 2 and 3, and the loop stops at i = 4.
                        strDtlSlno = strDtlSlno + 1
                        drDtl = dtDtl.NewRow
                        ' .Col is still 1 here, so the order id comes from the cell tag of the
                        ' order-number column; the grid text and the cell tags hold different
                        ' data.
                        drDtl("OrderId") = Val(.CellTag)
                        drDtl("CompanyId") = Val(txtCompany.Tag)
                        drDtl("BuyerId") = Val(txtBuyer.Tag)
                        .Col = colCountry
                        drDtl("CountryId") = Val(.CellTag)
                        .Col = 1
                        drDtl("OrderNo") = Trim(.Text)
                        .Col = 3
                        drDtl("ModelNo") = Trim(.Text)
                        .Col = 4
                        drDtl("ArtNo") = Trim(.Text)
                        .Col = 6
                        drDtl("qty") = Val(.Text)
                        .Col = 8
                        drDtl("Rate") = Val(.Text)
                        .Col = 9
                        drDtl("Exchange_Rate") = Trim(.Text)
                        .Col = colCurr
                        drDtl("Curr") = Trim(.Text)
                        .Col = 7
                        drDtl("Unit") = Trim(.Text)
                        .Col = colShipMode
                        drDtl("ShipMode") = Trim(.Text)
                        .Col = 2
                        ' Order and ship dates are converted with CDate without an IsDate check.
                        ' Text that is not a date raises an exception, which the outer Try
                        ' catches: it shows the message and stops the save.
                        drDtl("OrderDt") = Year(CDate(.Text)) & IIf(Month(CDate(.Text)) < COLCURR, "0" & Month(CDate(.Text)), Month(CDate(.Text))) & IIf(Day(CDate(.Text)) < COLCURR, "0" & Day(CDate(.Text)), Day(CDate(.Text)))
                        .Col = colShipDate
                        drDtl("ShipDt") = Year(CDate(.Text)) & IIf(Month(CDate(.Text)) < COLCURR, "0" & Month(CDate(.Text)), Month(CDate(.Text))) & IIf(Day(CDate(.Text)) < COLCURR, "0" & Day(CDate(.Text)), Day(CDate(.Text)))
                        .Col = colDelDate
                        ' An empty or invalid factory delivery date is stored as the sentinel
                        ' "19000101", the same value used for lock dates when no lock days are
                        ' set.
                        If Not IsDate(.Text) Then
                            drDtl("FacDelDt") = "19000101"
                        Else
                            drDtl("FacDelDt") = Year(CDate(.Text)) & IIf(Month(CDate(.Text)) < COLCURR, "0" & Month(CDate(.Text)), Month(CDate(.Text))) & IIf(Day(CDate(.Text)) < COLCURR, "0" & Day(CDate(.Text)), Day(CDate(.Text)))
                        End If
                        .Col = colDestination
                        drDtl("Dest") = Trim(.Text)
                        .Col = 16
                        drDtl("CatCode") = Trim(.Text)
                        drDtl("IsAmend") = IIf(chkAmend.Checked = True, "Y", "N")
                        drDtl("OrderSlNo") = Val(strDtlSlno)
                        drDtl("FabLockDt") = Trim(strFabDt)
                        drDtl("TrimLockDt") = Trim(strTrimDt)
                        .Col = ColGarDesc
                        drDtl("GarmentDesc") = Trim(.Text)
                        .Col = 5
                        drDtl("Stylishid") = Val(.CellTag)
                        ' DestDt persists between calls and holds the country rows per order line.
                        ' It is created with its columns on first use, and AddRowsToDefDt(i) is
                        ' called for line i.
                        If DestDt Is Nothing Then
                            DestDt = New DataTable
                            DestDt.Columns.Add("IPONO", Type.GetType("System.Int64"))
                            DestDt.Columns.Add("OrderSLNO", Type.GetType("System.Int64"))
                            DestDt.Columns.Add("ConSLNO", Type.GetType("System.Int64"))
                            DestDt.Columns.Add("Country", Type.GetType("System.String"))
                            DestDt.Columns.Add("CountryID", Type.GetType("System.Int64"))
                            DestDt.Columns.Add("Dest", Type.GetType("System.String"))
                            DestDt.Columns.Add("Rate", Type.GetType("System.Double"))
                            DestDt.Columns.Add("nQTy", Type.GetType("System.Int64"))
                            DestDt.Columns.Add("DelDt", Type.GetType("System.String"))
                            DestDt.Columns.Add("Remarks", Type.GetType("System.String"))
                            AddRowsToDefDt(i)
                        Else
                            ' When DestDt already exists, AddRowsToDefDt is only called for a line
                            ' that has no rows yet with OrderSlno equal to i, so rows entered
                            ' earlier are not added twice.
                            strData = "OrderSlno=" & Val(i)
                            drdest = DestDt.Select(strData)
                            If drdest.Length = 0 Then
                                AddRowsToDefDt(i)
                            End If
                        End If
                        dtDtl.Rows.Add(drDtl)
                    End If

                    i = i + 1
                End While
            End With
            Dim dtCountryOrder As New DataTable("tblOrderCountryDtl")
            With dtCountryOrder
                .Columns.Add("IPONO", Type.GetType("System.Int64"))
                .Columns.Add("CountryID", Type.GetType("System.Int64"))
                .Columns.Add("Dest", Type.GetType("System.String"))
                .Columns.Add("Rate", Type.GetType("System.Double"))
                .Columns.Add("nQty", Type.GetType("System.Int64"))
                .Columns.Add("OrderSLNO", Type.GetType("System.Int64"))
                .Columns.Add("ConSLNo", Type.GetType("System.Int64"))
                .Columns.Add("OpType", Type.GetType("System.String"))
                .Columns.Add("DelDt", Type.GetType("System.String"))
                .Columns.Add("Remarks", Type.GetType("System.String"))
            End With
            ' Any exception while copying country rows is ignored, and the save continues with the
            ' rows copied before it. When no detail line was read, DestDt is Nothing and no
            ' country rows are copied.
            Try
                ' Each DestDt row is copied with Val and Trim conversions, and the current OpType
                ' is stamped on it; grddest itself is not read inside this block.
                With grddest
                    If DestDt IsNot Nothing Then
                    For itemp = 0 To DestDt.Rows.Count - 1
                        drDtl = dtCountryOrder.NewRow
                        drDtl("IPONO") = Val(DestDt.Rows(itemp)("IPONO"))
                        drDtl("CountryID") = Val(DestDt.Rows(itemp)("CountryID"))
                        drDtl("Dest") = Trim(DestDt.Rows(itemp)("Dest"))
                        drDtl("Rate") = Val(DestDt.Rows(itemp)("Rate"))
                        drDtl("nQty") = Val(DestDt.Rows(itemp)("nQty"))
                        drDtl("OrderSlNO") = Val(DestDt.Rows(itemp)("OrderSLNO"))
                        drDtl("ConSLNo") = Val(DestDt.Rows(itemp)("ConslNo"))
                        drDtl("DelDt") = Trim(DestDt.Rows(itemp)("DelDt").ToString())
                        drDtl("Remarks") = Trim(DestDt.Rows(itemp)("Remarks").ToString())
                        drDtl("OpType") = Trim(OpType)
                        dtCountryOrder.Rows.Add(drDtl)
                    Next
                    End If
                End With
            Catch ex As Exception

            End Try

            ' Header and detail go in the dsOrder collection, while the country table goes in the
            ' separate oDs set, which becomes the service's second XML argument.
            dsOrder.Tables.Add(dtHdr)
            dsOrder.Tables.Add(dtDtl)
            oDs.Tables.Add(dtCountryOrder)
            Dim dRow As DataRow
            ' Each save appends one row with OrderId 0 to gblDs, and that table is then sent
            ' inside dsOrder.
            dRow = gblDs.NewRow
            dRow("OrderId") = Val(0)
            gblDs.Rows.Add(dRow)
            dsOrder.Tables.Add(gblDs)
            With dtDtl3
                .Columns.Add("IPONO", Type.GetType("System.Int32"))
                .Columns.Add("Inst", Type.GetType("System.String"))
                .Columns.Add("Instype", Type.GetType("System.String"))
                .Columns.Add("SlNO", Type.GetType("System.Int32"))
                .Columns.Add("OpType", Type.GetType("System.String"))


            End With
            ' Exceptions while reading the instruction grid are ignored. The save then goes on
            ' with the instruction rows gathered before the failure.
            Try
                For itemp = 1 To grdInst.MaxRows
                    grdInst.Row = itemp
                    grdInst.Col = 2
                    ' Only rows whose column 2 (instruction text) is non-empty are sent. SlNo
                    ' keeps the grid row number, so skipped rows leave gaps in the numbering.
                    If Len(grdInst.Text) <> 0 Then
                        drDtl3 = dtDtl3.NewRow
                        drDtl3("IPONO") = Val(txtIPONo.Text)
                        grdInst.Row = itemp
                        grdInst.Col = 1
                        ' Column 1 text "Packing" gives type "P"; any other text, including blank,
                        ' gives "S".
                        drDtl3("InsType") = IIf(grdInst.Text = "Packing", "P", "S")
                        grdInst.Col = 2
                        drDtl3("Inst") = Trim(grdInst.Text)
                        drDtl3("SLNo") = Val(itemp)
                        drDtl3("OpType") = Trim(OpType)
                        dtDtl3.Rows.Add(drDtl3)
                    End If
                Next
            Catch ex As Exception

            End Try

            dsOrder.Tables.Add(dtDtl3)
            ' GetXMLDoc turns both sets into XML for the web method. Its reply is kept as text and
            ' checked below for error markers before it is used as a number.
            strErr = objSave.tBuyerOrderSaveV2(modCommon.GetXMLDoc(dsOrder), modCommon.GetXMLDoc(oDs))
            objSave = Nothing
        Catch ex As Exception
            objSave = Nothing
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' "~*~" is checked first because it also contains "~". Testing the plain tilde first would
        ' report a duplicate order number as a general error.
        If InStr(strErr, "~*~") > 0 Then
            MsgBox("Order No Already exists ! ", MsgBoxStyle.Exclamation, Me.Text)
            ' Clearing DestDt on either error means the next save rebuilds the country rows
            ' through AddRowsToDefDt.
            dsOrder = Nothing
            oDs = Nothing
            DestDt = Nothing
            Exit Sub
        End If
        If InStr(strErr, "~") > 0 Then
            MsgBox("Error occured while saving ", MsgBoxStyle.Critical, Me.Text)
            MsgBox(strErr, MsgBoxStyle.Critical)
            DestDt = Nothing
            dsOrder = Nothing
            oDs = Nothing
            Exit Sub
        End If
        ' A reply with no tilde is taken to be the IPO number. Val reads its leading numeric part,
        ' and the number is written back before HistorySave records the amendment reason.
        txtIPONo.Text = Val(strErr)
        HistorySave(Trim(txtAmendReason.Text))
        If OpType = "New" Then txtIPONo.Text = Val(strErr)
        MsgBox("Records Saved", MsgBoxStyle.Information, Text)
        If OpType = "New" Then
            ' For a new order the user may open assortment for the returned IPO number. This form
            ' is closed first, and DoEvents lets the close be processed before the new child form
            ' is attached to the main MDI window.
            If MsgBox("Ipono :" & Val(strErr) & ", Do You Want Do Assortment Now", MsgBoxStyle.YesNo, Text) = MsgBoxResult.Yes Then
                Dim frm As New frmAssortment
                Me.Close()
                System.Windows.Forms.Application.DoEvents()
                frm.MdiParent = frmLogin.FMain
                ' The new IPO number is passed to frmAssortment through its Tag.
                frm.Tag = Val(strErr)
                frm.tbrGeneral.ImageList = frmLogin.FMain.imgIcon
                frm.Show()
                Exit Sub
            Else
                ' Declining assortment, or saving an order that is not new, resets the form
                ' through Init.
                Init()
                Exit Sub
            End If
        Else
            Init()
            Exit Sub
        End If
    End Sub
#End Region
End Class
