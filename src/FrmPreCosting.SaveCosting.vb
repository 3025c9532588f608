' Builds the costing screen's current contents into one DataSet and sends it to the costing web
' service to add, update or delete a costing, then reacts to the service's reply. The form's Tag
' picks the mode ("precost", "factory", "CostingApproval" or "FCostingApproval"), and that mode
' decides which amendment routine runs, how several approval fields are filled and which service
' method receives the data. Header values come from text boxes, from radio buttons and from fixed
' cells of GrdMisc. Detail rows come from the fabric, trim, process and attachment grids, which
' send only rows ticked in column 1, and from the misc grid, which sends every row. On success the
' caller is told by message box, can print or mail the costing, and the form is reset through
' Init, so any step that needs the form's values must come before Init.
Imports System.Data.SqlClient
Imports System.Web.Services
Imports System.Xml
Imports System.Web.Mail
Imports Microsoft.VisualBasic
Imports FPSpread
Imports System
Imports Microsoft.Office.Interop
Imports Excel = Microsoft.Office.Interop.Excel
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Security

Partial Public Class FrmPreCosting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gives callers no success flag: every path leaves the function without setting a return
    ''' value, so callers learn the result only from the message boxes and from the reset form.
    ''' </summary>
    Private Function Save()
        ' The three-element array is only a placeholder, because the service call replaces it. In
        ' the reply, element 0 is non-zero on success, and elements 0 and 1 are later written back
        ' into the cost number box and its Tag.
        Dim Arr_Appr() As String = New String((3) - 1) {}
        Dim strApp, strDt As String
        Dim strTmp As String
        Dim DsTmp As DataSet
        Dim iLoop As Int16
        Dim RowCount_Fab As Integer = 0
        Dim RowCount_Trim As Integer = 0
        Dim RowCount_Process As Integer = 0
        Dim RowCount_Mis As Integer = 0
        Dim RowCount_Attach As Integer = 0
        Dim OpReason As String
        ' Defaults mean "approved today, no confirmed group". They are changed later only when
        ' RbtnNotApp or one of the group radio buttons is checked.
        strApp = "Y"
        strDt = DtToYMD(Today)
        strTmp = "0"
        RowCount_Fab = 0
        RowCount_Trim = 0
        RowCount_Process = 0
        Try
            ' Validation is skipped for Delete, so a record can be removed even when the header or
            ' detail fields would fail the save checks. If either check fails, nothing is built or
            ' sent.
            If Not OpType = "Delete" Then
                If Not HeaderValidate_ToSave() Then Exit Function
                If Not DetailValidate_ToSave() Then Exit Function
            End If
            ' The amendment save runs only for an Edit with the amendment box ticked. It runs
            ' before any table is built, so it works on the form values as they stand before this
            ' save.
            If ChkAmendment.Checked = True Then
                If OpType = "Edit" Then
                    If Me.Tag = "precost" Then
                        AmendmentSave()
                    ElseIf Me.Tag = "factory" Then
                        FactoryAmendmentSave()
                    End If
                End If
            End If
            ' Runs before any field is read into the header row, so any form values it sets are
            ' picked up below.
            If Me.Tag = "factory" Then
                GetOtherCharges()
            End If
            ' Called before the header row is filled; the Amended value copied into Amendedcount
            ' further down is read after this call.
            GetAmendCount()
            ' CostDs, CostDt and CostDr are form-level fields reused for every table. Each
            ' DataTable is added to CostDs before CostDt is pointed at a new one, so earlier
            ' tables stay in the DataSet. Table and column names travel to the service unchanged,
            ' so renaming one changes what the service receives.
            CostDs = New DataSet("PreCostHdr")
            CostDt = New DataTable("tblPreCostHdr")
            With CostDt
                .Columns.Add("CostNo", Type.GetType("System.Int32"))
                .Columns.Add("CostSno", Type.GetType("System.Int32"))
                .Columns.Add("CostDt", Type.GetType("System.String"))
                .Columns.Add("EnqNo", Type.GetType("System.String"))
                .Columns.Add("EnqDt", Type.GetType("System.String"))
                .Columns.Add("CostSize", Type.GetType("System.String"))
                .Columns.Add("OrderType", Type.GetType("System.String"))
                .Columns.Add("GarmentId", Type.GetType("System.Int32"))
                .Columns.Add("SeasonId", Type.GetType("System.Int32"))
                .Columns.Add("BuyerId", Type.GetType("System.Int32"))
                .Columns.Add("CompanyId", Type.GetType("System.Int32"))
                .Columns.Add("Curr", Type.GetType("System.String"))
                .Columns.Add("ArrivedPrice_Factory", Type.GetType("System.Double"))
                .Columns.Add("TargetPrice_Factory", Type.GetType("System.Double"))
                .Columns.Add("ArrivedPrice_Buyer", Type.GetType("System.Double"))
                .Columns.Add("TargetPrice_Buyer", Type.GetType("System.Double"))
                .Columns.Add("ArrivedPrice_PaidByTorsatra", Type.GetType("System.Double"))
                .Columns.Add("Orderno", Type.GetType("System.String"))
                .Columns.Add("Style", Type.GetType("System.String"))
                .Columns.Add("FabricCost", Type.GetType("System.Double"))
                .Columns.Add("TrimCost", Type.GetType("System.Double"))
                .Columns.Add("ProcessCost", Type.GetType("System.Double"))
                .Columns.Add("ProfitPer", Type.GetType("System.Double"))
                .Columns.Add("Profit", Type.GetType("System.Double"))
                .Columns.Add("Qty", Type.GetType("System.Double"))
                .Columns.Add("Qty_UOMId", Type.GetType("System.Int32"))
                .Columns.Add("Fabric", Type.GetType("System.String"))
                .Columns.Add("Status", Type.GetType("System.String"))
                .Columns.Add("WithGSP", Type.GetType("System.String"))
                .Columns.Add("Merch_UserId", Type.GetType("System.Int32"))
                .Columns.Add("App_UserId", Type.GetType("System.Int32"))
                .Columns.Add("AppFlag", Type.GetType("System.String"))
                .Columns.Add("AppDt", Type.GetType("System.String"))
                .Columns.Add("AppMode", Type.GetType("System.Int32"))
                .Columns.Add("FinYear", Type.GetType("System.Int32"))
                .Columns.Add("Fabric_AllowPer", Type.GetType("System.Double"))
                .Columns.Add("Group1_FGTotal", Type.GetType("System.Double"))
                .Columns.Add("Group2_FGTotal", Type.GetType("System.Double"))
                .Columns.Add("Group3_FGTotal", Type.GetType("System.Double"))
                .Columns.Add("Group4_FGTotal", Type.GetType("System.Double"))
                .Columns.Add("Group1_FNTotal", Type.GetType("System.Double"))
                .Columns.Add("Group2_FNTotal", Type.GetType("System.Double"))
                .Columns.Add("Group3_FNTotal", Type.GetType("System.Double"))
                .Columns.Add("Group4_FNTotal", Type.GetType("System.Double"))
                .Columns.Add("Trims_GTotal", Type.GetType("System.Double"))
                .Columns.Add("Trims_NTotal", Type.GetType("System.Double"))
                .Columns.Add("Trims_AllowPer", Type.GetType("System.Double"))
                .Columns.Add("Process_GTotal", Type.GetType("System.Double"))
                .Columns.Add("Process_NTotal", Type.GetType("System.Double"))
                .Columns.Add("Process_AllowPer", Type.GetType("System.Double"))
                .Columns.Add("Created_UserId", Type.GetType("System.Int32"))
                .Columns.Add("Created_Date", Type.GetType("System.String"))
                .Columns.Add("Modify_UserId", Type.GetType("System.Int32"))
                .Columns.Add("Modify_Date", Type.GetType("System.String"))
                .Columns.Add("AdjOper", Type.GetType("System.String"))
                .Columns.Add("AdjValue", Type.GetType("System.Double"))
                .Columns.Add("Amended", Type.GetType("System.String"))
                .Columns.Add("CnfGroup", Type.GetType("System.String"))
                .Columns.Add("ImageID", Type.GetType("System.Int32"))
                .Columns.Add("OpType", Type.GetType("System.String"))
                .Columns.Add("DivId", Type.GetType("System.Int32"))
                .Columns.Add("Approved", Type.GetType("System.String"))
                .Columns.Add("FinFactoryPrice", Type.GetType("System.Double"))
                .Columns.Add("FactoryNameId", Type.GetType("System.Int32"))
                .Columns.Add("Ref_CostNo", Type.GetType("System.Int64"))
                If Me.Tag <> "factory" Or Me.Tag <> "FCostingApproval" Then
                    .Columns.Add("Amendedcount", Type.GetType("System.Int64"))
                End If
            End With
            ' Numeric ids come from the Tag of each lookup box, and Val turns an empty or
            ' non-numeric Tag into 0. For example, Val("") is 0 and Val("12abc") is 12. CostNo
            ' takes the cost number box's Tag, while CostSno takes its visible Text.
            CostDr = CostDt.NewRow
            CostDr("CostNo") = Val(txtCostNo.Tag)
            CostDr("CostSno") = Val(txtCostNo.Text)
            CostDr("CostDt") = DtToYMD(DtpCostDate.Value)
            ' No enquiry is linked, so the enquiry number is 0 and the enquiry date is the fixed
            ' "19000101" string used for every unset date in this method.
            CostDr("EnqNo") = 0
            CostDr("EnqDt") = "19000101"
            CostDr("CostSize") = Trim(txtCostSize.Text)
            ' "S" when the sample radio button is checked; any other choice sends "B".
            CostDr("OrderType") = IIf(RbtnSample.Checked, "S", "B")
            CostDr("GarmentId") = Val(txtGarment.Tag)
            CostDr("SeasonId") = Val(txtSeason.Tag)
            CostDr("BuyerId") = Val(txtBuyer.Tag)
            CostDr("CompanyId") = Val(txtCompany.Tag)
            CostDr("Curr") = Trim(txtCurrency.Text)
            CostDr("TargetPrice_Factory") = Val(txttargetPrcice1.Text)
            CostDr("TargetPrice_Buyer") = Val(txtTargetPrice2.Text)
            CostDr("Orderno") = Trim(txtPacking.Text)
            CostDr("Style") = Trim(txtStyle.Text)
            ' FabricCost and Group1_FNTotal below both come from txtNet1. TrimCost and
            ' Trims_NTotal share txtNetTrims, and ProcessCost and Process_NTotal share txtNetProc.
            CostDr("FabricCost") = Val(txtNet1.Text)
            CostDr("TrimCost") = Val(txtNetTrims.Text)
            CostDr("ProcessCost") = Val(txtNetProc.Text)
            ' Setting Row and Col moves the grid's active cell, and Text then reads that cell. So
            ' on each line the Row and Col assignments must come before the read. Row 9 holds the
            ' profit percentage in column 2 and the profit amount in column 4.
            GrdMisc.Row = 9 : GrdMisc.Col = 2 : CostDr("ProfitPer") = Val(GrdMisc.Text)
            GrdMisc.Row = 9 : GrdMisc.Col = 4 : CostDr("Profit") = Val(GrdMisc.Text)
            CostDr("Qty") = Val(txtQty.Text)
            CostDr("Qty_UOMId") = Val(txtUOM.Tag)
            CostDr("Fabric") = Trim(txtFabric.Text)
            ' Confirm is tested first, so it wins if more than one radio button reports checked.
            ' "P" is sent for pipeline and "N" when neither is checked.
            If RbtnConfirm.Checked = True Then
                CostDr("Status") = "Y"
            ElseIf RptPipeline.Checked = True Then
                CostDr("Status") = "P"
            Else
                CostDr("Status") = "N"
            End If

            CostDr("WithGSP") = IIf(ChkGSP.Checked = True, "Y", "N")
            CostDr("Merch_UserId") = Val(txtMerch.Tag)

            If Me.Tag <> "factory" Or Me.Tag <> "FCostingApproval" Then
                CostDr("Amendedcount") = Val(Amended)
            End If

            ' The financial year is a global parameter looked up for the logged-in company, and
            ' Val turns a missing value into 0.
            CostDr("FinYear") = Val(gblParameterValue("FinYear", gblCompDet.CompanyId))
            CostDr("Fabric_AllowPer") = Val(txtNetPer.Text)
            CostDr("Group1_FGTotal") = Val(txtGroup1.Text)
            CostDr("Group2_FGTotal") = Val(txtGroup2.Text)
            CostDr("Group3_FGTotal") = Val(txtGroup3.Text)
            CostDr("Group4_FGTotal") = Val(txtGroup4.Text)
            CostDr("Group1_FNTotal") = Val(txtNet1.Text)
            CostDr("Group2_FNTotal") = Val(txtNet2.Text)
            CostDr("Group3_FNTotal") = Val(txtNet3.Text)
            CostDr("Group4_FNTotal") = Val(txtNet4.Text)
            CostDr("Trims_GTotal") = Val(txtGrandtrims.Text)
            CostDr("Trims_NTotal") = Val(txtNetTrims.Text)
            CostDr("Trims_AllowPer") = Val(txtNetPerTrims.Text)
            CostDr("Process_GTotal") = Val(txtgrandProc.Text)
            CostDr("Process_NTotal") = Val(txtNetProc.Text)
            CostDr("Process_AllowPer") = Val(txtNetPerProc.Text)
            CostDr("Created_UserId") = Val(gblUserId)
            CostDr("Created_Date") = "19000101"

            ' Approving a factory costing keeps the modifier and date already stored in
            ' tblFactoryCostHdr, so the approver is not recorded as the modifier. If the query
            ' throws, or returns no row so that reading DsTmp below raises, the error goes to the
            ' outer handler, which shows the message and sends nothing.
            If Me.Tag = "FCostingApproval" Then
                Dim objHdrService As New WovenServ.WovenService
                Dim strsqlhdr As String
                Try
                    strsqlhdr = " select Modify_UserId,Modify_Date from tblFactoryCostHdr where CostNo= " & Val(txtCostNo.Tag)
                    DsTmp = ExecuateQuery(strsqlhdr)
                Catch ex As Exception
                    Throw
                End Try
                CostDr("Modify_UserId") = Val(DsTmp.Tables(0).Rows(0).Item("Modify_UserId"))
                CostDr("Modify_Date") = DtToYMD(DsTmp.Tables(0).Rows(0).Item("Modify_Date"))
            Else
                ' Outside factory approval, the current user is sent as modifier, together with
                ' the same placeholder date used for Created_Date.
                CostDr("Modify_UserId") = Val(gblUserId)
                CostDr("Modify_Date") = "19000101"
            End If
            ' Row 11 of GrdMisc holds the adjustment: the operator text in column 2 and its value
            ' in column 3.
            GrdMisc.Row = 11 : GrdMisc.Col = 2 : CostDr("AdjOper") = Trim(GrdMisc.Text)
            GrdMisc.Row = 11 : GrdMisc.Col = 3 : CostDr("AdjValue") = Val(GrdMisc.Text)
            ' A new header always goes out as not amended. Amendment history is handled by the
            ' amendment save routines and by Update_CostRate after the save.
            CostDr("Amended") = "N"
            CostDr("ImageId") = Val(pbxPhoto.Tag)
            CostDr("OpType") = OpType
            CostDr("DivId") = Val(txtDivision.Tag)
            ' Approved becomes "Y" only in factory-costing approval mode with ChckApp ticked;
            ' every other mode sends "N".
            If Me.Tag = "FCostingApproval" Then
                If ChckApp.Checked = True Then
                    CostDr("Approved") = "Y"
                Else
                    CostDr("Approved") = "N"
                End If
            ElseIf Me.Tag = "factory" Then
                CostDr("Approved") = "N"
            Else
                CostDr("Approved") = "N"
            End If
            ' AppMode is 1 for "CostingApproval" in any letter case and 0 otherwise. The factory
            ' block below then sets it to 1 for factory and factory-approval modes, so only
            ' "precost" and unknown tags end with 0.
            Select Case LCase(Me.Tag)
                Case "costingapproval" : CostDr("AppMode") = 1
                Case Else : CostDr("AppMode") = 0
            End Select
            ' Factory modes point Ref_CostNo at the reference number box, and all other modes
            ' point it at the visible cost number.
            Select Case LCase(Me.Tag)
                Case "factory", "fcostingapproval" : CostDr("Ref_CostNo") = Val(TextBoxRefNo.Text)
                Case "costingapproval" : CostDr("Ref_CostNo") = Val(txtCostNo.Text)
                Case Else : CostDr("Ref_CostNo") = Val(txtCostNo.Text)
            End Select
            ' Only factory modes carry a final factory rate; the others send 0.
            If LCase(Me.Tag) = "factory" Or LCase(Me.Tag) = "fcostingapproval" Then
                CostDr("AppMode") = 1
                CostDr("FinFactoryPrice") = Val(txtFinalFacRate.Text)
            Else
                CostDr("FinFactoryPrice") = 0
            End If
            CostDr("FactoryNameId") = Val(txtFactoryName.Tag)
            ' The three arrived prices are read from display labels, so they hold whatever the
            ' form last calculated and shown.
            CostDr("ArrivedPrice_Factory") = Val(lblFApprovedval.Text)
            CostDr("ArrivedPrice_Buyer") = Val(lblBuyAppVal.Text)
            CostDr("ArrivedPrice_PaidByTorsatra") = Val(lblPaidByTorsatraAppVal.Text)
            ' Not approved clears the approval flag and replaces today's date with the
            ' placeholder.
            If RbtnNotApp.Checked = True Then : strApp = "N" : strDt = "19000101" : End If
            ' The confirmed group is 0 when not approved, or 1 to 4 for the matching group radio
            ' button. If none of these is checked it keeps the "0" set at the start.
            If RbtnNotApp.Checked = True Then
                strTmp = "0"
            ElseIf RbtnG1.Checked = True Then
                strTmp = "1"
            ElseIf RbtnG2.Checked = True Then
                strTmp = "2"
            ElseIf RbtnG3.Checked = True Then
                strTmp = "3"
            ElseIf RbtnG4.Checked = True Then
                strTmp = "4"
            End If
            CostDr("cnfGroup") = strTmp
            ' Approval modes record the current user as approver, and precost and factory modes
            ' pass through AppUser_Id. Any other Tag leaves App_UserId as DBNull in the row.
            If LCase(Me.Tag) = "costingapproval" Or LCase(Me.Tag) = "fcostingapproval" Then
                CostDr("App_UserId") = Val(gblUserId)
            Else
                If LCase(Me.Tag) = "precost" Or LCase(Me.Tag) = "factory" Then
                    CostDr("App_UserId") = Val(AppUser_Id)
                End If
            End If
            If LCase(Me.Tag) = "factory" Then
                CostDr("AppFlag") = Trim(strApp)
            ElseIf LCase(Me.Tag) = "costingapproval" Then
                CostDr("AppFlag") = Trim(strApp)
            ElseIf LCase(Me.Tag) = "fcostingapproval" Then
                CostDr("AppFlag") = Trim(strApp)
            Else
                CostDr("AppFlag") = Trim(strApp)
            End If
            ' Holds today's date from DtToYMD unless RbtnNotApp replaced it with the placeholder.
            CostDr("AppDt") = Trim(strDt)
            CostDt.Rows.Add(CostDr)
            CostDs.Tables.Add(CostDt)

            'Data for tblPreCost_Fabric_Dtl
            CostDt = New DataTable("tblPreCostFabricDtl")
            ' The fabric detail columns; column order does not matter, because values are set by
            ' name.
            With CostDt
                .Columns.Add("CostNo", Type.GetType("System.Int32"))
                .Columns.Add("FabId", Type.GetType("System.Int32"))
                .Columns.Add("Cons", Type.GetType("System.Double"))
                .Columns.Add("Cons_UOMId", Type.GetType("System.Int32"))
                .Columns.Add("Rate", Type.GetType("System.Double"))
                .Columns.Add("Rate_UOMId", Type.GetType("System.Int32"))
                .Columns.Add("Currc", Type.GetType("System.String"))
                .Columns.Add("Cost_Dzn", Type.GetType("System.Double"))
                .Columns.Add("MainFabric", Type.GetType("System.String"))
                .Columns.Add("GroupList", Type.GetType("System.String"))
                .Columns.Add("Source", Type.GetType("System.String"))
                .Columns.Add("SupplierId", Type.GetType("System.Int32"))
                .Columns.Add("Remarks", Type.GetType("System.String"))
                .Columns.Add("FromTorsatra", Type.GetType("System.String"))
                .Columns.Add("StylishId", Type.GetType("System.Int32"))

                .Columns.Add("Slno", Type.GetType("System.Int32"))
                .Columns.Add("OpType", Type.GetType("System.String"))
            End With
            ' Only rows whose column 1 tick reads 1 are sent. Slno counts sent rows only, so
            ' ticked grid rows 2 and 5 go out as Slno 1 and 2, with no gaps for skipped rows.
            For iLoop = 1 To GrdFabric.MaxRows
                GrdFabric.Row = iLoop : GrdFabric.Col = 1
                If Val(GrdFabric.Text) = 1 Then
                    CostDr = CostDt.NewRow
                    With GrdFabric
                        RowCount_Fab = RowCount_Fab + 1
                        .Row = iLoop
                        CostDr("CostNo") = Val(txtCostNo.Tag)
                        ' Ids are read from a cell's CellTag and displayed values from its Text.
                        ' Columns 3 and 4 of the fabric grid are not sent.
                        .Col = 2 : CostDr("FabId") = Val(.CellTag)
                        .Col = 5 : CostDr("Cons") = Val(.Text)
                        .Col = 6 : CostDr("Cons_UOMId") = Val(.CellTag)
                        .Col = 7 : CostDr("Rate") = Val(.Text)
                        .Col = 8 : CostDr("Rate_UOMId") = Val(.CellTag)
                        .Col = 9 : CostDr("Currc") = Trim(.Text)
                        .Col = 10 : CostDr("Cost_Dzn") = Val(.Text)
                        ' MainFabric is "Y" only when the cell value equals 1; an unticked cell reads "".
                        .Col = 11 : CostDr("MainFabric") = IIf(Val(.Value) = 1, "Y", "N")
                        .Col = 12 : CostDr("GroupList") = Trim(.Text)
                        .Col = 13 : CostDr("Source") = Trim(.Text)
                        .Col = 14 : CostDr("SupplierId") = Val(.CellTag)
                        ' Remarks and the source-flag column are found through the column
                        ' constants, not fixed numbers, so they follow any change to those
                        ' constants.
                        .Col = COLREMARKS_FAB : CostDr("Remarks") = Trim(.Text)
                        .Col = COLFROMPADMA_FAB : CostDr("FromTorsatra") = Val(.Text)
                        .Col = 16 : CostDr("StylishId") = Val(.CellTag)
                        CostDr("Slno") = Val(RowCount_Fab)
                        CostDr("OpType") = Trim(OpType)
                        CostDt.Rows.Add(CostDr)
                    End With
                End If
            Next
            CostDs.Tables.Add(CostDt)

            'Data for tblPreCostTrimDtl
            CostDt = New DataTable("tblPreCostTrimDtl")
            With CostDt
                .Columns.Add("CostNo", Type.GetType("System.Int32"))
                .Columns.Add("TrimId", Type.GetType("System.Int32"))
                .Columns.Add("Cons", Type.GetType("System.Double"))
                .Columns.Add("Cons_UOMId", Type.GetType("System.Int32"))
                .Columns.Add("Rate", Type.GetType("System.Double"))
                .Columns.Add("Rate_UOMId", Type.GetType("System.Int32"))
                .Columns.Add("Currc", Type.GetType("System.String"))
                .Columns.Add("Cost_Dzn", Type.GetType("System.Double"))
                .Columns.Add("Source", Type.GetType("System.String"))
                .Columns.Add("SupplierId", Type.GetType("System.Int32"))
                .Columns.Add("Remarks", Type.GetType("System.String"))
                .Columns.Add("FromTorsatra", Type.GetType("System.String"))
                .Columns.Add("StylishId", Type.GetType("System.Int32"))
                .Columns.Add("Slno", Type.GetType("System.Int32"))
                .Columns.Add("OpType", Type.GetType("System.String"))
                .Columns.Add("GroupList", Type.GetType("System.String"))
            End With
            ' Trim rows use the same tick-and-renumber rule as fabric, with Slno counting only the
            ' ticked rows.
            For iLoop = 1 To GrdTrims.MaxRows
                GrdTrims.Row = iLoop : GrdTrims.Col = 1
                If Val(GrdTrims.Text) = 1 Then
                    CostDr = CostDt.NewRow
                    With GrdTrims
                        RowCount_Trim = RowCount_Trim + 1
                        .Row = iLoop
                        CostDr("CostNo") = Val(txtCostNo.Tag)
                        .Col = 2 : CostDr("TrimId") = Val(.CellTag)
                        .Col = 3 : CostDr("Cons") = Val(.Text)
                        .Col = 4 : CostDr("Cons_UOMId") = Val(.CellTag)
                        .Col = 5 : CostDr("Rate") = Val(.Text)
                        .Col = 6 : CostDr("Rate_UOMId") = Val(.CellTag)
                        .Col = 7 : CostDr("Currc") = Trim(.Text)
                        .Col = 8 : CostDr("Cost_Dzn") = Val(.Text)
                        .Col = 9 : CostDr("Source") = Trim(.Text)
                        .Col = 11 : CostDr("SupplierId") = Val(.CellTag)
                        .Col = 12 : CostDr("Remarks") = Trim(.Text)
                        ' Each read sets Col just before it, so reading column 14 before column 13
                        ' gives the same values as the reverse order.
                        .Col = 14 : CostDr("FromTorsatra") = Val(.Text)
                        .Col = 13 : CostDr("StylishId") = Val(.CellTag)
                        CostDr("Slno") = Val(RowCount_Trim)
                        CostDr("OpType") = Trim(OpType)
                        ' A blank group list in column 10 is sent as "Common", so every trim row
                        ' carries a group name.
                        .Col = 10 : If Len(.Text) > 0 Then CostDr("GroupList") = Trim(.Text) Else CostDr("GroupList") = "Common"
                        CostDt.Rows.Add(CostDr)
                    End With
                End If
            Next
            CostDs.Tables.Add(CostDt)
            'Data for tblPreCostProcessDtl
            CostDt = New DataTable("tblPreCostProcessDtl")
            With CostDt
                .Columns.Add("CostNo", Type.GetType("System.Int32"))
                .Columns.Add("Process", Type.GetType("System.String"))
                .Columns.Add("ProdProcessId", Type.GetType("System.Int32"))
                .Columns.Add("Currc", Type.GetType("System.String"))
                .Columns.Add("Cost_Dzn", Type.GetType("System.Double"))
                .Columns.Add("SupplierId", Type.GetType("System.Int32"))
                .Columns.Add("Remarks", Type.GetType("System.String"))
                .Columns.Add("FromTorsatra", Type.GetType("System.String"))
                .Columns.Add("StylishId", Type.GetType("System.Int32"))
                .Columns.Add("Slno", Type.GetType("System.Int32"))
                .Columns.Add("OpType", Type.GetType("System.String"))
                .Columns.Add("GroupList", Type.GetType("System.String"))
            End With
            ' Process rows follow the same tick-and-renumber rule.
            For iLoop = 1 To GrdProcess.MaxRows
                GrdProcess.Row = iLoop : GrdProcess.Col = 1
                If Val(GrdProcess.Text) = 1 Then
                    CostDr = CostDt.NewRow
                    With GrdProcess
                        RowCount_Process = RowCount_Process + 1
                        .Row = iLoop
                        CostDr("CostNo") = Val(txtCostNo.Tag)
                        ' Column 2 supplies both the process name from its Text and, on the next
                        ' line, its id from the CellTag of the same active cell.
                        .Col = 2 : CostDr("Process") = Trim(.Text)
                        CostDr("ProdProcessId") = Val(.CellTag)
                        .Col = 3 : CostDr("Currc") = Trim(.Text)
                        .Col = 4 : CostDr("Cost_Dzn") = Val(.Text)
                        .Col = 6 : CostDr("SupplierId") = Val(.CellTag)
                        .Col = 7 : CostDr("Remarks") = Trim(.Text)
                        .Col = 9 : CostDr("FromTorsatra") = Val(.Text)
                        .Col = 8 : CostDr("StylishId") = Val(.CellTag)
                        CostDr("Slno") = RowCount_Process
                        CostDr("OpType") = Trim(OpType)
                        ' As with trims, a blank group list in column 5 is sent as "Common".
                        .Col = 5 : If Len(.Text) > 0 Then CostDr("GroupList") = Trim(.Text) Else CostDr("GroupList") = "Common"
                        CostDt.Rows.Add(CostDr)
                    End With
                End If
            Next
            CostDs.Tables.Add(CostDt)
            'Data for tblMisc
            CostDt = New DataTable("tblPreCostBreakDownDtl")
            With CostDt
                .Columns.Add("CostNo", Type.GetType("System.Int32"))
                .Columns.Add("CostBreakDown", Type.GetType("System.String"))
                .Columns.Add("Currc", Type.GetType("System.String"))
                .Columns.Add("Group1", Type.GetType("System.Double"))
                .Columns.Add("Group2", Type.GetType("System.Double"))
                .Columns.Add("Group3", Type.GetType("System.Double"))
                .Columns.Add("Group4", Type.GetType("System.Double"))
                .Columns.Add("Cost_Break_Type", Type.GetType("System.String"))
                .Columns.Add("Slno", Type.GetType("System.Int32"))
                .Columns.Add("OpType", Type.GetType("System.String"))
            End With
            ' Unlike the other grids, every misc row is sent with no tick test, including rows 9
            ' and 11 whose cells already fed the header. Each row is marked with break type "Y".
            For iLoop = 1 To GrdMisc.MaxRows
                GrdMisc.Row = iLoop
                CostDr = CostDt.NewRow
                With GrdMisc
                    RowCount_Mis = RowCount_Mis + 1
                    .Row = iLoop
                    CostDr("CostNo") = Val(txtCostNo.Tag)
                    ' Column 2, which fed the profit percentage and adjustment operator in the
                    ' header, is not copied into the breakdown rows.
                    .Col = 1 : CostDr("CostBreakDown") = Trim(.Text)
                    .Col = 3 : CostDr("Currc") = Trim(.Text)
                    .Col = 4 : CostDr("Group1") = Val(.Text)
                    .Col = 5 : CostDr("Group2") = Val(.Text)
                    .Col = 6 : CostDr("Group3") = Val(.Text)
                    .Col = 7 : CostDr("Group4") = Val(.Text)
                    CostDr("Cost_Break_Type") = "Y"
                    CostDr("Slno") = RowCount_Mis
                    CostDr("OpType") = Trim(OpType)
                    CostDt.Rows.Add(CostDr)
                End With
            Next
            CostDs.Tables.Add(CostDt)
            'Data for tblDocAttach
            CostDt = New DataTable("tblPreCostDocAttachDtl")
            With CostDt
                .Columns.Add("CostNo", Type.GetType("System.Int32"))
                .Columns.Add("DocName", Type.GetType("System.String"))
                .Columns.Add("DocType", Type.GetType("System.String"))
                .Columns.Add("FileUploadDt", Type.GetType("System.String"))
                .Columns.Add("FileUploadby", Type.GetType("System.Int32"))
                .Columns.Add("FileModifydDt", Type.GetType("System.String"))
                .Columns.Add("FileModifyby", Type.GetType("System.Int32"))
                .Columns.Add("Slno", Type.GetType("System.Int32"))
                .Columns.Add("OpType", Type.GetType("System.String"))
            End With
            ' Attachment rows follow the tick rule. Their upload and modify dates are the
            ' placeholder, and both the uploader and the modifier are the current user.
            For iLoop = 1 To GrdAttach.MaxRows
                GrdAttach.Row = iLoop : GrdAttach.Col = 1
                If Val(GrdAttach.Text) = 1 Then
                    CostDr = CostDt.NewRow
                    With GrdAttach
                        RowCount_Attach = RowCount_Attach + 1
                        .Row = iLoop
                        CostDr("CostNo") = Val(txtCostNo.Tag)
                        .Col = 2 : CostDr("DocName") = Trim(.Text)
                        .Col = 3 : CostDr("DocType") = Trim(.Text)
                        CostDr("FileUploadDt") = "19000101"
                        CostDr("FileUploadby") = Val(gblUserId)
                        CostDr("FileModifydDt") = "19000101"
                        CostDr("FileModifyby") = Val(gblUserId)
                        CostDr("Slno") = RowCount_Attach
                        CostDr("OpType") = Trim(OpType)
                        CostDt.Rows.Add(CostDr)
                    End With
                End If
            Next
            CostDs.Tables.Add(CostDt)
            ' The loop repeats until the reason is not empty. InputBox also returns an empty
            ' string on Cancel, so cancelling only brings the prompt back, and the delete cannot
            ' be abandoned here.
            If OpType = "Delete" Then
                Do
                    OpReason = InputBox("Enter Reason", "Reason")
                    If OpReason = "" Then
                        MsgBox("Reason Should be Enter !", MsgBoxStyle.Information, Me.Text)
                    End If
                Loop Until OpReason <> ""
            End If
            Dim objService As New WovenServ.WovenService
            Try
                Dim Node As XmlDocument
                Node = New XmlDocument
                ' The XML form of the DataSet is built for every mode, but only the non-factory
                ' branch sends it; factory modes send the DataSet object itself.
                Node.LoadXml(GetXMLDoc(CostDs).OuterXml)
                If Me.Tag = "factory" Or Me.Tag = "FCostingApproval" Then
                    ' Both factory modes use the factory save with a second argument of 0.
                    Arr_Appr = objService.bFactoryPreCostingSave(CostDs, 0)
                    If Me.Tag = "FCostingApproval" Then
                        ' After an approved factory costing is saved, the final factory price is
                        ' pushed to the work order sheet and the LC request. This runs before the
                        ' reply array is checked and before any message is shown.
                        If ChckApp.Checked = True Then
                            UpdateWorkOrderSheetFactoryPrice()
                            UpdateLCRequestFactoryPrice()
                        End If
                    End If
                Else
                    Arr_Appr = objService.bPreCostingSave(Node, IIf(LCase(Trim(Me.Tag)) = "factory", True, False))
                End If

            Catch ex As Exception
                Me.Cursor = Cursors.Default
                objService.Dispose()
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text) : Exit Function
            End Try
            Me.Cursor = Cursors.Default
            ' An empty reply skips all messages and the reset. A non-zero first element means
            ' success, and a zero first element shows the reply's elements joined by spaces as the
            ' error.
            If Arr_Appr.Length <> 0 Then
                If Val(Arr_Appr(0)) <> 0 Then
                    Me.Cursor = Cursors.Default
                    ' New and Delete first take element 1 into the cost number box. Delete then
                    ' replaces it with element 0 before HistorySave records the reason, and New
                    ' replaces it with element 0 below.
                    If OpType <> "Edit" Then txtCostNo.Text = Val(Arr_Appr(1))
                    If OpType = "Delete" Then
                        txtCostNo.Text = Val(Arr_Appr(0))
                        HistorySave(OpReason)
                    End If
                    ' Runs after any successful save with the amendment box ticked, whatever the
                    ' operation.
                    If ChkAmendment.Checked = True Then
                        Update_CostRate()
                    End If
                    Select Case OpType
                        ' Printing and mailing use element 1 as the costing number. The approval
                        ' mail is offered only in precost and factory modes. Init then clears the
                        ' form, so anything read from the form must happen before it.
                        Case "New"
                            txtCostNo.Text = Val(Arr_Appr(0))
                            MsgBox("Record Added", MsgBoxStyle.Information, Me.Text)
                            If MsgBox("Do U Want Continue To Print? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                                PreCostingPrint(Val(Arr_Appr(1)))
                            End If
                            If Me.Tag = "factory" Or Me.Tag = "precost" Then
                                If MsgBox("Sent For Approval? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                                    SendMailPrecosting(Val(Arr_Appr(1)))
                                End If
                            End If
                            Init()
                        ' Edit leaves the visible number alone and stores element 1 in the Tag.
                        Case "Edit"
                            txtCostNo.Tag = Val(Arr_Appr(1))
                            MsgBox("Record Updated", MsgBoxStyle.Information, Me.Text)
                            If MsgBox("Do U Want Continue To Print? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                                PreCostingPrint(Val(Arr_Appr(1)))
                            End If
                            ' In factory mode, an amended costing goes out through SendMail and
                            ' any other costing through SendMailFactorycosting; other modes offer
                            ' no mail on edit.
                            If Me.Tag = "factory" Then
                                If ChkAmendment.Checked = True Then
                                    If MsgBox("Sent For Approval? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                                        Me.SendMail()
                                    End If
                                Else
                                    If MsgBox("Sent For Approval? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                                        SendMailFactorycosting(Val(Arr_Appr(1)))
                                    End If
                                End If
                            End If
                            Init()
                            ' The plain costing approval window closes itself after an update,
                            ' because its work is done.
                            If LCase(Me.Tag) = "costingapproval" Then Me.Close()
                        Case "Delete"
                            MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                            Init()
                    End Select
                Else
                    ' Failure path: the service is disposed here because Exit Function skips the
                    ' Dispose call after this block.
                    objService.Dispose()
                    MsgBox(Join(Arr_Appr, " "), MsgBoxStyle.Critical, Me.Text) : Exit Function
                End If
            End If
            ' Reached on success and on an empty reply.
            objService.Dispose()
        Catch ex As Exception
            ' Catches anything thrown before or outside the service call, such as validation, the
            ' amendment save, table building or the factory header lookup. It shows the message,
            ' and nothing is sent.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Function

End Class
