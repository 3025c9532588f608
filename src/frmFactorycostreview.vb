''' <summary>
''' Displays a side-by-side comparison of one factory costing and its amendments, limited to
''' costings whose AppFlag is 'Y'. The user picks company, buyer and cost number through search-help
''' popups, which store each chosen id in the text box's Tag. Execute clears the grids, fetches a
''' multi-table DataSet for txtcostNo.Tag from WovenService, and renames each data table using the
''' table that follows it. The version count in tblNoofAmends sets the column layout of all four
''' grids. Each grid is filled by a Design method (headers, row labels, sizes) that must run before
''' its matching Load method (values).
''' </summary>
Public Class frmFactorycostreview


    ''Fabric Grid 
    Private Const ROW_MAINGROUP1 As Integer = 1
    Private Const ROW_MAINGROUP2 As Integer = 2
    Private Const ROW_MAINGROUP3 As Integer = 3
    Private Const ROW_MAINGROUP4 As Integer = 4

    ''' <summary>
    ''' Column 1 of grdFabDetails holds the group names that DesignFabricGrid writes into rows
    ''' ROW_MAINGROUP1 to ROW_MAINGROUP4.
    ''' </summary>
    Private Const COL_DESC_FAB As Integer = 1
    Private Const COL_FACTGROUP As Integer = 2
    Private Const COL_Cons As Integer = 3

    ''Trims Grid 
    Private Const COL_DESC_TRIMS As Integer = 1
    Private Const COL_ACTCOST_TRIMS As Integer = 2


    ''' <summary>
    ''' Row layout of grdCostSummary. Rows 0 and 1 are headers and rows 2 to 11 hold one measure
    ''' each. LoadCostingSummaryGrid also uses ROW_BUYERCOST_DZN (10) as the block multiplier for
    ''' the last measure.
    ''' </summary>
    Private Const ROW_HEADER_1 As Integer = 0
    Private Const ROW_HEADER_2 As Integer = 1
    Private Const ROW_FABCOST As Integer = 2
    Private Const ROW_TRIMCOST As Integer = 3
    Private Const ROW_PROCCOST As Integer = 4
    Private Const ROW_MISCCOST As Integer = 5
    Private Const ROW_TOTALCOST As Integer = 6
    Private Const ROW_FACTCOST_DZN As Integer = 7
    Private Const ROW_FACTCOST_PCS As Integer = 8
    Private Const ROW_MARKUP As Integer = 9
    Private Const ROW_BUYERCOST_DZN As Integer = 10
    Private Const ROW_BUYERCOST_PCS As Integer = 11

    ''' <summary>
    ''' Column layout of grdCostSummary: column 1 holds the row captions and each later column holds
    ''' one costing version.
    ''' </summary>
    Private Const COL_DESC As Integer = 1
    Private Const COL_GROUP1 As Integer = 2
    Private Const COL_GROUP2 As Integer = 3
    Private Const COL_GROUP3 As Integer = 4
    Private Const COL_GROUP4 As Integer = 5
    Private Const COL_TOTAL_GROUP As Integer = 1

    ''' <summary>
    ''' Opens the shared company search popup, seeded with the trimmed text already typed. The box
    ''' changes only when the popup reports a selection through Ret.
    ''' </summary>
    Private Sub CompanyHelp()
        'puposes only validation with help
        Dim objCo As clsGblSearch.CompanyType
        Dim mGblSearch As New clsGblSearch

        objCo = mGblSearch.CompanyHelp(Trim(txtCompany.Text))
        If objCo.Ret = True Then
            txtCompany.Text = Trim(objCo.Company)
            ' The Tag keeps the numeric company id, and costhelp reads it back to narrow the
            ' cost-number search.
            txtCompany.Tag = Val(objCo.CompanyId)
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as CompanyHelp for the buyer. After a successful pick, focus moves on to the
    ''' cost number box, but only when that box is enabled.
    ''' </summary>
    Private Sub BuyerHelp()
        Dim objBuyer As clsGblSearch.BuyerType
        Dim mGblSearch As New clsGblSearch

        objBuyer = mGblSearch.BuyerHelp(Trim(txtBuyer.Text), False, 0)
        If objBuyer.Ret = True Then
            txtBuyer.Text = Trim(objBuyer.Buyer)
            ' The Tag keeps the numeric buyer id, and costhelp turns it into a Buyerid filter.
            txtBuyer.Tag = Val(objBuyer.BuyerId)
            If txtcostNo.Enabled = True Then
                txtcostNo.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an extra SQL filter from the chosen company and buyer ids and opens the
    ''' factory-costing search with it. A selection fills every header field from the returned
    ''' record.
    ''' </summary>
    Private Sub costhelp()

        Dim filterstring As String
        Dim obj As clsGblSearch.Costtype
        Dim mGblSearch As New clsGblSearch

        obj = New clsGblSearch.Costtype
        ' Val of an empty Tag is 0, so an unset company or buyer adds no condition to the filter.
        If Val(txtCompany.Tag) > 0 Then
            filterstring &= " and CompanyId=" & Val(txtCompany.Tag)
        End If

        If Val(txtBuyer.Tag) > 0 Then
            filterstring &= " And Buyerid =" & Val(txtBuyer.Tag)
        End If
        ' The AppFlag condition is appended on every call, so the search lists only costings
        ' flagged 'Y' whether or not company or buyer is set.
        filterstring &= " And AppFlag ='Y' "

        obj = mGblSearch.FactoryCostingHelp(Trim(txtcostNo.Text), filterstring, True)

        If obj.Ret = True Then
            txtBuyer.Text = Trim(obj.Buyer)
            txtBuyer.Tag = Val(obj.BuyerId)
            ' The box shows CostsNo, while the Tag keeps CostNo. cmdExecute and the SQL in
            ' DesignCostSummary use the Tag, not the text.
            txtcostNo.Text = Val(obj.CostsNo)
            txtcostNo.Tag = Val(obj.CostNo)
            ' Company is reset to the global company details rather than taken from the picked
            ' costing.
            txtCompany.Text = gblCompDet.Company
            txtCompany.Tag = gblCompDet.CompanyId
            txtCostDt.Text = Trim(obj.CostDt)
            txtGarment.Text = Trim(obj.Garment)
            txtStyle.Text = Trim(obj.Style)
        End If
    End Sub

    ''' <summary>
    ''' Enter or F2 opens the company search. The buyer and cost-number boxes below follow the same
    ''' key pattern.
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

    ''' <summary>
    ''' Clicking the caption labels opens the same search popups as the keyboard shortcuts.
    ''' </summary>
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        CompanyHelp()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        BuyerHelp()
    End Sub
    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click
        costhelp()
    End Sub
    ''' <summary>
    ''' Runs the retrieval for the cost number held in txtcostNo.Tag. If no cost has been picked, it
    ''' asks for one instead.
    ''' </summary>
    Private Sub cmdExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExecute.Click
        ' An empty Tag (set by ClearText) gives Val 0, so nothing is fetched until costhelp stores
        ' a cost number.
        If Val(txtcostNo.Tag) <> 0 Then
            ' False empties only the grids and keeps the header fields, because Retrive still
            ' needs the chosen cost number.
            ClearText(False)
            Retrive(Val(txtcostNo.Tag)) ''retrival
        Else
            MsgBox("Select CostNo", MsgBoxStyle.Information, Me.Text)
            txtcostNo.Focus()
        End If

    End Sub


    ''' <summary>
    ''' Fetches the summary DataSet for one cost number and rebuilds the four grids. Each grid is
    ''' designed and then loaded only when its named table exists and has rows. Any exception is
    ''' shown to the user in a message box, so the grids can be left partly filled.
    ''' </summary>
    Private Sub Retrive(ByVal intCostNo As Integer)
        Dim ds As New DataSet
        Dim dsAmend As New DataSet
        Dim Server As New WovenServ.WovenService
        Dim xmlrec As New System.Xml.XmlDocument
        Dim i As Integer

        Try
            'Retrives the Amendments Budget

            ds = Server.FactoryCostingSummaryRet(intCostNo)


            ' An empty first table means nothing was found, and the grids stay blank after the
            ' ClearText call in cmdExecute.
            If ds.Tables(0).Rows.Count = 0 Then Exit Sub

            ' The service returns tables in pairs: a data table at an even index, followed by a
            ' one-cell table whose first cell is that data table's name. With six tables, i takes
            ' the values 0, 2 and 4, and tables 1, 3 and 5 supply the names.
            For i = 0 To ds.Tables.Count - 1 Step 2

                ds.Tables(i).TableName = Trim(ds.Tables(i + 1).Rows(0)(0))
                ' Only the renamed data tables are copied into dsAmend, so every later lookup
                ' works by name, such as tblNoofAmends or tblCostingSummary.
                dsAmend.Tables.Add(ds.Tables(i).Copy())

            Next
            'loads thecostingsummary grid

            If dsAmend.Tables.Contains("tblNoofAmends") = False Then Exit Sub

            ' tblNoofAmends must hold at least one row, because every Design and Load method reads
            ' the version count from its first cell.
            If dsAmend.Tables("tblNoofAmends").Rows.Count = 0 Then Exit Sub

            ' One caption column plus one column per version. If the first returned table's first
            ' cell is 3, MaxCols becomes 2 + (3 - 1) = 4: column 1 for captions and columns 2 to 4
            ' for the three versions.
            grdCostSummary.MaxCols = 2 + (((1) * ((ds.Tables(0).Rows(0)(0)) - 1)))

            If dsAmend.Tables.Contains("tblCostingSummary") Then

                If dsAmend.Tables("tblCostingSummary").Rows.Count > 0 Then
                    ' DesignCostSummary must run first, because it builds the header cells over
                    ' the columns that MaxCols just created.
                    DesignCostSummary(intCostNo)
                    LoadCostingSummaryGrid(dsAmend)
                End If
            End If

            Me.Refresh()
            'load Fabricgrid
            If dsAmend.Tables.Contains("tblFabricDetails") Then
                ' The fabric, trims and process grids follow the same pattern: design first, then
                ' load, and only when the table has rows.
                If dsAmend.Tables("tblFabricDetails").Rows.Count > 0 Then
                    DesignFabricGrid(dsAmend)
                    LaodFabDetails(dsAmend)
                End If
            End If

            If dsAmend.Tables.Contains("tblTrimsDetailsvalues") Then
                If dsAmend.Tables("tblTrimsDetailsvalues").Rows.Count > 0 Then
                    DesignTrimsDtlGrid(dsAmend)
                    LoadTrimsDetails(dsAmend)
                End If
            End If
            If dsAmend.Tables.Contains("tblFactoryCostProcessDtl") Then
                If dsAmend.Tables("tblFactoryCostProcessDtl").Rows.Count > 0 Then
                    DesignProcessDtlGrid(dsAmend)
                    LoadProcessDetails(dsAmend)
                End If
            End If

            ' Brings the first tab forward so the user sees the first page of results after each
            ' retrieval.
            tabcontrol1.SelectedIndex = 0
            Me.Refresh()

        Catch ex As Exception
            ' The full exception text, including the stack trace, is shown in the message box.
            MsgBox(ex.ToString(), MsgBoxStyle.Critical, Me.Text)
        End Try

    End Sub


    ''' <summary>
    ''' Builds the two header rows of grdCostSummary for columns 2 to MaxCols. Row 0 gets a bold
    ''' button captioned with the version name and a date queried from the costing tables, and row 1
    ''' gets "Groups". The cost number for the queries comes from txtcostNo.Tag. intstart counts the
    ''' columns already done and picks the amendment number to look up.
    ''' </summary>
    Private Sub DesignCostSummary(ByVal CostVal As Integer)

        Dim AmendNo As String
        Dim strsql As String
        Dim xmlstring As String
        Dim intstart As Integer = 0
        Dim dsdate As New DataSet
        Dim ds As New DataSet
        Dim dsfact As New DataSet
        Dim intcol As Integer
        Dim objDesign As New WovenServ.WovenService
        With grdCostSummary
            ' intstart goes 0, 1, 2 as intcol goes 2, 3, 4, so intstart always equals intcol - 2.
            For intcol = 2 To .MaxCols
                .AddCellSpan(intcol, 0, 1, 1)
                .Row = 0
                .Col = intcol
                .CellType = FPSpread.CellTypeConstants.CellTypeButton

                .set_ColWidth(intcol, 21)
                'gets the amendment no for the main Grid
                dsdate = New DataSet
                ds = New DataSet
                dsfact = New DataSet
                objDesign = New WovenServ.WovenService

                ' This branch is taken for the last column only. Its date comes from the newest
                ' amendment header, the top row when sorted by Amendno descending.
                If intcol + 1 > .MaxCols Then
                    ' SQL Server convert style 103 formats the date as dd/mm/yyyy.
                    strsql = "select top 1(Convert(Varchar(10),AmendDt,103)) as AmendDt  from [tblFactoryCostAmendHdr] " & _
                             " where CostNo= " & txtcostNo.Tag.ToString() & " order by Amendno desc"

                    xmlstring = objDesign.ExecuteQuery(strsql).OuterXml
                    ds = GetDataSet(xmlstring, "")

                    ' intstart is 0 in the last column only when MaxCols is 2, meaning a single
                    ' version. That column is still captioned as the initial cost.
                    If intstart = 0 Then
                        If ds.Tables.Count > 0 Then
                            If ds.Tables(0).Rows.Count > 0 Then
                                'Initial Budget
                                .TypeButtonText = "Initial Cost - " & ds.Tables(0).Rows(0)("AmendDt")
                                .Width = 1000
                            End If
                        Else
                            ' When the amendment query returns no table at all, the date falls
                            ' back to the newest CostDt in tblfactoryCostHdr.
                            strsql = "select top 1(Convert(Varchar(10),CostDt,103)) as CostDt  from tblfactoryCostHdr " & _
                               " where CostNo= " & txtcostNo.Tag.ToString() & " order by CostSno desc"
                            xmlstring = objDesign.ExecuteQuery(strsql).OuterXml
                            dsfact = GetDataSet(xmlstring, "")
                            If dsfact.Tables(0).Rows.Count > 0 Then
                                .TypeButtonText = "Initial Cost - " & dsfact.Tables(0).Rows(0)("CostDt")
                                .Width = 1000
                            End If
                        End If


                    Else
                        If ds.Tables.Count > 0 Then
                            If ds.Tables(0).Rows.Count > 0 Then
                                .TypeButtonText = "Amendment " & intstart & " - " & ds.Tables(0).Rows(0)("AmendDt")
                                .Width = 1000
                            End If
                        End If
                    End If
                Else


                    ' Every column except the last shows the date of amendment intstart + 1. With
                    ' MaxCols 4: column 2 shows "Initial Cost" with Amendno 1's date, column 3
                    ' shows "Amendment 1" with Amendno 2's date, and column 4 (the last) shows
                    ' "Amendment 2" with the newest date.
                    AmendNo = intstart + 1
                    strsql = " select Convert(Varchar(10),AmendDt,103) as AmendDt from " & _
                      "[tblFactoryCostAmendHdr]  where CostNo= " & txtcostNo.Tag.ToString() & " And Amendno = " & _
                      AmendNo.ToString()
                    xmlstring = objDesign.ExecuteQuery(strsql).OuterXml
                    ds = GetDataSet(xmlstring, "")

                    If intstart = 0 Then
                        If ds.Tables.Count > 0 Then
                            If ds.Tables(0).Rows.Count > 0 Then
                                'Initial Budget
                                .TypeButtonText = "Initial Cost - " & ds.Tables(0).Rows(0)("AmendDt")
                                .Width = 1000
                            End If
                        End If
                    Else
                        If ds.Tables.Count > 0 Then
                            If ds.Tables(0).Rows.Count > 0 Then
                                .TypeButtonText = "Amendment " & intstart & " - " & ds.Tables(0).Rows(0)("AmendDt")
                                .Width = 1000
                            End If
                        End If
                    End If
                End If

                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
                .FontBold = True
                'grouphead
                intstart += 1 'for second Row
                ' Row 1 of each version column carries a static "Groups" caption under the version
                ' button.
                .Row = 1
                .Col = intcol
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .Text = "Groups"
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
                .FontBold = True
            Next
        End With


    End Sub

    ''' <summary>
    ''' Fills rows 2 to 11 of grdCostSummary, one column per version. tblCostingSummary is read as
    ''' consecutive blocks of intAmends rows, one block per measure, ordered by version inside each
    ''' block. So the value for measure block k and version i sits at row intAmends * k + i of the
    ''' Groups column.
    ''' </summary>
    Private Sub LoadCostingSummaryGrid(ByVal AmendDS As DataSet)

        Dim var As Integer = 0
        Dim cntr As Integer
        Dim intAmends As Integer
        Dim i As Integer
        ' intAmends is the version count n. The loop below runs i from 0 to n - 1 and writes
        ' column 2 + i.
        intAmends = Val(AmendDS.Tables("tblNoofAmends").Rows(0)(0))
        With grdCostSummary

            For i = 0 To AmendDS.Tables("tblNoofAmends").Rows(0)(0) - 1
                .Row = 2
                .Col = 1
                .ForeColor = Color.Black
                .FontBold = True
                ' var always equals i, so version i lands in column 2 + i, matching the header
                ' columns made by DesignCostSummary.
                .Col = 2 + var
                cntr = i
                .Text = Format(Trim(AmendDS.Tables("tblCostingSummary").Rows(cntr).Item("Groups")), "")
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .ForeColor = Color.DarkRed
                .FontBold = True

                .Row = 3
                .Col = 1
                .ForeColor = Color.Black
                .FontBold = True
                .Col = 2 + var

                ' Block 1 holds the second measure. With n = 3 and i = 1, row 3 reads summary row
                ' 3 + 1 = 4.
                cntr = intAmends + i
                .Text = Format(Trim(AmendDS.Tables("tblCostingSummary").Rows(cntr).Item("Groups")), "")
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .ForeColor = Color.DarkRed
                .FontBold = True

                .Row = 4
                .Col = 1
                .ForeColor = Color.Black
                .FontBold = True
                .Col = 2 + var

                ' Block 2 feeds row 4. With n = 3 and i = 1, this reads summary row 7.
                cntr = intAmends * 2 + i
                .Text = Format(Trim(AmendDS.Tables("tblCostingSummary").Rows(cntr).Item("Groups")), "")
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .ForeColor = Color.DarkRed
                .FontBold = True

                ' Row 5 gets an empty caption and no value, and block 3 of the summary table is
                ' never read. The next value jumps to block 4.
                .Row = 5
                .Col = 1
                .Text = ""

                .Row = 6
                .Col = 1
                .Text = "Net Total Cost"
                .ForeColor = Color.Black
                .FontBold = True
                .Col = 2 + var

                ' Net total cost comes from block 4. With n = 3 and i = 1, this is summary row 13.
                cntr = intAmends * 4 + i
                .Text = Format(Trim(AmendDS.Tables("tblCostingSummary").Rows(cntr).Item("Groups")), "")
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .ForeColor = Color.DarkRed
                .FontBold = True

                .Row = 7
                .Col = 1
                .Text = "Factory Cost(Dzn)"
                .ForeColor = Color.Black
                .FontBold = True
                .Col = 2 + var

                cntr = intAmends * 5 + i
                .Text = Format(Trim(AmendDS.Tables("tblCostingSummary").Rows(cntr).Item("Groups")), "")
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .ForeColor = Color.DarkRed
                .FontBold = True

                .Row = 8
                .Col = 1
                .Text = "Factory Cost(Pcs)"
                .ForeColor = Color.Black
                .FontBold = True
                .Col = 2 + var

                cntr = intAmends * 6 + i
                .Text = Format(Trim(AmendDS.Tables("tblCostingSummary").Rows(cntr).Item("Groups")), "")
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .ForeColor = Color.DarkRed
                .FontBold = True

                .Row = 9
                .Col = 1
                .Text = "Markup %"
                .ForeColor = Color.Black
                .FontBold = True
                .Col = 2 + var

                cntr = intAmends * 7 + i

                .Text = Format(Trim(AmendDS.Tables("tblCostingSummary").Rows(cntr).Item("Groups")), "")
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .ForeColor = Color.DarkRed
                .FontBold = True

                .Row = ROW_BUYERCOST_DZN
                .Col = 1
                .Text = "Buyer Cost(Dzn)"
                .ForeColor = Color.Black
                .FontBold = True
                .Col = 2 + var

                cntr = intAmends * 8 + i

                .Text = Format(Trim(AmendDS.Tables("tblCostingSummary").Rows(cntr).Item("Groups")), "")
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .ForeColor = Color.DarkRed
                .FontBold = True


                .Row = ROW_BUYERCOST_PCS
                .Col = 1
                .Text = "Buyer Cost(Pcs)"
                .ForeColor = Color.Black
                .FontBold = True
                .Col = 2 + var

                ' ROW_BUYERCOST_DZN equals 10, so buyer cost per piece reads block 10. This means
                ' tblCostingSummary must hold at least 11 * n rows. With n = 3 and i = 2, the
                ' index reaches 32.
                cntr = intAmends * ROW_BUYERCOST_DZN + i

                .Text = Format(Trim(AmendDS.Tables("tblCostingSummary").Rows(cntr).Item("Groups")), "")
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .ForeColor = Color.DarkRed
                .FontBold = True


                ' Versions 0, 2, 4 and so on are recolored BlueViolet, so neighbouring version
                ' columns alternate between DarkRed and BlueViolet.
                If i Mod 2 = 0 Then
                    .Row = 2
                    .Col = (2 + var)
                    cntr = i


                    .ForeColor = Color.BlueViolet
                    .FontBold = True
                    .Row = 3
                    .Col = 1
                    .ForeColor = Color.BlueViolet
                    .FontBold = True
                    .Col = 2 + var
                    .ForeColor = Color.BlueViolet
                    .FontBold = True
                    .Row = 4
                    .Col = 1
                    .ForeColor = Color.Black
                    .FontBold = True
                    .Col = 2 + var
                    .ForeColor = Color.BlueViolet
                    .FontBold = True
                    .Row = 6
                    .Col = 1
                    .ForeColor = Color.Black
                    .FontBold = True
                    .Col = 2 + var
                    .ForeColor = Color.BlueViolet
                    .FontBold = True
                    .Row = 7
                    .Col = 1
                    .ForeColor = Color.Black
                    .FontBold = True
                    .Col = 2 + var
                    .ForeColor = Color.BlueViolet
                    .FontBold = True
                    .Row = 8
                    .Col = 1
                    .ForeColor = Color.Black
                    .FontBold = True
                    .Col = 2 + var
                    .ForeColor = Color.BlueViolet
                    .FontBold = True
                    .Row = 9
                    .Col = 1
                    .ForeColor = Color.Black
                    .FontBold = True
                    .Col = 2 + var
                    .ForeColor = Color.BlueViolet
                    .FontBold = True

                    .Row = ROW_BUYERCOST_DZN
                    .Col = 1
                    .ForeColor = Color.Black
                    .FontBold = True
                    .Col = 2 + var
                    .ForeColor = Color.BlueViolet
                    .FontBold = True

                    .Row = ROW_BUYERCOST_PCS
                    .Col = 1
                    .ForeColor = Color.Black
                    .FontBold = True
                    .Col = 2 + var
                    .ForeColor = Color.BlueViolet
                    .FontBold = True

                End If

                ' var moves the next version one column to the right.
                var += 1 'for  .Col 3 setting
            Next
        End With

    End Sub

    ''' <summary>
    ''' Writes the four fabric group names from the first row of tblFabricDetails into column 1,
    ''' rows 1 to 4. A blank name leaves that row's existing text as it is.
    ''' </summary>
    Private Sub DesignFabricGrid(ByVal FabDS As DataSet)
        With grdFabDetails
            .Row = ROW_MAINGROUP1
            .Col = COL_DESC_FAB
            If Trim(FabDS.Tables("tblFabricDetails").Rows(0)("Group1")) <> "" Then
                .Text = Trim(FabDS.Tables("tblFabricDetails").Rows(0)("Group1"))
            End If
            .Row = ROW_MAINGROUP2
            .Col = COL_DESC_FAB
            If Trim(FabDS.Tables("tblFabricDetails").Rows(0)("Group2")) <> "" Then
                .Text = Trim(FabDS.Tables("tblFabricDetails").Rows(0)("Group2"))
            End If
            .Row = ROW_MAINGROUP3
            .Col = COL_DESC_FAB
            If Trim(FabDS.Tables("tblFabricDetails").Rows(0)("Group3")) <> "" Then
                .Text = Trim(FabDS.Tables("tblFabricDetails").Rows(0)("Group3"))
            End If
            .Row = ROW_MAINGROUP4
            .Col = COL_DESC_FAB
            If Trim(FabDS.Tables("tblFabricDetails").Rows(0)("Group4")) <> "" Then
                .Text = Trim(FabDS.Tables("tblFabricDetails").Rows(0)("Group4"))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets grdFabDetails to three columns per version (Cons, Rate and a version header) and fills
    ''' them from tblCostingSummary, using row cntr for version cntr. Numbers are shown to three
    ''' decimals, so 2.5 is displayed as "2.500".
    ''' </summary>
    Private Sub LaodFabDetails(ByVal FabDS As DataSet)

        Dim var As Integer = 0
        Dim cntr As Integer

        ' Twelve rows are kept regardless of how many groups are named.
        grdFabDetails.MaxRows = 12
        ' One caption column plus three per version. With three versions this gives 1 + 9 = 10
        ' columns.
        grdFabDetails.MaxCols = 1 + (((3) * (Val(FabDS.Tables("tblNoofAmends").Rows(0)(0)))))
        With grdFabDetails

            For cntr = 0 To Val(FabDS.Tables("tblNoofAmends").Rows(0)(0) - 1)

                .Row = 0
                ' Version cntr starts at column 2 + 3 * cntr. For cntr = 1, its Cons, Rate and
                ' header columns are 5, 6 and 7.
                .Col = 2 + var
                .CellType = FPSpread.CellTypeConstants.CellTypeButton
                .TypeButtonText = "Cons"
                .FontBold = True
                .FontName = "verdana"
                .FontSize = 7
                .TypeMaxEditLen = 10

                .Row = 0
                .Col = 2 + var + 1
                .CellType = FPSpread.CellTypeConstants.CellTypeButton
                .TypeButtonText = "Rate"
                .FontBold = True
                .FontName = "verdana"
                .FontSize = 7
                .TypeMaxEditLen = 10

                .Row = 0
                .Col = 2 + var + 2
                .CellType = FPSpread.CellTypeConstants.CellTypeButton
                ' The first version's third column is headed "Initial", and later ones "Amend1",
                ' "Amend2" and so on.
                If cntr = 0 Then
                    .TypeButtonText = "Initial"
                Else
                    .TypeButtonText = "Amend" & cntr
                End If

                .FontBold = True
                .FontName = "verdana"
                .FontSize = 7
                .TypeMaxEditLen = 10

                ' Each group block runs only when that group's name in tblFabricDetails is
                ' non-blank. It writes the version's Cons, Rate and Groups values to row 1 of the
                ' version's three columns.
                If Trim(FabDS.Tables("tblFabricDetails").Rows(0)("Group1")) <> "" Then

                    .Row = 1
                    .Col = 2 + var
                    .Text = Format(Val(FabDS.Tables("tblCostingSummary").Rows(cntr)("Cons")), "#0.000")
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    .FontBold = True
                    .FontName = "verdana"
                    .FontSize = 7

                    .Row = 1
                    .Col = 2 + var + 1
                    .Text = Format(Val(FabDS.Tables("tblCostingSummary").Rows(cntr)("Rate")), "#0.000")
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    .FontBold = True
                    .FontName = "verdana"
                    .FontSize = 7
                    .Row = 1
                    .Col = 2 + var + 2
                    .Text = Format(Val(FabDS.Tables("tblCostingSummary").Rows(cntr)("Groups")), "#0.000")
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    .FontBold = True
                    .FontName = "verdana"
                    .FontSize = 7
                    ' The third column of each version is highlighted yellow.
                    .BackColor = Color.Yellow
                End If


                ' These style settings apply to whichever cell was selected last: the Groups cell
                ' if the block ran, or the row 0 header otherwise.
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .FontBold = True
                .FontName = "verdana"
                .FontSize = 7

                ' Same placement and source row as the Group1 block, run only when Group2 is
                ' named. The Group3 and Group4 blocks below work the same way.
                If Trim(FabDS.Tables("tblFabricDetails").Rows(0)("Group2")) <> "" Then

                    .Row = 1
                    .Col = 2 + var
                    .Text = Format(Val(FabDS.Tables("tblCostingSummary").Rows(cntr)("Cons")), "#0.000")
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    .FontBold = True
                    .FontName = "verdana"
                    .FontSize = 7
                    .Row = 1
                    .Col = 2 + var + 1
                    .Text = Format(Val(FabDS.Tables("tblCostingSummary").Rows(cntr)("Rate")), "#0.000")
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    .FontBold = True
                    .FontName = "verdana"
                    .FontSize = 7

                    .Row = 1
                    .Col = 2 + var + 2
                    .Text = Format(Val(FabDS.Tables("tblCostingSummary").Rows(cntr)("Groups")), "#0.000")
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    .FontBold = True
                    .FontName = "verdana"
                    .FontSize = 7
                    .BackColor = Color.Yellow
                End If
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .FontBold = True
                .FontName = "verdana"
                .FontSize = 7

                If Trim(FabDS.Tables("tblFabricDetails").Rows(0)("Group3")) <> "" Then

                    .Row = 1
                    .Col = 2 + var
                    .Text = Format(Val(FabDS.Tables("tblCostingSummary").Rows(cntr)("Cons")), "#0.000")
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    .FontBold = True
                    .FontName = "verdana"
                    .FontSize = 7
                    .Row = 1
                    .Col = 2 + var + 1
                    .Text = Format(Val(FabDS.Tables("tblCostingSummary").Rows(cntr)("Rate")), "#0.000")
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    .FontBold = True
                    .FontName = "verdana"
                    .FontSize = 7
                    .Row = 1
                    .Col = 2 + var + 2
                    .Text = Format(Val(FabDS.Tables("tblCostingSummary").Rows(cntr)("Groups")), "#0.000")
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    .FontBold = True
                    .FontName = "verdana"
                    .FontSize = 7
                    .BackColor = Color.Yellow
                End If
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .FontBold = True
                .FontName = "verdana"
                .FontSize = 7

                If Trim(FabDS.Tables("tblFabricDetails").Rows(0)("Group4")) <> "" Then

                    .Row = 1
                    .Col = 2 + var
                    .Text = Format(Val(FabDS.Tables("tblCostingSummary").Rows(cntr)("Cons")), "#0.000")
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    .FontBold = True
                    .FontName = "verdana"
                    .FontSize = 7
                    .Row = 1
                    .Col = 2 + var + 1
                    .Text = Format(Val(FabDS.Tables("tblCostingSummary").Rows(cntr)("Rate")), "#0.000")
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    .FontBold = True
                    .FontName = "verdana"
                    .FontSize = 7

                    .Row = 1
                    .Col = 2 + var + 2
                    .Text = Format(Val(FabDS.Tables("tblCostingSummary").Rows(cntr)("Groups")), "#0.000")
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    .FontBold = True
                    .FontName = "verdana"
                    .FontSize = 7
                    .BackColor = Color.Yellow
                End If

                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .FontBold = True
                .FontName = "verdana"
                .FontSize = 7
                ' Moves to the next version's three-column block.
                var += 3
            Next

        End With

    End Sub
    ''' <summary>
    ''' Sizes grdTrimDetails, writes one item caption per distinct Slno into column 1, and builds
    ''' three header columns per version (Cons, Rate, and "Initial" or "AmendN").
    ''' </summary>
    Private Sub DesignTrimsDtlGrid(ByVal TrimsDS As DataSet)

        Dim intVar As Integer
        Dim intHead As Integer = 0
        Dim strHead As String = ""
        intVar = 1
        Dim i As Integer
        Dim cnt As Integer
        With grdTrimDetails
            ' Tables with more than 10 value rows get one grid row per item (rows / version count)
            ' plus 3 spare rows. For example, 30 rows and 3 versions give 13 grid rows. A
            ' non-whole quotient is rounded when assigned.
            If Val(TrimsDS.Tables("tblTrimsDetailsvalues").Rows.Count) > 10 Then
                grdTrimDetails.MaxRows = (Val(TrimsDS.Tables("tblTrimsDetailsvalues").Rows.Count) / Val(TrimsDS.Tables("tblNoofAmends").Rows(0)(0))) + 3
            Else
                grdTrimDetails.MaxRows = 10
            End If

            ' A new caption row starts whenever Slno differs from the previous row's. Rows of the
            ' same item must therefore be adjacent, or the item gets a second caption.
            For i = 0 To TrimsDS.Tables("tblTrimsDetailsValues").Rows.Count - 1
                If strHead <> Trim(TrimsDS.Tables("tblTrimsDetailsValues").Rows(i).Item("Slno")) Then
                    intHead += 1
                    .Row = intHead
                    .Col = 1
                    .Text = Trim(TrimsDS.Tables("tblTrimsDetailsValues").Rows(i).Item("ItemDesc"))
                    .FontName = "Verdana"
                    .FontBold = True
                    .FontSize = 7

                End If
                strHead = Trim(TrimsDS.Tables("tblTrimsDetailsValues").Rows(i).Item("Slno"))
            Next

            .MaxCols = 1 + (((3) * (Val(TrimsDS.Tables("tblNoofAmends").Rows(0)(0)))))
            For cnt = 1 To Val(TrimsDS.Tables("tblNoofAmends").Rows(0)(0))
                .Row = 0
                ' intVar starts at 1 and grows by 3. So version 1 uses columns 2 to 4, version 2
                ' uses columns 5 to 7, and so on, matching LoadTrimsDetails.
                .Col = 1 + intVar
                .CellType = FPSpread.CellTypeConstants.CellTypeButton
                .TypeButtonText = "Cons"
                .FontName = "Verdana"
                .FontBold = True
                .FontSize = 7
                .TypeMaxEditLen = 12

                .Row = 0
                .Col = 1 + intVar + 1
                .CellType = FPSpread.CellTypeConstants.CellTypeButton
                .TypeButtonText = "Rate"
                .FontName = "Verdana"
                .FontBold = True
                .FontSize = 7
                .TypeMaxEditLen = 12

                .Row = 0
                .Col = 1 + intVar + 2
                .CellType = FPSpread.CellTypeConstants.CellTypeButton
                If cnt = 1 Then
                    .TypeButtonText = "Initial"
                Else
                    .TypeButtonText = "Amend" & cnt - 1
                End If
                .FontName = "Verdana"
                .FontBold = True
                .FontSize = 7
                .TypeMaxEditLen = 12
                intVar += 3
            Next
            ' Sets MaxCols again to the same 1 + 3 * n value.
            .MaxCols = 1 + (((3) * (Val(TrimsDS.Tables("tblNoofAmends").Rows(0)(0)))))
        End With
    End Sub

    ''' <summary>
    ''' Fills grdTrimDetails with each item's Cons, Rate and Cost_Dzn for every version, then adds
    ''' an allowance row with the version totals. Slno values are first rewritten in place as 1, 2,
    ''' 3 and so on, so that each item's grid row equals its new Slno.
    ''' </summary>
    Private Sub LoadTrimsDetails(ByVal TrimsDS As DataSet)
        Dim drdetail() As DataRow
        Dim drval() As DataRow
        Dim intcol As Integer = 1
        Dim i As Integer
        Dim rowcnt As Integer = 0
        Dim Repeat As Integer = 0
        Dim var As Integer = 0
        Dim dupval As Integer
        Dim strvariable As String
        With grdTrimDetails

            Dim intrw As Integer
            Dim intStartrw As Integer
            intStartrw = 0
            intrw = 1
            ' Renumbering starts from the first row's Slno, so the table must arrive ordered by
            ' Slno.
            intStartrw = Val(TrimsDS.Tables("tblTrimsDetailsValues").Rows(0).Item("SlNo"))
            ' Each rise in Slno starts the next number. For example, 4, 4, 7, 7, 9 becomes 1, 1,
            ' 2, 2, 3. A lower value does not rise, so it keeps the current number.
            For intGroup As Integer = 0 To TrimsDS.Tables("tblTrimsDetailsValues").Rows.Count - 1
                '' next slno start
                If Val(TrimsDS.Tables("tblTrimsDetailsValues").Rows(intGroup).Item("SlNo")) > intStartrw Then
                    intrw += 1
                    intStartrw = Val(TrimsDS.Tables("tblTrimsDetailsValues").Rows(intGroup).Item("SlNo"))
                End If
                TrimsDS.Tables("tblTrimsDetailsValues").Rows(intGroup).Item("SlNo") = intrw
            Next

            ' AcceptChanges commits the rewritten Slno values as the rows' current state before
            ' the Select calls below query them.
            TrimsDS.Tables("tblTrimsDetailsValues").AcceptChanges()

            ' drdetail holds the rows of the current item. Its length is added to i after each
            ' item so the loop knows how many rows are used up.
            drdetail = TrimsDS.Tables("tblTrimsDetailsValues").Select("Slno='" & 1 & "'")

            ' Each pass fills grid row intcol for one item. The Exit For below ends the loop once
            ' i, the running count of rows consumed, reaches the table's row count.
            For intHead1 As Integer = 0 To TrimsDS.Tables("tblTrimsDetailsValues").Rows.Count - 1 Step Val(drdetail.Length - 1)
                .Row = intcol

                intHead1 = intHead1 - 1
                rowcnt += 1
                For cnt As Integer = 0 To Val(TrimsDS.Tables("tblNoofAmends").Rows(0)(0) - 1)
                    .Col = 2 + Repeat

                    ' The Initial columns (cnt 0) are read from rows whose Amendno is 100. Version
                    ' cnt reads Amendno = cnt.
                    If cnt = 0 Then
                        drval = TrimsDS.Tables("tblTrimsDetailsValues").Select("Slno='" & intcol & "'" & " And Amendno='" & 100 & "'")
                        If drval.Length > 0 Then
                            .Text = Trim(drval(0)("Cons"))
                        Else
                            ' A version with no row for this item shows 0.000 instead of being
                            ' left blank.
                            .Text = Format(0, "#0.000")
                        End If
                    Else
                        dupval += 1
                        drval = TrimsDS.Tables("tblTrimsDetailsValues").Select("Slno='" & intcol & "'" & " And Amendno='" & cnt & "'")
                        If drval.Length > 0 Then
                            .Text = Trim(drval(0)("Cons"))
                        Else
                            .Text = Format(0, "#0.000")
                        End If
                        dupval -= 1

                    End If

                    .FontName = "Verdana"
                    .FontBold = True
                    .FontSize = 7
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    ' The second column of the version block holds Rate, found with the same Slno
                    ' and Amendno match as Cons.
                    .Col = 2 + Repeat + 1

                    If cnt = 0 Then
                        drval = TrimsDS.Tables("tblTrimsDetailsValues").Select("Slno='" & intcol & "'" & " And Amendno='" & 100 & "'")
                        If drval.Length > 0 Then
                            .Text = Trim(drval(0)("Rate"))
                        Else
                            .Text = Format(0, "#0.000")
                        End If

                    Else
                        dupval += 1
                        drval = TrimsDS.Tables("tblTrimsDetailsValues").Select("Slno='" & intcol & "'" & " And Amendno='" & cnt & "'")
                        If drval.Length > 0 Then
                            .Text = Trim(drval(0)("Rate"))
                        Else
                            .Text = Format(0, "#0.000")
                        End If
                        dupval -= 1

                    End If
                    .FontName = "Verdana"
                    .FontBold = True
                    .FontSize = 7
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                    ' The third column holds Cost_Dzn and is highlighted yellow, like the
                    ' version-total column in the fabric grid.
                    .Col = 2 + Repeat + 2
                    If cnt = 0 Then
                        drval = TrimsDS.Tables("tblTrimsDetailsValues").Select("Slno='" & intcol & "'" & " And Amendno='" & 100 & "'")
                        If drval.Length > 0 Then
                            .Text = Trim(drval(0)("Cost_Dzn"))
                        Else
                            .Text = Format(0, "#0.000")
                        End If

                    Else
                        dupval += 1
                        drval = TrimsDS.Tables("tblTrimsDetailsValues").Select("Slno='" & intcol & "'" & " And Amendno='" & cnt & "'")
                        If drval.Length > 0 Then
                            .Text = Trim(drval(0)("Cost_Dzn"))
                        Else
                            .Text = Format(0, "#0.000")
                        End If
                        dupval -= 1

                    End If
                    dupval = 0
                    .FontName = "Verdana"
                    .FontBold = True
                    .FontSize = 7
                    .BackColor = Color.Yellow
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                    ' Repeat shifts the next version three columns right. It is reset to 0 below
                    ' before each item.
                    Repeat += (3)
                    var += 1
                Next
                i += Val(drdetail.Length)
                intcol += 1
                dupval = 0

                ' Loads the rows of the next item (rowcnt + 1) so that its count is ready for the
                ' next addition to i.
                drdetail = TrimsDS.Tables("tblTrimsDetailsValues").Select("Slno='" & rowcnt + 1 & "'")
                If Val(TrimsDS.Tables("tblTrimsDetailsValues").Rows.Count) <= i Then
                    Exit For
                End If
                Repeat = 0
            Next

            ' The allowance row goes directly under the last item. Its caption shows
            ' Trims_Allowper from tblFactoryCostHeader as a percentage.
            .Row = intcol
            .Col = 1
            .Text = " Net TTL Allow( " & Val(TrimsDS.Tables("tblFactoryCostHeader").Rows(0)("Trims_Allowper")) & "% ) :"
            .FontName = "Verdana"
            .FontBold = True
            .FontSize = 7
            .ForeColor = Color.DarkRed
            dupval = 0
            strvariable = ""
            Dim tr As Integer = 0
            Dim x As Integer = 0

            ' The loop runs once per version. Only its first pass (cnt equal to n) is treated
            ' specially.
            For cnt As Integer = Val(TrimsDS.Tables("tblNoofAmends").Rows(0)(0)) To Val(TrimsDS.Tables("tblNoofAmends").Rows(0)(0)) * 2 - 1
                .Row = intcol
                'GroupFirst
                If Val(TrimsDS.Tables("tblNoofAmends").Rows(0)(0)) = cnt Then
                    ' Trims totals are the tblCostingSummary rows with Slno 2. The first version
                    ' uses Amendno 100, and later passes use dupval 1, 2 and so on.
                    drval = TrimsDS.Tables("tblCostingSummary").Select("Slno='" & 2 & "'" & " And Amendno='" & 100 & "'")
                    ' tr grows by 3, so the totals land in the Cost_Dzn columns: 4, 7, 10 and so
                    ' on.
                    .Col = 2 + tr + 2 ' Second Cost per dzn
                    strvariable = "Groups"
                    .Text = Trim(drval(0)(strvariable))
                Else
                    drval = TrimsDS.Tables("tblCostingSummary").Select("Slno='" & 2 & "'" & " And Amendno='" & dupval & "'")
                    .Col = 2 + tr + 2 ' Second Cost per dzn
                    strvariable = "Groups"
                    .Text = Trim(drval(0)(strvariable))

                End If
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .FontName = "Verdana"
                .FontBold = True
                .FontSize = 7
                .ForeColor = Color.DarkRed
                .BackColor = Color.Yellow

                dupval += 1
                tr += 3
                x += 1
            Next

        End With
    End Sub
    ''' <summary>
    ''' Sizes grdProcess, writes one process caption per distinct Slno into column 1, and builds one
    ''' header column per version: "Actual", then "Amend1", "Amend2" and so on.
    ''' </summary>
    Private Sub DesignProcessDtlGrid(ByVal ProcDS As DataSet)

        Dim intHead As Integer = 0
        Dim strHead As String = ""
        Dim i As Integer
        Dim cnt As Integer
        With grdProcess
            ' Uses the same row-count rule as the trims grid. For example, 24 rows and 4 versions
            ' give 6 + 3 = 9 grid rows.
            If Val(ProcDS.Tables("tblFactoryCostProcessDtl").Rows.Count) > 10 Then
                grdProcess.MaxRows = (Val(ProcDS.Tables("tblFactoryCostProcessDtl").Rows.Count) / Val(ProcDS.Tables("tblNoofAmends").Rows(0)(0))) + 3
            Else
                grdProcess.MaxRows = 10
            End If

            For i = 0 To ProcDS.Tables("tblFactoryCostProcessDtl").Rows.Count - 1
                If strHead <> Trim(ProcDS.Tables("tblFactoryCostProcessDtl").Rows(i).Item("SlNO")) Then
                    intHead += 1
                    .Row = intHead
                    .Col = 1
                    .Text = Trim(ProcDS.Tables("tblFactoryCostProcessDtl").Rows(i).Item("Process"))
                    .FontName = "Verdana"
                    .FontBold = True
                    .FontSize = 7
                End If
                strHead = Trim(ProcDS.Tables("tblFactoryCostProcessDtl").Rows(i).Item("SlNO"))
            Next

            ' One caption column plus a single Cost_Dzn column per version, so version cnt sits in
            ' column 1 + cnt.
            .MaxCols = 1 + (((1) * (Val(ProcDS.Tables("tblNoofAmends").Rows(0)(0)))))
            For cnt = 1 To Val(ProcDS.Tables("tblNoofAmends").Rows(0)(0))
                .Row = 0
                .Col = 1 + cnt
                .CellType = FPSpread.CellTypeConstants.CellTypeButton
                If cnt = 1 Then
                    .TypeButtonText = "Actual"
                Else
                    .TypeButtonText = "Amend" & cnt - 1
                End If
                .FontName = "Verdana"
                .FontBold = True
                .FontSize = 7
                .TypeMaxEditLen = 12
            Next
            .MaxCols = 1 + (((1) * (Val(ProcDS.Tables("tblNoofAmends").Rows(0)(0)))))
        End With
    End Sub

    ''' <summary>
    ''' Fills grdProcess with each process's Cost_Dzn per version, then adds an allowance row with
    ''' the version totals. It uses the same in-place Slno renumbering and row-consumption loop as
    ''' LoadTrimsDetails, but with one column per version.
    ''' </summary>
    Private Sub LoadProcessDetails(ByVal ProcDS As DataSet)
        Dim drdetail() As DataRow
        Dim drval() As DataRow
        Dim intcol As Integer = 1
        Dim i As Integer = 0
        Dim rowcnt As Integer = 0
        Dim dupval As Integer
        Dim strvariable As String

        With grdProcess

            Dim intrw As Integer
            Dim intStartrw As Integer
            intStartrw = 0
            intrw = 1
            ' Slno is renumbered exactly as in LoadTrimsDetails, so rows must arrive grouped and
            ' ascending by Slno.
            intStartrw = Val(ProcDS.Tables("tblFactoryCostProcessDtl").Rows(0).Item("SlNo"))
            For intGroup As Integer = 0 To ProcDS.Tables("tblFactoryCostProcessDtl").Rows.Count - 1
                '' next slno start
                If Val(ProcDS.Tables("tblFactoryCostProcessDtl").Rows(intGroup).Item("SlNo")) > intStartrw Then
                    intrw += 1
                    intStartrw = Val(ProcDS.Tables("tblFactoryCostProcessDtl").Rows(intGroup).Item("SlNo"))
                End If
                ProcDS.Tables("tblFactoryCostProcessDtl").Rows(intGroup).Item("SlNo") = intrw
            Next

            ProcDS.Tables("tblFactoryCostProcessDtl").AcceptChanges()

            drdetail = ProcDS.Tables("tblFactoryCostProcessDtl").Select("Slno='" & 1 & "'")

            For intHead1 As Integer = 0 To ProcDS.Tables("tblFactoryCostProcessDtl").Rows.Count - 1 Step Val(drdetail.Length - 1)
                .Row = intcol

                intHead1 = intHead1 - 1
                rowcnt += 1
                For cnt As Integer = 0 To Val(ProcDS.Tables("tblNoofAmends").Rows(0)(0) - 1)
                    ' Version cnt goes in column 2 + cnt, matching the headers from
                    ' DesignProcessDtlGrid.
                    .Col = 2 + cnt

                    If cnt = 0 Then
                        drval = ProcDS.Tables("tblFactoryCostProcessDtl").Select("Slno='" & intcol & "'" & " And Amendno='" & 100 & "'")
                        If drval.Length > 0 Then
                            .Text = Trim(drval(0)("Cost_Dzn"))
                        Else
                            .Text = Format(0, "#0.000")
                        End If

                    Else
                        ' dupval counts 1, 2 and so on across the later versions of one item, so
                        ' version cnt reads Amendno = cnt. The first version reads Amendno 100.
                        dupval += 1
                        drval = ProcDS.Tables("tblFactoryCostProcessDtl").Select("Slno='" & intcol & "'" & " And Amendno='" & dupval & "'")
                        If drval.Length > 0 Then
                            .Text = Trim(drval(0)("Cost_Dzn"))
                        Else
                            .Text = Format(0, "#0.000")
                        End If

                    End If
                    .FontName = "Verdana"
                    .FontBold = True
                    .FontSize = 7
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                Next
                ' Resetting dupval lets the next item start again at Amendno 1.
                dupval = 0
                i += Val(drdetail.Length)
                intcol += 1
                drdetail = ProcDS.Tables("tblFactoryCostProcessDtl").Select("Slno='" & rowcnt + 1 & "'")
                ' The loop ends once the rows consumed by all items reach the table's row count.
                If Val(ProcDS.Tables("tblFactoryCostProcessDtl").Rows.Count) <= i Then
                    Exit For
                End If
            Next

            .Row = intcol
            .Col = 1
            ' The allowance row sits under the last process and shows Process_Allowper from
            ' tblFactoryCostHeader.
            .Text = " Net TTL Allow( " & Val(ProcDS.Tables("tblFactoryCostHeader").Rows(0)("Process_Allowper")) & "% ) :"
            .FontName = "Verdana"
            .FontBold = True
            .FontSize = 7
            .ForeColor = Color.DarkRed
            dupval = 0
            strvariable = ""

            ' Runs once per version (cnt from 2n to 3n - 1). Totals are the tblCostingSummary rows
            ' with Slno 3.
            For cnt As Integer = Val(ProcDS.Tables("tblNoofAmends").Rows(0)(0)) * 2 To Val(ProcDS.Tables("tblNoofAmends").Rows(0)(0)) * 3 - 1
                .Row = intcol
                'GroupFirst
                If Val(ProcDS.Tables("tblNoofAmends").Rows(0)(0)) * 2 = cnt Then
                    ' The first version's total (Amendno 100) goes in column 2. A missing row
                    ' shows 0.000.
                    drval = ProcDS.Tables("tblCostingSummary").Select("Slno='" & 3 & "'" & " And Amendno='" & 100 & "'")
                    .Col = 2
                    If drval.Length > 0 Then
                        strvariable = "Groups"
                        .Text = Trim(drval(0)(strvariable))
                    Else
                        .Text = Format(0, "#0.000")
                    End If
                Else

                    drval = ProcDS.Tables("tblCostingSummary").Select("Slno='" & 3 & "'" & " And Amendno='" & dupval & "'")

                    ' Later versions go in column 2 + (cnt - 2n). With n = 3, cnt 7 and 8 land in
                    ' columns 3 and 4 and read Amendno 1 and 2.
                    .Col = 2 + cnt - Val(ProcDS.Tables("tblNoofAmends").Rows(0)(0)) * 2 ' Second Cost per dzn
                    If drval.Length > 0 Then
                        strvariable = "Groups"
                        .Text = Trim(drval(0)(strvariable))
                    Else
                        .Text = Format(0, "#0.000")
                    End If

                End If

                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .FontName = "Verdana"
                .ForeColor = Color.DarkRed
                .FontSize = 7
                .FontBold = True

                dupval += 1
            Next
        End With
    End Sub
    ''' <summary>
    ''' Empties all four grids, and also the header fields when withHeader is True. The header
    ''' fields are reset to the global company, with buyer, cost number, date, garment, style and
    ''' track-changes text blank.
    ''' </summary>
    Private Sub ClearText(Optional ByVal withHeader As Boolean = True)
        Dim RowCnt As Integer
        Dim ColCnt As Integer

        ' cmdExecute passes False so the chosen cost number survives. Load and Clear use True.
        If withHeader = True Then
            LabelTrackChanges.Tag = ""
            txtCompany.Text = gblCompDet.Company
            txtCompany.Tag = gblCompDet.CompanyId
            txtBuyer.Text = ""
            txtBuyer.Tag = ""
            txtcostNo.Text = ""
            txtcostNo.Tag = ""
            txtCostDt.Text = ""
            txtGarment.Text = ""
            txtGarment.Tag = ""
            txtStyle.Text = ""
        End If

        ' Dropping MaxRows to 0 before setting 20 removes the previous cost's rows, so the grid
        ' starts blank.
        grdFabDetails.MaxRows = 0
        grdFabDetails.MaxRows = 20

        grdTrimDetails.MaxRows = 0
        ' Trims and process grids go back to two columns. Their Design methods widen them again
        ' for the next cost.
        grdTrimDetails.MaxCols = 2
        grdTrimDetails.MaxRows = 20

        grdProcess.MaxRows = 0
        grdProcess.MaxCols = 2
        grdProcess.MaxRows = 20

        ' Clears the values under the two header rows in every version column before the column
        ' count is cut.
        For RowCnt = 2 To grdCostSummary.MaxRows
            For ColCnt = 2 To grdCostSummary.MaxCols
                grdCostSummary.Row = RowCnt
                grdCostSummary.Col = ColCnt
                grdCostSummary.Text = ""
            Next ColCnt
        Next RowCnt
        ' Keeps only the caption column and one version column. Retrive sets the real width on the
        ' next run.
        grdCostSummary.MaxCols = 2

    End Sub

    Private Sub txtcostNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcostNo.TextChanged

    End Sub

    ''' <summary>
    ''' True also clears the header selection, so the user must pick a cost again before Execute.
    ''' </summary>
    Private Sub cmdclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclear.Click
        ClearText(True)
    End Sub


    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the shared history fields (form id 38, a comment with cost number and style, type
    ''' "print", and the track-changes note) and then calls Common.SaveHistory to store them.
    ''' </summary>
    Private Sub HistorySave()
        Common.History_Form_Id = 38
        Common.History_Transaction_Comments = "Cost No: " & Trim(txtcostNo.Text) & " Style : " & Trim(txtStyle.Text)
        Common.History_Transaction_Type = "print"
        ' The track-changes note entered by the user is trimmed and cut to its first 200
        ' characters.
        Common.History_TrackChanges = Strings.Left(Trim(LabelTrackChanges.Tag), 200)
        Common.SaveHistory()
    End Sub
    Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        ' The entered note is kept in the label's Tag until HistorySave reads it. Cancel gives an
        ' empty string, and ClearText(True) resets it.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
    End Sub

    Private Sub frmFactorycostreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The default True starts the form with the global company filled in and every other field
        ' and grid empty.
        ClearText()
    End Sub
End Class
