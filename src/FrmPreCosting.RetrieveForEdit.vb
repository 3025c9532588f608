' Loads a saved pre-costing record into this form for editing or approval and then refreshes the
' computed totals. EditRetrive gets a DataSet from the WovenService proxy and pairs each data
' table with the name held in the table that follows it, collecting the results in CostDs. It
' fills the header controls from tblPreCostHdr and passes CostDs to LoadDetails, which fills the
' fabric, trim, process and attachment grids. The calculation routines run only after those grids
' are filled. LoadFabricFromBeforeRow copies one fabric grid row into the first free row, adding a
' row when none is free.
Option Explicit On 
Imports System.Xml
Imports System.Web.UI.Page
Imports Target.WovenServ
Partial Public Class FrmPreCosting
    Inherits System.Windows.Forms.Form

#Region "Edit"
    ''' <summary>
    ''' The function sets no return value, so callers get Nothing; its work is done on the form's
    ''' controls and on the shared CostDs field.
    ''' </summary>
    Public Function EditRetrive(ByVal intCostNo As Int32)
        Dim WovenProxy As New WovenService
        Dim xmlDoc As New XmlDocument
        Dim ds As New DataSet
        Try
            ' CostDs is replaced on every call, so tables from an earlier record never mix with
            ' this one.
            CostDs = New DataSet
            Dim Cond As Boolean = False
            ' The Tag is trimmed and lowercased here, so " Factory " counts as "factory"; the flag
            ' is passed unchanged to PreCostingRet.
            If LCase(Trim(Me.Tag)) = "factory" Or LCase(Trim(Me.Tag)) = "fcostingapproval" Then
                Cond = True
            End If
            ds = WovenProxy.PreCostingRet(intCostNo, Cond)
            ' An empty first table ends the call with CostDs still empty and no controls changed.
            If ds.Tables(0).Rows.Count = 0 Then Exit Function
            Try
                ' Tables arrive in pairs: the data table at an even index and, right after it, a
                ' table whose first cell holds its name. With 4 tables, table 0 takes the name
                ' from table 1 and table 2 from table 3. A trailing unpaired table fails the Count
                ' >= intI + 2 test, and empty data tables are skipped, so every table in CostDs
                ' has at least one row.
                For intI As Integer = 0 To ds.Tables.Count - 1 Step 2
                    If ds.Tables(intI).Rows.Count > 0 Then
                        If (ds.Tables.Count >= intI + 2) Then
                            ds.Tables(intI).TableName = Trim(ds.Tables(intI + 1).Rows(0)(0))
                            CostDs.Tables.Add(ds.Tables(intI).Copy)
                        End If
                    End If
                Next
            Catch ex As Exception
                ' A failure while pairing tables is only reported; the code goes on to check
                ' whether the header table arrived.
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
            If Not CostDs.Tables.Contains("tblPreCostHdr") Then Exit Function
            ' Rows(0) is safe here because the pairing loop adds only tables that have rows.
            With CostDs.Tables("tblPreCostHdr").Rows(0)

                If LCase(Trim(Me.Tag)) = "factory" Or LCase(Trim(Me.Tag)) = "fcostingapproval" Then TextBoxRefNo.Text = Trim(.Item("Ref_CostNo"))
                ' Each lookup field keeps its display text in Text and its numeric id in Tag; Val
                ' turns a non-numeric id into 0.
                txtBuyer.Text = Trim(.Item("Buyer"))
                txtBuyer.Tag = Val(.Item("BuyerId"))
                txtCostNo.Text = Val(.Item("CostSno"))
                txtCostNo.Tag = Val(.Item("CostNo"))
                ' The stored date is kept only when OpType is not exactly "New"; in that case the
                ' picker keeps its current value.
                If Not OpType = "New" Then DtpCostDate.Value = CDate(Trim(.Item("CostDt")))
                txtStyle.Text = Trim(.Item("Style"))
                txtCostSize.Text = Trim(.Item("CostSize"))
                txtQty.Text = Val(.Item("Qty"))
                txtUOM.Text = Trim(.Item("UOMDesc"))
                txtUOM.Tag = Val(.Item("Qty_UOMId"))
                txtMerch.Text = Trim(.Item("Merch"))
                txtMerch.Tag = Val(.Item("Merch_UserId"))

                ' Approver name and date are shown only when AppFlag is "Y"; otherwise the labels
                ' keep their old text.
                If Trim(.Item("AppFlag")) = "Y" Then
                    lblApprovedby.Text = Trim(.Item("AppBy"))
                    lblApprovedDate.Text = Trim(.Item("AppDt"))
                End If

                If LCase(Trim(.Item("OrderType"))) = "s" Then
                    RbtnSample.Checked = True
                Else
                    RbtnBulk.Checked = False
                End If
                txtCurrency.Text = Trim(.Item("Curr"))
                txtDivision.Tag = Val(.Item("DivId"))
                txtDivision.Text = Trim(.Item("Division"))
                txtSeason.Text = Trim(.Item("Season"))
                txtSeason.Tag = Val(.Item("SeasonID"))
                txtGarment.Tag = Val(.Item("GarmentId"))
                txtGarment.Text = Trim(.Item("Garment"))
                txtFabric.Text = Trim(.Item("Fabric"))
                txtPacking.Text = Trim(.Item("Orderno"))
                txtFactoryName.Tag = Val(.Item("FactoryNameId"))
                txtFactoryName.Text = Trim(.Item("FactoryName"))
                If LCase(Trim(Me.Tag)) = "fcostingapproval" Or LCase(Trim(Me.Tag)) = "factory" Then
                    If Trim(.Item("Approved")) = "Y" Then
                        ChckApp.Checked = True
                    Else
                        ChckApp.Checked = False
                    End If
                End If
                txtNetPer.Text = Val(.Item("Fabric_AllowPer"))
                ' Totals show three decimals, for example 12.5 shows as "12.500" and an empty
                ' value as "0.000".
                txtGroup1.Text = Format(Val(.Item("Group1_FGTotal")), "#0.000")
                txtGroup2.Text = Format(Val(.Item("Group2_FGTotal")), "#0.000")
                txtGroup3.Text = Format(Val(.Item("Group3_FGTotal")), "#0.000")
                txtGroup4.Text = Format(Val(.Item("Group4_FGTotal")), "#0.000")

                txtNet1.Text = Format(Val(.Item("Group1_FNTotal")), "#0.000")
                txtNet2.Text = Format(Val(.Item("Group2_FNTotal")), "#0.000")
                txtNet3.Text = Format(Val(.Item("Group3_FNTotal")), "#0.000")
                txtNet4.Text = Format(Val(.Item("Group4_FNTotal")), "#0.000")

                txtNetPerTrims.Text = Val(.Item("Trims_AllowPer"))
                txtGrandtrims.Text = Format(Val(.Item("Trims_GTotal")), "#0.000")
                txtNetTrims.Text = Format(Val(.Item("Trims_NTotal")), "#0.000")

                txtNetPerProc.Text = Val(.Item("Process_AllowPer"))
                txtgrandProc.Text = Format(Val(.Item("Process_GTotal")), "#0.000")
                txtNetProc.Text = Format(Val(.Item("Process_NTotal")), "#0.000")


                ' Exactly one of Sample or Bulk is set here, Sample when OrderType is "s" in any
                ' case.
                If LCase(Trim(.Item("OrderType"))) = "s" Then
                    RbtnSample.Checked = True
                Else
                    RbtnBulk.Checked = True
                End If

                If LCase(Trim(.Item("WithGSP"))) = "y" Then
                    ChkGSP.Checked = True
                Else
                    ChkGSP.Checked = False
                End If

                txttargetPrcice1.Text = Val(.Item("TargetPrice_Factory"))
                txtTargetPrice2.Text = Val(.Item("TargetPrice_Buyer"))
                

                ' Status P, Y or N selects pipeline, confirmed or cancelled; any other value
                ' leaves those buttons as they were.
                If Trim(.Item("Status")) = "P" Then
                    RptPipeline.Checked = True
                ElseIf Trim(.Item("Status")) = "Y" Then
                    RbtnConfirm.Checked = True
                ElseIf Trim(.Item("Status")) = "N" Then
                    RptnCancelled.Checked = True
                End If
                ' CnfGroup 0 to 4 selects a group button only when not in new mode, compared
                ' without regard to case; other values select nothing.
                If Not LCase(OpType) = "new" Then
                    If Trim(.Item("CnfGroup")) = "0" Then
                        RbtnNotApp.Checked = True
                    ElseIf Trim(.Item("CnfGroup")) = "1" Then
                        RbtnG1.Checked = True
                    ElseIf Trim(.Item("CnfGroup")) = "2" Then
                        RbtnG2.Checked = True
                    ElseIf Trim(.Item("CnfGroup")) = "3" Then
                        RbtnG3.Checked = True
                    ElseIf Trim(.Item("CnfGroup")) = "4" Then
                        RbtnG4.Checked = True
                    End If
                End If

                ' The grid is addressed like a cursor: setting Row and Col picks the cell that
                ' Text then writes. Row 11 holds the adjustment operator in column 2 and its value
                ' in column 3, and row 9 column 2 holds the profit percent. They are filled before
                ' MISCalculations runs.
                GrdMisc.Row = 11
                GrdMisc.Col = 3
                GrdMisc.Text = Val(.Item("AdjValue"))

                GrdMisc.Row = 11
                GrdMisc.Col = 2
                GrdMisc.Text = Trim(.Item("AdjOper"))

                GrdMisc.Row = 9
                GrdMisc.Col = 2
                GrdMisc.Text = Trim(.Item("ProfitPer"))


                lblAppUser.Text = Trim(.Item("Appby"))
                lblAppUser.Tag = Val(.Item("App_UserId"))
                ' When AppDt equals the placeholder date compared here, the label is cleared
                ' instead.
                If Not Trim(.Item("AppDt")) = "01/01/1900" Then
                    lblAppDt.Text = Trim(.Item("AppDt"))
                Else
                    lblAppDt.Text = ""
                End If
                ' The image is fetched only for a positive ImageId.
                If Val(.Item("ImageId")) > 0 Then
                    RetriveImageFromCostHdr(Val(.Item("ImageId")))
                End If
                ' The cost approval mode makes the form read-only through EnaDis(False) and hides
                ' ToolBarButton3.
                If LCase(Trim(Me.Tag)) = "costingapproval" Then
                    ToolbarWhenEditOrDelete(tbrGeneral)
                    ToolBarButton3.Visible = False
                    EnaDis(False)
                End If

                If LCase(Trim(Me.Tag)) = "fcostingapproval" Then
                    ToolbarWhenEditOrDelete(tbrGeneral)
                    ToolBarButton3.Visible = False
                    EnaDis(False)
                    ' This comes after EnaDis(False), so in factory approval mode the approve
                    ' checkbox stays usable while the rest is locked.
                    ChckApp.Enabled = True
                End If

            End With
            ' The grids must be filled before the calculations below, because those run on what
            ' was just loaded.
            LoadDetails(CostDs)

            FabricCalculation()

            ' These comparisons are case-sensitive, unlike the lowercased Tag checks above.
            If Me.Tag = "FCostingApproval" Or Me.Tag = "factory" Then
                GetApprovalFinalFactoryPrice()
                TrimsCalculationsFactory()
            Else
            End If

            If Me.Tag = "FCostingApproval" Or Me.Tag = "factory" Then
                ProcCalculationsFactory()
            Else
                ProcCalculations()
            End If


            MISCalculations()
            GetApprovalFinalFactoryPrice()

            GetOtherCharges()

            DisplayGroupName()


        Catch ex As Exception
            ' Any error stops the remaining steps, so the totals below may stay stale.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
        Exit Function
    End Function
    ''' <summary>
    ''' Each detail loader runs only when its named table is present and has rows.
    ''' </summary>
    Private Sub LoadDetails(ByVal Ds As DataSet)
        Try
            Dim blnExist As Boolean
            If Ds.Tables.Contains("tblPreCostFabricDtl") Then
                If Ds.Tables("tblPreCostFabricDtl").Rows.Count > 0 Then LoadFabric(Ds.Tables("tblPreCostFabricDtl"))
            End If
            If Ds.Tables.Contains("tblPreCostTrimDtl") Then
                If Ds.Tables("tblPreCostTrimDtl").Rows.Count > 0 Then LoadTrims(Ds.Tables("tblPreCostTrimDtl"))
            End If
            If Ds.Tables.Contains("tblPreCostProcessDtl") Then
                If Ds.Tables("tblPreCostProcessDtl").Rows.Count > 0 Then LoadProcess(Ds.Tables("tblPreCostProcessDtl"))
            End If
            If Ds.Tables.Contains("tblPreCostDocAttachDtl") Then
                If Ds.Tables("tblPreCostDocAttachDtl").Rows.Count > 0 Then LoadAttach(Ds.Tables("tblPreCostDocAttachDtl"))
            End If

            ' The first cell of BuyerExist is converted to Boolean; True disables pnlApproval, and
            ' False leaves the panel as it was rather than enabling it.
            If Ds.Tables.Contains("BuyerExist") Then
                If Ds.Tables("BuyerExist").Rows.Count > 0 Then
                    blnExist = False
                    If Ds.Tables("BuyerExist").Rows.Count > 0 Then
                        blnExist = Convert.ToBoolean(Ds.Tables("BuyerExist").Rows(0).Item(0))
                        If blnExist = True Then
                            pnlApproval.Enabled = False
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
#End Region

#Region "Load Details In Edit/Copy"
    ''' <summary>
    ''' The target is the first row whose column 2 CellTag reads as 0 under Val, which includes an
    ''' empty tag. With MaxRows 5 and rows 1 to 3 tagged, row 4 is used; if all 5 are tagged,
    ''' MaxRows grows to 6 and row 6 is used.
    ''' </summary>
    Private Sub LoadFabricFromBeforeRow(ByVal CurrRow As Integer)
        Dim intRow As Integer, TempStr As String
        Dim CurrentInsertedRow As Integer
        For intRow = 1 To GrdFabric.MaxRows
            GrdFabric.Row = intRow : GrdFabric.Col = 2
            If Val(GrdFabric.CellTag) = 0 Then
                CurrentInsertedRow = intRow : Exit For
            End If
        Next
        ' In this single-line If, both statements after Then run only when no free row was found.
        If CurrentInsertedRow = 0 Then GrdFabric.MaxRows += 1 : CurrentInsertedRow = GrdFabric.MaxRows
        Try          

            With GrdFabric
                .Row = CurrRow 
                ' Column 1 of the new row is set to 1 instead of being copied.
                .Row = CurrentInsertedRow : .Col = 1 : .Text = 1
                .Col = 2 : .Row = CurrRow : TempStr = Trim(.Text) : .SetText(2, CurrentInsertedRow, TempStr)
                ' Columns 2, 6, 8, 14 and 16 copy both text and CellTag, with the tag stored as a
                ' number through Val.
                .Row = CurrRow : TempStr = Trim(.CellTag) : .Row = CurrentInsertedRow : .CellTag = Val(TempStr)

                .Col = 3 : .Row = CurrRow : TempStr = Trim(.Text) : .Row = CurrentInsertedRow : .Text = TempStr
                .Col = 4 : .Row = CurrRow : TempStr = Trim(.Text) : .Row = CurrentInsertedRow : .Text = TempStr
                .Col = 5 : .Row = CurrRow : TempStr = Trim(.Text) : .Row = CurrentInsertedRow : .Text = TempStr
                .Col = 6 : .Row = CurrRow : TempStr = Trim(.Text) : .SetText(6, CurrentInsertedRow, TempStr)
                .Row = CurrRow : TempStr = Trim(.CellTag) : .Row = CurrentInsertedRow : .CellTag = Val(TempStr)

                .Col = 7 : .Row = CurrRow : TempStr = Trim(.Text) : .Row = CurrentInsertedRow : .Text = Val(TempStr)
                .Col = 8 : .Row = CurrRow : TempStr = Trim(.Text) : .SetText(8, CurrentInsertedRow, TempStr)
                .Row = CurrRow : TempStr = Trim(.CellTag) : .Row = CurrentInsertedRow : .CellTag = Val(TempStr)

                .Col = 9 : .Row = CurrRow : TempStr = Trim(.Text) : .Row = CurrentInsertedRow : .Text = Trim(TempStr)
                .Col = 10 : .Row = CurrRow : TempStr = Trim(.Text) : .Row = CurrentInsertedRow : .Text = Val(TempStr)
                ' Row is still the new row here, so column 11 is reset to 0 rather than copied.
                .Col = 11 : .Text = 0

                .Col = 12 : .Row = CurrRow : TempStr = Trim(.Text) : .Row = CurrentInsertedRow : .Text = Trim(TempStr)
                .Col = 13 : .Row = CurrRow : TempStr = Trim(.Text) : .Row = CurrentInsertedRow : .Text = Trim(TempStr)

                .Col = 14 : .Row = CurrRow : TempStr = Trim(.Text) : .SetText(14, CurrentInsertedRow, TempStr)
                .Row = CurrRow : TempStr = Trim(.CellTag) : .Row = CurrentInsertedRow : .CellTag = Val(TempStr)

                .Col = COLREMARKS_FAB : .Row = CurrRow : TempStr = Trim(.Text) : .Row = CurrentInsertedRow : .Text = Trim(TempStr)
                .Col = 16 : .Row = CurrRow : TempStr = Trim(.Text) : .SetText(16, CurrentInsertedRow, TempStr)
                .Row = CurrRow : TempStr = Trim(.CellTag) : .Row = CurrentInsertedRow : .CellTag = Val(TempStr)

                ' This column is normalised: only the text "1" copies as 1, and anything else
                ' becomes 0.
                .Col = COLFROMPADMA_FAB : .Row = CurrRow : TempStr = Trim(.Text) : .Row = CurrentInsertedRow : If TempStr = "1" Then .Text = 1 Else .Text = 0


            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
#End Region

End Class
