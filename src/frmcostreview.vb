' Lets the user pick a company, buyer and approved pre-costing through lookup dialogs, then
' fetches that costing from the WovenService web service and shows it in four spread grids. The
' cost summary grid has a block of four group columns for each amendment, and the fabric, trims
' and process grids have one column per amendment. Picked ids are kept in the Tag of each text
' box. cmdExecute_Click reads the costing number from txtcostNo.Tag, clears the grids but keeps
' the header fields, calls Retrive and then writes a history entry. Retrive names the returned
' tables and runs each Design routine before its Load routine: the Design step writes labels and
' headers (and sizes the trims and process grids), and the Load step fills values beside them, all
' laid out from the amendment count in tblNoofAmends.
Imports Target.WovenServ

Imports System.Xml
Imports Target.Woven.clsDBLOB


''' <summary>
''' Each header text box shows a name in Text and keeps the picked numeric id in Tag. Val of a blank
''' Tag is 0, and the code treats 0 as nothing chosen.
''' </summary>
Public Class frmcostreview

   ''<summary>
   ''This from is used to Display Thte Costing Information
   ''</summary>
   ''<remarks>
   ''It is also called from programe In other Different forms
   ''</remarks>
   'Declarations Section of The Form.

   Private Const ROW_MAINGROUP1 = 1
   ''' <summary>
   ''' ROW_MAINGROUP1 to 4 are the fabric grid rows that hold the four group names and their values,
   ''' directly under header row 0.
   ''' </summary>
   Private Const ROW_MAINGROUP2 = 2
   Private Const ROW_MAINGROUP3 = 3
   Private Const ROW_MAINGROUP4 = 4
   
   Private Const COL_DESC_FAB = 1          'Fabric Costing First Column
   Private Const COL_FACTGROUP = 2         'Factory Group Column From Fabric Costing From 2nd Column
   Private Const COL_DESC_TRIMS = 1
   Private Const COL_ACTCOST_TRIMS = 2
   ''' <summary>
   ''' Summary grid layout: rows 0 and 1 are headers, and rows 2 to 11 each hold one cost line.
   ''' LoadCostingSummaryGrid also reaches rows 5 to 9 by literal numbers, and row 5 gets no values.
   ''' </summary>
   Private Const ROW_HEADER_1 = 0
   Private Const ROW_HEADER_2 = 1
   Private Const ROW_FABCOST = 2
   Private Const ROW_TRIMCOST = 3
   Private Const ROW_PROCCOST = 4
   Private Const ROW_MISCCOST = 5
   Private Const ROW_TOTALCOST = 6
   Private Const ROW_FACTCOST_DZN = 7
   Private Const ROW_FACTCOST_PCS = 8
   Private Const ROW_MARKUP = 9
   Private Const ROW_BUYERCOST_DZN = 10
   Private Const ROW_BUYERCOST_PCS = 11
   ''' <summary>
   ''' COL_GROUP1 to 4 are columns 2 to 5, the first block of the summary grid; each later block
   ''' repeats four columns further right.
   ''' </summary>
   Private Const COL_DESC = 1
   Private Const COL_GROUP1 = 2
   Private Const COL_GROUP2 = 3
   Private Const COL_GROUP3 = 4
   Private Const COL_GROUP4 = 5
   Private Const COL_TOTAL_GROUP = 4       'Total Cost Column


#Region " Help Portion "
   ''' <summary>
   ''' Opens the company lookup seeded with the typed text. Only a confirmed pick (Ret True)
   ''' replaces the text and stores the id in Tag, so a cancelled lookup keeps the previous choice.
   ''' </summary>
   Private Sub CompanyHelp()
       Dim objGblSearch As New clsGblSearch
       Dim objCompanyType As clsGblSearch.CompanyType
       objCompanyType = New clsGblSearch.CompanyType()
       objCompanyType = objGblSearch.CompanyHelp(Trim(txtCompany.Text))
       If objCompanyType.Ret = True Then
           txtCompany.Text = Trim(objCompanyType.Company)
           txtCompany.Tag = Val(objCompanyType.CompanyId)
       End If
   End Sub

   ''' <summary>
   ''' On a confirmed pick, focus moves to the costing box when it is enabled, so Enter carries the
   ''' user from buyer to costing.
   ''' </summary>
   Private Sub BuyerHelp()
       Dim objGblSearch As New clsGblSearch
       Dim objBuyerType As clsGblSearch.BuyerType
       objBuyerType = New clsGblSearch.BuyerType()
       objBuyerType = objGblSearch.BuyerHelp(Trim(txtBuyer.Text), False, 0)
       If objBuyerType.Ret = True Then
           txtBuyer.Text = Trim(objBuyerType.Buyer)
           txtBuyer.Tag = Val(objBuyerType.BuyerId)
           If txtcostNo.Enabled = True Then
               txtcostNo.Focus()
           End If
       End If
   End Sub

   ''' <summary>
   ''' Opens the pre-costing lookup, filtered by the chosen company and buyer ids and by approval. A
   ''' pick fills every header field.
   ''' </summary>
   Private Sub costhelp()
       Dim objGblSearch As New clsGblSearch
       Dim objCostType As clsGblSearch.Costtype
       objCostType = New clsGblSearch.Costtype
       Dim strSql As String
       ' strSql starts as Nothing, which VB concatenation treats as empty, so the filter becomes a
       ' chain of " and ..." clauses. A Tag of 0 or blank adds no clause. For example, company 5
       ' with no buyer gives " and CompanyId=5 And AppFlag ='Y' ".
       If Val(txtCompany.Tag) > 0 Then
           strSql = strSql + " and CompanyId=" + CStr(Val(Me.txtCompany.Tag))
       End If
       If Val(txtBuyer.Tag) > 0 Then
           strSql = strSql + " And Buyerid =" + CStr(Val(Me.txtBuyer.Tag))
       End If
       ' Only costings flagged as approved are offered, whatever else is chosen.
       strSql = strSql + " And AppFlag ='Y' "
       objCostType = objGblSearch.preCostingHelp(Trim(txtcostNo.Text), strSql, True)

       ' The Tag gets the CostNo field, which cmdExecute_Click later passes to Retrive, while the
       ' visible text comes from the CostsNo field.
       If objCostType.Ret = True Then
           Me.txtBuyer.Text = Trim(objCostType.Buyer)
           Me.txtBuyer.Tag = Val(objCostType.BuyerId)
           Me.txtcostNo.Text = CStr(Val(objCostType.CostsNo))
           Me.txtcostNo.Tag = Val(objCostType.CostNo)
           ' The company fields are reset to the global company details rather than taken from the
           ' lookup result.
           Me.txtCompany.Text = gblCompDet.Company
           Me.txtCompany.Tag = gblCompDet.CompanyId
           Me.txtCostDt.Text = Trim(objCostType.CostDt)
           Me.txtGarment.Text = Trim(objCostType.Garment)
           Me.txtStyle.Text = Trim(objCostType.Style)
       End If

   End Sub

#End Region
#Region "Help Key Enter Portion"
   ''' <summary>
   ''' Enter or F2 in any of the three header boxes opens its lookup; clicking Label2, Label1 or
   ''' Label7 opens the same lookups.
   ''' </summary>
   Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
       If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
           CompanyHelp()
       End If
   End Sub
   Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
       If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
           BuyerHelp()
       End If
   End Sub

   Private Sub txtcostNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcostNo.KeyDown
       If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
           costhelp()
       End If
   End Sub

   Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
       CompanyHelp()
   End Sub

   Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
       BuyerHelp()
   End Sub

   Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click
       costhelp()
   End Sub

#End Region

   ''' <summary>
   ''' A costing Tag that Val turns into 0 means nothing was picked, so the user is prompted instead
   ''' of loading.
   ''' </summary>
   Private Sub cmdExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExecute.Click
       'This Function is used To retrive Information from Server objects.
       If Val(Me.txtcostNo.Tag) <> 0 Then
           ' Passing False keeps the header boxes and their Tags, so the next line still reads the
           ' picked costing number; with the default True the Tag would be blanked and Val would
           ' give 0. This call also shrinks the summary grid back to five columns before Retrive
           ' widens it.
           ClearText(False)
           Retrive(Val(Me.txtcostNo.Tag))
           ' Retrive catches its own exceptions, so a history entry is written for every request
           ' with a nonzero costing, even when nothing was loaded.
           HistorySave()
       Else
           MsgBox("Select CostNo", MsgBoxStyle.Information, Me.Text)
           txtcostNo.Focus()
       End If
   End Sub

   ''' <summary>
   ''' Fetches every table for one costing, copies them into AmendDS under their names, and runs the
   ''' Design/Load pair for each grid whose table has rows. An error in any loader is shown in a
   ''' message box, and the grids keep whatever was written up to that point.
   ''' </summary>
   Private Sub Retrive(ByVal intCostNo As Integer)
       Dim WovenService As WovenServ.WovenService = New WovenService()

       Dim xdocDoc As XmlDocument = New XmlDocument()

       Dim ds As DataSet = New DataSet()
       Dim AmendDS As DataSet = New DataSet

       Try
           ' The service returns tables in pairs: a data table followed by a one-cell table that
           ' holds that data table's name.
           ds = WovenService.PreCostingSummaryRet(intCostNo)

           ' An empty first table ends the load, leaving the grids as ClearText reset them.
           If ds.Tables(0).Rows.Count = 0 Then Exit Sub

           ' i steps over the name tables. With tables 0 to 5, data tables 0, 2 and 4 are named
           ' from the first cell of tables 1, 3 and 5. Each is copied because a DataTable can
           ' belong to only one DataSet.
           For i As Integer = 0 To ds.Tables.Count - 1 Step 2                                      'It Splits Two Tables From The DataSet.
               ds.Tables(i).TableName = Trim(CStr(ds.Tables(i + 1).Rows(0)(0)))
               AmendDS.Tables.Add(ds.Tables(i).Copy())
           Next


           ' Nothing is drawn without an amendment-count table, and an empty one also exits just
           ' below.
           If AmendDS.Tables.Contains("tblNoofAmends") = False Then Exit Sub
           If AmendDS.Tables("tblNoofAmends").Rows.Count <> 0 Then
               ' The first cell of the first returned table is taken as the amendment count N. The
               ' grid gets one description column plus a four-column block per amendment, so N = 3
               ' gives 5 + 4 * 2 = 13 columns. DesignCostSummary lays out its blocks from MaxCols,
               ' so this width must be set first.
               grdCostSummary.MaxCols = 5 + (4 * (ds.Tables(0).Rows(0)(0) - 1))
           Else
               Exit Sub
           End If

           ' Each grid is designed and loaded only when its table exists and has rows; otherwise
           ' that grid stays as ClearText left it.
           If AmendDS.Tables.Contains("tblCostingSummary") = True Then
               If AmendDS.Tables("tblCostingSummary").Rows.Count > 0 Then
                   DesignCostSummary()
                   LoadCostingSummaryGrid(AmendDS)
               End If
           End If

           Me.Refresh()

           If AmendDS.Tables.Contains("tblFabricDetails") = True Then
               If AmendDS.Tables("tblFabricDetails").Rows.Count > 0 Then
                   DesignFabricGrid(AmendDS)                                    'Design Fabric Tab
                   LaodFabDetails(AmendDS)                             'Loading The Fabric Costing Values.
               End If
           End If


           If AmendDS.Tables.Contains("tblTrimsDetailsvalues") = True Then
               If AmendDS.Tables("tblTrimsDetailsvalues").Rows.Count > 0 Then
                   DesignTrimsDtlGrid(AmendDS)
                   LoadTrimsDetails(AmendDS)
               End If
           End If

           If AmendDS.Tables.Contains("tblPreCostProcessDtl") = True Then
               If AmendDS.Tables("tblPreCostProcessDtl").Rows.Count > 0 Then
                   DesignProcessDtlGrid(AmendDS)
                   LoadProcessDetails(AmendDS)
               End If
           End If
           tabcontrol1.SelectedIndex = 0     'This statement Displays the Cost Summary Tab Page as Front Page.
           Me.Refresh()
       Catch ex As Exception
           MsgBox(ex.ToString, MsgBoxStyle.Critical, Me.Text)
       End Try
   End Sub
   ''' <summary>
   ''' Writes the two header rows of the summary grid: a merged button cell over each four-column
   ''' block, and Group1 to Group4 labels beneath it.
   ''' </summary>
   Private Sub DesignCostSummary()
       With grdCostSummary
           Dim i As Integer = 0
           Dim j As Integer
           ' COL_TOTAL_GROUP (4) serves as the block width, so j visits the first column of each
           ' block; with 13 columns j is 2, 6 and 10.
           For j = 2 To .MaxCols - 1 Step COL_TOTAL_GROUP
               ' Merges four columns by one row, starting at column j in header row 0.
               .AddCellSpan(j, 0, 4, 1)            'Merge Cells in into One cell.
               .Row = ROW_HEADER_1
               .Col = j 'First Group
               .CellType = FPSpread.CellTypeConstants.CellTypeButton
               ' Only the last block reaches past MaxCols, so it is labelled Current Cost and the
               ' earlier blocks are numbered from 1. With 13 columns, j = 2 and 6 give Amendment1
               ' and Amendment2, and j = 10 gives Current Cost (10 + 4 > 13). With 5 columns, the
               ' single block is Current Cost.
               If j + 4 > .MaxCols Then
                   .TypeButtonText = "Current Cost"
               Else
                   .TypeButtonText = "Amendment" & CStr(i + 1)
               End If
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
               .FontBold = True
               i = i + 1

               .Row = ROW_HEADER_2
               .Col = j
               .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
               .Text = "Group1"
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
               .FontBold = True

               .Col = j + 1 'Second Group
               .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
               .Text = "Group2"
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
               .FontBold = True

               .Col = j + 2  'Third Group
               .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
               .Text = "Group3"
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
               .FontBold = True

               .Col = j + 3 'Fourth Group
               .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
               .Text = "Group4"
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
               .FontBold = True

           Next
       End With
   End Sub
   ''' <summary>
   ''' Fills rows 2 to 11 of the summary grid from tblCostingSummary. That table is read as
   ''' consecutive runs of N rows, one run per cost line, and row k of each run belongs to the k-th
   ''' column block.
   ''' </summary>
   Private Sub LoadCostingSummaryGrid(ByVal AmendDS As DataSet)
       Dim i, Count As Integer
       Count = 0
       i = 0
       Dim x As Integer
       x = Val(AmendDS.Tables("tblNoofAmends").Rows(0)(0))
       With grdCostSummary
           ' For block k, i = 4k and the columns are 2 + i to 5 + i, matching the blocks
           ' DesignCostSummary labelled. Each cost line reads Group1 to Group4 from row (run * N)
           ' + k.
           For k As Integer = 0 To AmendDS.Tables("tblNoofAmends").Rows(0)(0) - 1

               .Row = ROW_FABCOST
               .Col = COL_DESC
               .ForeColor = System.Drawing.Color.Black
               .FontBold = True

               ' Fabric comes from the first run, rows 0 to N - 1. For example, with N = 3 and k =
               ' 1 it reads row 1 into columns 6 to 9.
               .Col = 2 + i
               Count = k
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group1")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 3 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group2")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 4 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group3")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 5 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group4")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               'Second Group Values Loading
               .Row = ROW_TRIMCOST
               .Col = COL_DESC
               .ForeColor = System.Drawing.Color.Black
               .FontBold = True

               .Col = 2 + i
               ' Trims come from the second run, row N + k.
               Count = x + k
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group1")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 3 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group2")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 4 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group3")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 5 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group4")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True
               '-------------------------------------------------------
               .Row = ROW_PROCCOST
               .Col = COL_DESC
               .ForeColor = System.Drawing.Color.Black
               .FontBold = True

               .Col = 2 + i
               ' Process comes from the third run, row 2N + k. The next value row reads 4N + k, so
               ' the run starting at 3N is passed over.
               Count = (x * 2) + k
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group1")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 3 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group2")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 4 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group3")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 5 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group4")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               'Emapty Column
               .Row = 5
               ' Row 5 gets no values; only its description cell is cleared.
               .Col = 1
               .Text = ""

               .Row = 6
               .Col = 1
               .Text = "Net Total Cost"
               .ForeColor = System.Drawing.Color.Black
               .FontBold = True

               .Col = 2 + i
               ' Net Total Cost reads the fifth run, 4N + k; with N = 2 and k = 1 that is row 9.
               Count = (x * 4) + k
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group1")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 3 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group2")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 4 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group3")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 5 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group4")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True
               '-----------------------------------------------------------------------
               .Row = 7
               .Col = 1
               .Text = "Factory Cost(Dzn)"
               .ForeColor = System.Drawing.Color.Black
               .FontBold = True

               .Col = 2 + i
               ' Factory Cost(Dzn) reads row 5N + k.
               Count = (x * 5) + k
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group1")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 3 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group2")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 4 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group3")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 5 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group4")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True
               '-----------------------------------------------------------------------
               .Row = 8
               .Col = 1
               .Text = "Factory Cost(Pcs)"
               .ForeColor = System.Drawing.Color.Black
               .FontBold = True

               .Col = 2 + i
               ' Factory Cost(Pcs) reads row 6N + k.
               Count = (x * 6) + k
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group1")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 3 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group2")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 4 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group3")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 5 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group4")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True
               '-----------------------------------------------------------------------
               .Row = 9
               .Col = 1
               .Text = "Markup %"
               .ForeColor = System.Drawing.Color.Black
               .FontBold = True

               .Col = 2 + i
               ' Markup reads row 7N + k.
               Count = (x * 7) + k
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group1")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 3 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group2")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 4 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group3")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 5 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group4")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True
               '-----------------------------------------------------------------------
               .Row = ROW_BUYERCOST_DZN
               .Col = 1
               .Text = "Buyer Cost(Dzn)"
               .ForeColor = System.Drawing.Color.Black
               .FontBold = True

               .Col = 2 + i
               ' Buyer Cost(Dzn) reads row 8N + k.
               Count = (x * 8) + k
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group1")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 3 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group2")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 4 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group3")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 5 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group4")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               '-----------------------------------------------------------------------
               .Row = ROW_BUYERCOST_PCS
               .Col = 1
               .Text = "Buyer Cost(Pcs)"
               .ForeColor = System.Drawing.Color.Black
               .FontBold = True

               .Col = 2 + i
               ' Buyer Cost(Pcs) reads row 10N + k, passing over the run at 9N. tblCostingSummary
               ' therefore needs at least 11N rows; with N = 2 the reads go up to row 21.
               Count = (x * 10) + k
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group1")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 3 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group2")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 4 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group3")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True

               .Col = 5 + i
               .Text = Format(Val(AmendDS.Tables("tblCostingSummary").Rows(Count).Item("Group4")), "#0.000")
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .ForeColor = System.Drawing.Color.DarkRed
               .FontBold = True


               ' Even blocks (k = 0, 2, ...) are recoloured BlueViolet while odd blocks keep the
               ' DarkRed set above, so neighbouring amendments alternate colour. In column 1, only
               ' row 3 turns BlueViolet; the other description cells are set black.
               If k Mod 2 = 0 Then

                   .Row = 2
                   .Col = 2 + i
                   Count = k
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 3 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 4 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 5 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   '-----------------------------------------------------------------
                   .Row = 3
                   .Col = 1
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 2 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 3 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 4 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 5 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   '------------------------------------------------------------------
                   .Row = 4
                   .Col = 1
                   .ForeColor = System.Drawing.Color.Black
                   .FontBold = True

                   .Col = 2 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 3 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 4 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 5 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   '-------------------------------------------------------------------
                   .Row = 6
                   .Col = 1
                   .ForeColor = System.Drawing.Color.Black
                   .FontBold = True

                   .Col = 2 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 3 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 4 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 5 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True
                   '--------------------------------------------------------------------
                   .Row = 7
                   .Col = 1
                   .ForeColor = System.Drawing.Color.Black
                   .FontBold = True

                   .Col = 2 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 3 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 4 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 5 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True
                   '--------------------------------------------------------------------
                   .Row = 8
                   .Col = 1
                   .ForeColor = System.Drawing.Color.Black
                   .FontBold = True

                   .Col = 2 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 3 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 4 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 5 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True
                   '--------------------------------------------------------------------
                   .Row = 9
                   .Col = 1
                   .ForeColor = System.Drawing.Color.Black
                   .FontBold = True

                   .Col = 2 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 3 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 4 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 5 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True
                   '------------------------------------------------------------------
                   .Row = ROW_BUYERCOST_DZN
                   .Col = 1
                   .ForeColor = System.Drawing.Color.Black
                   .FontBold = True

                   .Col = 2 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 3 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 4 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 5 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   '------------------------------------------------------------------
                   .Row = ROW_BUYERCOST_PCS
                   .Col = 1
                   .ForeColor = System.Drawing.Color.Black
                   .FontBold = True

                   .Col = 2 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 3 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 4 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True

                   .Col = 5 + i
                   .ForeColor = System.Drawing.Color.BlueViolet
                   .FontBold = True


               End If
               ' Moves to the next four-column block.
               i = i + 4
           Next
       End With
   End Sub
   ''' <summary>
   ''' Writes the four group names from the first row of tblFabricDetails into column 1, rows 1 to
   ''' 4. A blank name leaves its cell unchanged, and LaodFabDetails likewise skips values for that
   ''' group.
   ''' </summary>
   Private Sub DesignFabricGrid(ByVal FabDS As DataSet)
       With grdFabDetails
           .Row = ROW_MAINGROUP1
           .Col = COL_DESC_FAB
           If Not (Trim(FabDS.Tables("tblFabricDetails").Rows(0)("Group1")) = "") Then
               .Text = Trim(FabDS.Tables("tblFabricDetails").Rows(0)("Group1"))
           End If

           .Row = ROW_MAINGROUP2
           .Col = COL_DESC_FAB
           If Not (Trim(FabDS.Tables("tblFabricDetails").Rows(0)("Group2")) = "") Then
               .Text = Trim(FabDS.Tables("tblFabricDetails").Rows(0)("Group2"))
           End If

           .Row = ROW_MAINGROUP3
           .Col = COL_DESC_FAB
           If Not (Trim(FabDS.Tables("tblFabricDetails").Rows(0)("Group3")) = "") Then
               .Text = Trim(FabDS.Tables("tblFabricDetails").Rows(0)("Group3"))
           End If

           .Row = ROW_MAINGROUP4
           .Col = COL_DESC_FAB
           If Not (Trim(FabDS.Tables("tblFabricDetails").Rows(0)("Group4")) = "") Then
               .Text = Trim(FabDS.Tables("tblFabricDetails").Rows(0)("Group4"))
           End If
       End With
   End Sub

   ''' <summary>
   ''' Fills one column per amendment with the four group costs from the fabric run of
   ''' tblCostingSummary (its first N rows), putting the last row of that run first.
   ''' </summary>
   Private Sub LaodFabDetails(ByVal FabDS As DataSet)
       ' Setting MaxCols to 1 + N replaces any earlier width; N = 3 leaves columns 2 to 4 for
       ' values.
       grdFabDetails.MaxRows = 12
       grdFabDetails.MaxCols = 1 + Val(FabDS.Tables("tblNoofAmends").Rows(0)(0))                              'Here the Maximum Cols are 1 + NoOfAmends
       Dim i As Integer
       With grdFabDetails
           For i = 0 To Val(FabDS.Tables("tblNoofAmends").Rows(0)(0) - 1)
               .Row = ROW_HEADER_1
               .Col = 2 + i
               .CellType = FPSpread.CellTypeConstants.CellTypeButton
               ' Column 2 is labelled Actual Cost, and column 2 + i is Amend i.
               If i = 0 Then
                   .TypeButtonText = "Actual Cost"
               Else
                   .TypeButtonText = "Amend" & CStr(i)
               End If
               .FontBold = True
               .FontName = "verdana"
               .FontSize = 7
               .TypeMaxEditLen = 10

               If Not (Trim(FabDS.Tables("tblFabricDetails").Rows(0)("Group1")) = "") Then
                   .Row = 1
                   .Col = 2 + i
                   If i = 0 Then
                       ' Column 2 (i = 0) reads summary row N - 1, and column 2 + i reads row i -
                       ' 1. With N = 3 the columns show rows 2, 0 and 1. Row N - 1 is also the row
                       ' the summary grid shows under Current Cost.
                       .Text = Format(Val(FabDS.Tables("tblCostingSummary").Rows(Val(FabDS.Tables("tblNoofAmends").Rows(0)(0) - 1)).Item("Group1")), "#0.000")
                   Else
                       .Text = Format(Val(FabDS.Tables("tblCostingSummary").Rows(i - 1).Item("Group1")), "#0.000")
                   End If
               Else

               End If
               ' These style lines act on whichever cell is current. When the group name is blank
               ' the Row is not moved, so they apply to the cell selected before.
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .FontBold = True
               .FontName = "verdana"
               .FontSize = 7

               ''''''''''''''''''''''''''''Group2 Values Loadning'''''''''''''''''

               If Not (Trim(FabDS.Tables("tblFabricDetails").Rows(0)("Group2")) = "") Then
                   .Row = ROW_MAINGROUP2
                   .Col = 2 + i
                   If i = 0 Then
                       .Text = Format(Val(FabDS.Tables("tblCostingSummary").Rows(Val(FabDS.Tables("tblNoofAmends").Rows(0)(0) - 1)).Item("Group2")), "#0.000")
                   Else
                       .Text = Format(Val(FabDS.Tables("tblCostingSummary").Rows(i - 1).Item("Group2")), "#0.000")
                   End If
               Else

               End If
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .FontBold = True
               .FontName = "verdana"
               .FontSize = 7

               ''''''''''''''''''''''''''''Group3 Values Loadning'''''''''''''''''

               If Not (Trim(FabDS.Tables("tblFabricDetails").Rows(0)("Group3")) = "") Then
                   .Row = ROW_MAINGROUP3
                   .Col = 2 + i
                   If i = 0 Then
                       .Text = Format(Val(FabDS.Tables("tblCostingSummary").Rows(Val(FabDS.Tables("tblNoofAmends").Rows(0)(0) - 1)).Item("Group3")), "#0.000")
                   Else
                       .Text = Format(Val(FabDS.Tables("tblCostingSummary").Rows(i - 1).Item("Group3")), "#0.000")
                   End If
               Else

               End If
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .FontBold = True
               .FontName = "verdana"
               .FontSize = 7

               ''''''''''''''''''''''''''''Group4 Values Loadning'''''''''''''''''

               If Not (Trim(FabDS.Tables("tblFabricDetails").Rows(0)("Group4")) = "") Then
                   .Row = ROW_MAINGROUP4
                   .Col = 2 + i
                   If i = 0 Then
                       .Text = Format(Val(FabDS.Tables("tblCostingSummary").Rows(Val(FabDS.Tables("tblNoofAmends").Rows(0)(0) - 1)).Item("Group4")), "#0.000")
                   Else
                       .Text = Format(Val(FabDS.Tables("tblCostingSummary").Rows(i - 1).Item("Group4")), "#0.000")
                   End If
               Else

               End If
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .FontBold = True
               .FontName = "verdana"
               .FontSize = 7

           Next
       End With

   End Sub

   ''' <summary>
   ''' Sizes the trims grid, writes one item description per distinct Slno into column 1, and then
   ''' writes the amendment header buttons.
   ''' </summary>
   Private Sub DesignTrimsDtlGrid(ByVal TrimsDS As DataSet)
       Dim i As Integer = 0
       Dim m As Integer
       Dim slno As String = ""
       With grdTrimDetails
           ' Dividing the row count by N approximates the item count when each item has one row
           ' per amendment. Three rows are added, leaving room for the allowance row
           ' LoadTrimsDetails writes below the items. For example, 24 rows with N = 3 give 11 grid
           ' rows, and tables of 10 rows or fewer keep 10.
           If Val(TrimsDS.Tables("tblTrimsDetailsvalues").Rows.Count) > 10 Then
               grdTrimDetails.MaxRows = (Val(TrimsDS.Tables("tblTrimsDetailsvalues").Rows.Count) / Val(TrimsDS.Tables("tblNoofAmends").Rows(0)(0))) + 3
           Else
               grdTrimDetails.MaxRows = 10
           End If
           ' A new grid row starts only when Slno differs from the previous row's value, so each
           ' item's rows must sit together. For example, Slno 4, 4, 7, 7, 9 fills grid rows 1 to
           ' 3.
           For m = 0 To TrimsDS.Tables("tblTrimsDetailsValues").Rows.Count - 1
               If slno <> Trim(TrimsDS.Tables("tblTrimsDetailsValues").Rows(m).Item("Slno")) Then
                   i = i + 1
                   .Row = i
                   .Col = 1
                   .Text = Trim(TrimsDS.Tables("tblTrimsDetailsValues").Rows(m).Item("ItemDesc"))
                   .FontName = "Verdana"
                   .FontBold = True
                   .FontSize = 7
               End If
               slno = Trim(TrimsDS.Tables("tblTrimsDetailsValues").Rows(m).Item("Slno"))

           Next


           .MaxCols = 1 + Val(TrimsDS.Tables("tblNoofAmends").Rows(0)(0))                              'Here the Maximum Cols are 1 + NoOfAmends
           Dim k As Integer
           ' Column 2 is labelled Actual, and column 1 + k for k of 2 or more is Amend(k - 1).
           For k = 1 To Val(TrimsDS.Tables("tblNoofAmends").Rows(0)(0))
               .Row = ROW_HEADER_1
               .Col = 1 + k
               .CellType = FPSpread.CellTypeConstants.CellTypeButton
               If k = 1 Then
                   .TypeButtonText = "Actual"
               Else
                   .TypeButtonText = "Amend" & CStr(k - 1)
               End If
               .FontName = "Verdana"
               .FontBold = True
               .FontSize = 7
               .TypeMaxEditLen = 12


           Next
           .MaxCols = 1 + Val(TrimsDS.Tables("tblNoofAmends").Rows(0)(0))                              'Here the Maximum Cols are 1 + NoOfAmends
       End With

   End Sub

   ''' <summary>
   ''' Writes each trim item's Cost_Dzn per amendment into the rows DesignTrimsDtlGrid labelled,
   ''' then adds an allowance row below the last item with the trims figure from the costing
   ''' summary. It rewrites SlNo inside the dataset before reading.
   ''' </summary>
   Private Sub LoadTrimsDetails(ByVal TrimsDS As DataSet)
       Dim RowCount As Integer
       Dim Count As Integer
       Dim validTrimCount As Integer
       Dim Dr1, Dr As DataRow()
       Dim i, amndcol, autonum, oldnum As Integer
       Dim mmm As Integer
       RowCount = 1
       Count = 0
       validTrimCount = 0
       mmm = 0
       oldnum = 0
       With grdTrimDetails
           ' SlNo is renumbered 1, 2, 3 in table order so that grid row n matches Slno n. autonum
           ' grows only when a row's SlNo is larger than the last one seen, so 4, 4, 7, 7, 9
           ' becomes 1, 1, 2, 2, 3. A smaller SlNo keeps the current number, so the rows must be
           ' in ascending order.
           autonum = 1
           oldnum = Val(TrimsDS.Tables("tblTrimsDetailsValues").Rows(0).Item("SlNo"))
           For i = 0 To TrimsDS.Tables("tblTrimsDetailsValues").Rows.Count - 1
               If Val(TrimsDS.Tables("tblTrimsDetailsValues").Rows(i).Item("SlNo")) > oldnum Then
                   autonum = autonum + 1
                   oldnum = Val(TrimsDS.Tables("tblTrimsDetailsValues").Rows(i).Item("SlNo"))
               End If
               TrimsDS.Tables("tblTrimsDetailsValues").Rows(i).Item("SlNo") = autonum
           Next
           ' Marks the renumbered rows unchanged; the Select filters below match against the new
           ' SlNo values.
           TrimsDS.Tables("tblTrimsDetailsValues").AcceptChanges()
           ' Dr1 holds the rows of the item being written, and its length is how many table rows
           ' that item accounts for.
           Dr1 = TrimsDS.Tables("tblTrimsDetailsValues").Select("Slno='" & 1 & "'")
           ' j is lowered by one each pass and is never used as an index. The grid row comes from
           ' RowCount and the item from Count, and the Exit For below stops the passes once every
           ' table row has been counted.
           For j As Integer = 0 To TrimsDS.Tables("tblTrimsDetailsValues").Rows.Count - 1 Step Val(Dr1.Length - 1)
               .Row = RowCount
               j = j - 1
               Count = Count + 1
               ' Each amendment gets one grid column. Column 2 takes the row with Amendno 100, and
               ' columns 3 onward take Amendno 1, 2, ... through mmm, which restarts at 0 for each
               ' item. A missing row shows 0.000. With N = 3, an item's columns hold Amendno 100,
               ' 1 and 2.
               For amndcol = 0 To Val(TrimsDS.Tables("tblNoofAmends").Rows(0)(0) - 1)
                   .Col = 2 + amndcol
                   If amndcol = 0 Then
                       Dr = TrimsDS.Tables("tblTrimsDetailsValues").Select("Slno='" & RowCount & "' And Amendno='" & 100 & "'")
                       If Dr.Length > 0 Then
                           .Text = Trim(Dr(0).Item("Cost_Dzn"))
                       Else
                           .Text = Format(0, "#0.000")
                       End If
                   Else
                       mmm = mmm + 1
                       Dr = TrimsDS.Tables("tblTrimsDetailsValues").Select("Slno='" & RowCount & "' And Amendno='" & mmm & "'")
                       If Dr.Length > 0 Then
                           .Text = Trim(Dr(0).Item("Cost_Dzn"))
                       Else
                           .Text = Format(0, "#0.000")
                       End If
                   End If
                   .FontName = "Verdana"
                   .FontBold = True
                   .FontSize = 7
                   .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               Next

               ' Adds this item's row count. With items of 3 rows each in a 6-row table, the total
               ' is 3 after the first item and 6 after the second, which ends the loop with
               ' RowCount = 3, the row just below the last item.
               validTrimCount = validTrimCount + Val(Dr1.Length)
               RowCount = RowCount + 1
               mmm = 0
               ' Loads the next item's rows so their count is added on the next pass.
               Dr1 = TrimsDS.Tables("tblTrimsDetailsValues").Select("Slno='" & Count + 1 & "'")
               If Val(TrimsDS.Tables("tblTrimsDetailsValues").Rows.Count) <= validTrimCount Then
                   Exit For
               End If
           Next

           '''''''''''''''''''''For Net Total Allov''''''''''''''''''''''''''''
           .Row = RowCount                                       ''Here the Final Row
           .Col = 1
           ' The allowance row sits directly under the last item, and its label shows the trims
           ' percentage from tblPreCostHeader.
           .Text = " Net TTL Allow( " & Val(TrimsDS.Tables("tblPreCostHeader").Rows(0)("Trims_Allowper")) & "% ) :"
           .FontName = "Verdana"
           .FontBold = True
           .FontSize = 7
           .ForeColor = System.Drawing.Color.DarkRed
           mmm = 0
           Dim ldstr As String = ""
           ' The loop runs N times; amndcol from N to 2N - 1 only places the column at 2 + amndcol
           ' - N, that is columns 2 to N + 1. The first pass reads the summary row with Slno 2 and
           ' Amendno 100, and later passes read Amendno 1, 2, ... because mmm rises at the end of
           ' each pass. Dr(0) is read directly, so each of these rows must exist.
           For amndcol = Val(TrimsDS.Tables("tblNoofAmends").Rows(0)(0)) To Val(TrimsDS.Tables("tblNoofAmends").Rows(0)(0)) * 2 - 1
               .Row = RowCount
               If Val(TrimsDS.Tables("tblNoofAmends").Rows(0)(0)) = amndcol Then
                   Dr = TrimsDS.Tables("tblCostingSummary").Select("Slno='" & 2 & "' And Amendno='" & 100 & "'")
                   .Col = 2
                   ' CnfGroup picks the group column that holds the figure; a CnfGroup of 3 reads
                   ' the Group3 value of that summary row.
                   ldstr = "Group" & Trim(Dr(0)("CnfGroup"))
                   .Text = Trim(Dr(0).Item(ldstr))
               Else
                   Dr = TrimsDS.Tables("tblCostingSummary").Select("Slno='" & 2 & "' And Amendno='" & mmm & "'")  'For the Cost Summary table
                   .Col = 2 + amndcol - Val(TrimsDS.Tables("tblNoofAmends").Rows(0)(0))
                   ldstr = "Group" & Trim(Dr(0)("CnfGroup"))
                   .Text = Trim(Dr(0).Item(ldstr))

               End If
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .FontName = "Verdana"
               .FontBold = True
               .FontSize = 7
               .ForeColor = System.Drawing.Color.DarkRed
               mmm = mmm + 1
           Next
       End With

   End Sub

   '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''Process Tab Desigining Portion'''''''''''''''''''''''''''''''''''''''''''''''''''''''''
   Private Sub DesignProcessDtlGrid(ByVal ProcDS As DataSet)
       ' Lays out the process grid the same way as the trims grid, using tblPreCostProcessDtl and
       ' its Process column for the names.
       Dim i As Integer = 0
       Dim m As Integer
       Dim slno As String = ""
       With grdProcess
           ' The row count is divided by N with 3 added, as for trims; for example, 12 process
           ' rows with N = 2 give 9 grid rows.
           If Val(ProcDS.Tables("tblPreCostProcessDtl").Rows.Count) > 10 Then
               grdProcess.MaxRows = (Val(ProcDS.Tables("tblPreCostProcessDtl").Rows.Count) / Val(ProcDS.Tables("tblNoofAmends").Rows(0)(0))) + 3
           Else
               grdProcess.MaxRows = 10
           End If
           ' Each change of SlNO starts a new grid row, so each process's rows must be
           ' consecutive.
           For m = 0 To ProcDS.Tables("tblPreCostProcessDtl").Rows.Count - 1
               If slno <> Trim(ProcDS.Tables("tblPreCostProcessDtl").Rows(m).Item("SlNO")) Then
                   i = i + 1
                   .Row = i
                   .Col = 1
                   .Text = Trim(ProcDS.Tables("tblPreCostProcessDtl").Rows(m).Item("Process"))
                   .FontName = "Verdana"
                   .FontBold = True
                   .FontSize = 7
               End If
               slno = Trim(ProcDS.Tables("tblPreCostProcessDtl").Rows(m).Item("SlNO"))

           Next


           ' Column 2 is labelled Actual and later columns Amend1, Amend2, ...; the grid is 1 + N
           ' columns wide.
           .MaxCols = 1 + Val(ProcDS.Tables("tblNoofAmends").Rows(0)(0))                              'Here the Maximum Cols are 1 + NoOfAmends
           Dim k As Integer
           For k = 1 To Val(ProcDS.Tables("tblNoofAmends").Rows(0)(0))
               .Row = ROW_HEADER_1
               .Col = 1 + k
               .CellType = FPSpread.CellTypeConstants.CellTypeButton
               If k = 1 Then
                   .TypeButtonText = "Actual"
               Else
                   .TypeButtonText = "Amend" & CStr(k - 1)
               End If
               .FontName = "Verdana"
               .FontBold = True
               .FontSize = 7
               .TypeMaxEditLen = 12


           Next
           .MaxCols = 1 + Val(ProcDS.Tables("tblNoofAmends").Rows(0)(0))                              'Here the Maximum Cols are 1 + NoOfAmends
       End With

   End Sub

   ''' <summary>
   ''' Follows the same steps as LoadTrimsDetails for process costs: renumber SlNo, write Cost_Dzn
   ''' per amendment, then add an allowance row from the summary rows with Slno 3.
   ''' </summary>
   Private Sub LoadProcessDetails(ByVal ProcDS As DataSet)
       Dim RowCount As Integer
       Dim Count As Integer
       Dim validprocCount As Integer
       Dim Dr1, Dr As DataRow()
       Dim i, amndcol, autonum, oldnum As Integer
       Dim mmm As Integer
       RowCount = 1
       Count = 0
       validprocCount = 0
       mmm = 0
       oldnum = 0
       With grdProcess
           autonum = 1
           ' Renumbering works as in the trims loader, so SlNo 2, 2, 5, 5 becomes 1, 1, 2, 2, and
           ' the rows must be in ascending order.
           oldnum = Val(ProcDS.Tables("tblPreCostProcessDtl").Rows(0).Item("SlNo"))
           For i = 0 To ProcDS.Tables("tblPreCostProcessDtl").Rows.Count - 1
               If Val(ProcDS.Tables("tblPreCostProcessDtl").Rows(i).Item("SlNo")) > oldnum Then
                   autonum = autonum + 1
                   oldnum = Val(ProcDS.Tables("tblPreCostProcessDtl").Rows(i).Item("SlNo"))
               End If
               ProcDS.Tables("tblPreCostProcessDtl").Rows(i).Item("SlNo") = autonum
           Next
           ProcDS.Tables("tblPreCostProcessDtl").AcceptChanges()
           Dr1 = ProcDS.Tables("tblPreCostProcessDtl").Select("Slno='" & 1 & "'")
           ' As in the trims loader, j is not an index; RowCount, Count and the Exit For below
           ' drive the passes.
           For j As Integer = 0 To ProcDS.Tables("tblPreCostProcessDtl").Rows.Count - 1 Step Val(Dr1.Length - 1)
               .Row = RowCount
               j = j - 1
               Count = Count + 1
               For amndcol = 0 To Val(ProcDS.Tables("tblNoofAmends").Rows(0)(0) - 1)
                   .Col = 2 + amndcol
                   If amndcol = 0 Then
                       ' Column 2 shows the row with Amendno 100, and later columns show Amendno
                       ' 1, 2, ... through mmm. A missing row shows 0.000.
                       Dr = ProcDS.Tables("tblPreCostProcessDtl").Select("Slno='" & RowCount & "' And Amendno='" & 100 & "'")
                       If Dr.Length > 0 Then
                           .Text = Trim(Dr(0).Item("Cost_Dzn"))
                       Else
                           .Text = Format(0, "#0.000")
                       End If
                   Else
                       mmm = mmm + 1
                       Dr = ProcDS.Tables("tblPreCostProcessDtl").Select("Slno='" & RowCount & "' And Amendno='" & mmm & "'")
                       If Dr.Length > 0 Then
                           .Text = Trim(Dr(0).Item("Cost_Dzn"))
                       Else
                           .Text = Format(0, "#0.000")
                       End If
                   End If
                   .FontName = "Verdana"
                   .FontBold = True
                   .FontSize = 7
                   .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               Next

               mmm = 0
               validprocCount = validprocCount + Val(Dr1.Length)
               RowCount = RowCount + 1
               ''''''''''''''''Here The New Data Table Started To Next Records
               Dr1 = ProcDS.Tables("tblPreCostProcessDtl").Select("Slno='" & Count + 1 & "'")
               ' Stops once the processes written so far account for every row of the table.
               If Val(ProcDS.Tables("tblPreCostProcessDtl").Rows.Count) <= validprocCount Then
                   Exit For
               End If
           Next

           '''''''''''''''''''''For Net Total Allov''''''''''''''''''''''''''''
           .Row = RowCount                                       ''Here the Final Row
           .Col = 1
           ' The label shows the process percentage from tblPreCostHeader.
           .Text = " Net TTL Allow( " & Val(ProcDS.Tables("tblPreCostHeader").Rows(0)("Process_Allowper")) & "% ) :"
           .FontName = "Verdana"
           .FontBold = True
           .FontSize = 7
           .ForeColor = System.Drawing.Color.DarkRed
           mmm = 0
           Dim ldstr As String = ""
           ' amndcol runs from 2N to 3N - 1 (N passes) and is placed at column 2 + amndcol - 2N,
           ' that is columns 2 to N + 1. With N = 2 the passes are 4 and 5, giving columns 2 and
           ' 3.
           For amndcol = Val(ProcDS.Tables("tblNoofAmends").Rows(0)(0)) * 2 To Val(ProcDS.Tables("tblNoofAmends").Rows(0)(0)) * 3 - 1 'Rows For process  .
               .Row = RowCount
               If (Val(ProcDS.Tables("tblNoofAmends").Rows(0)(0)) * 2) = amndcol Then
                   ' Summary rows with Slno 3 supply these figures. Amendno 100 goes to column 2,
                   ' and later passes read Amendno 1, 2, ... as mmm rises.
                   Dr = ProcDS.Tables("tblCostingSummary").Select("Slno='" & 3 & "' And Amendno='" & 100 & "'")
                   .Col = 2
                   ' A missing summary row shows 0.000.
                   If Dr.Length > 0 Then
                       ldstr = "Group" & Trim(Dr(0)("CnfGroup"))
                       .Text = Trim(Dr(0).Item(ldstr))
                   Else
                       .Text = Format(0, "#0.000")
                   End If
               Else
                   Dr = ProcDS.Tables("tblCostingSummary").Select("Slno='" & 3 & "' And Amendno='" & mmm & "'")  'For the Cost Summary table
                   .Col = (2 + amndcol) - (Val(ProcDS.Tables("tblNoofAmends").Rows(0)(0)) * 2)
                   If Dr.Length > 0 Then
                       ldstr = "Group" & Trim(Dr(0)("CnfGroup"))
                       .Text = Trim(Dr(0).Item(ldstr))
                   Else
                       .Text = Format(0, "#0.000")
                   End If

               End If
               .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
               .FontName = "Verdana"
               .ForeColor = System.Drawing.Color.DarkRed
               .FontSize = 7
               .FontBold = True
               mmm = mmm + 1
           Next
       End With
   End Sub

   ''' <summary>
   ''' Resets the grids for a new load. Unless withHeader is False, it also resets the header boxes
   ''' to the global company and blanks the buyer, costing and track-changes text.
   ''' </summary>
   Private Sub ClearText(Optional ByVal withHeader As Boolean = True)
       'Here the Clearing procedure Takes place its going to Clear all Controls on The Form.
       If withHeader = True Then
           ' here we are clearing the Top Text Boxes
           LabelTrackChanges.Tag = ""
           ' The company returns to the global company details, so the costing lookup still
           ' filters on it after a clear.
           Me.txtCompany.Text = gblCompDet.Company
           Me.txtCompany.Tag = gblCompDet.CompanyId
           Me.txtBuyer.Text = ""
           Me.txtBuyer.Tag = ""
           Me.txtcostNo.Text = ""
           Me.txtcostNo.Tag = ""
           Me.txtCostDt.Text = ""
           Me.txtGarment.Text = ""
           Me.txtGarment.Tag = ""
           Me.txtStyle.Text = ""
       End If
       ' Dropping MaxRows to 0 before setting 20 removes the previous costing's rows instead of
       ' keeping them.
       With grdFabDetails
           .MaxRows = 0
           .MaxRows = 20
       End With

       ' The trims and process grids also go back to 2 columns; their Design routines widen them
       ' to 1 + N.
       With Me.grdTrimDetails
           .MaxRows = 0
           .MaxCols = 2
           .MaxRows = 20

       End With

       With Me.grdProcess
           .MaxRows = 0
           .MaxCols = 2
           .MaxRows = 20

       End With

       ' Values are blanked from row 2 across all current columns before the width shrinks to 5.
       ' Header rows 0 and 1 are left alone, and DesignCostSummary rewrites them on the next load.
       Dim i, j As Integer
       With grdCostSummary
           For i = 2 To .MaxRows
               For j = 2 To .MaxCols
                   .Row = i
                   .Col = j
                   .Text = ""
               Next
           Next

           .MaxCols = 5
       End With
   End Sub
   Private Sub txtcostNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcostNo.TextChanged

   End Sub

   ''' <summary>
   ''' The Clear button runs the full reset, including the header boxes and track-changes text.
   ''' </summary>
   Private Sub cmdclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclear.Click
       ClearText()
   End Sub

   Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
       Me.Close()
   End Sub
   ''' <summary>
   ''' Fills the shared history fields and calls SaveHistory; cmdExecute_Click runs it after each
   ''' load attempt.
   ''' </summary>
   Private Sub HistorySave()                       'This Procedure Is used to store the History into The Database
       History_Form_Id = 38                        'For the Costing Summary Report
       History_Transaction_Comments = "Cost No: " & Trim(txtcostNo.Text) & " Style : " & Trim(txtStyle.Text)
       History_Transaction_Type = "print"
       ' Only the first 200 characters of the track-changes text are kept, and it is empty when
       ' none was entered.
       History_TrackChanges = Strings.Left(Trim(LabelTrackChanges.Tag), 200)
       SaveHistory()
   End Sub

   ''' <summary>
   ''' The input box result replaces the stored text. Cancelling returns an empty string, which
   ''' clears it.
   ''' </summary>
   Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
       LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
   End Sub

   ''' <summary>
   ''' Opening the form starts from a full reset with the global company filled in.
   ''' </summary>
   Private Sub frmcostreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
       ClearText()
   End Sub

   ''' <summary>
   ''' Emptying the company box clears its Tag, so Val gives 0 and costhelp drops the CompanyId
   ''' filter.
   ''' </summary>
   Private Sub txtCompany_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
       If Len(txtCompany.Text) = 0 Then
           txtCompany.Tag = ""
       End If

   End Sub



End Class
