' Builds text-mode trim receipt printouts for the receipt whose id is in txtGrNo.Tag, and drives
' the purchase-order lookup that fills the receipt form. Both print routines fetch a DataSet from
' the WovenService web service and rebuild it from XML with GetDataSet. They then lay out one
' DosPrint object: a two-column header box from tables 0 and 1, receipt details, an item table
' from table 2 with one summed column, and a signature block. The object goes to PS.Process, and
' the routine repeats while it reports Reopen. TrimPOHelp filters and picks a PO, then in New mode
' calls RetrieveNew, which relies on the TrimRecAllow value TrimPOHelp has just set.
Option Strict Off
Option Explicit On
Partial Public Class frmTrimReceipt
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Prints the receipt from the FabGenRecPrint web method, called with the receipt id and the
    ''' fixed flag "T"; its item table always uses a single six-column layout.
    ''' </summary>
    Private Sub PrintTrimGenReceipt()
        Dim Reopen As Boolean
        Reopen = True
        Try
            ' Each pass fetches fresh data and builds a new DosPrint, so a reopened print reflects
            ' the current database rather than the previous pass.
            While Reopen
                Dim Cnt As Integer
                Dim objWeb As WovenServ.WovenService
                Dim ConStr As String
                Dim ds As DataSet
                Dim strXMl As String
                Dim objDosPrint As DosPrint

                Cursor = Cursors.WaitCursor
                objWeb = New WovenServ.WovenService
                ds = New DataSet
                ' Val turns a missing or non-numeric Tag into 0, so the call still goes ahead and
                ' the failure, if any, shows up when row 0 is read below.
                strXMl = objWeb.FabGenRecPrint(Val(txtGrNo.Tag), "T").OuterXml
                ds = GetDataSet(strXMl, "")
                objDosPrint = New DosPrint
                objDosPrint.LeftMargin = 1
                objDosPrint.TopMargin = 1
                objDosPrint.BottomMargin = 1
                objDosPrint.PageHeight = 72
                objDosPrint.AllowPageNo = True
                objDosPrint.PageWidth = 76
                ' 76 columns wide and 72 lines high, with 1 as the left, top and bottom margin.
                objDosPrint.PrintHeader("Trim Receipt", objDosPrint.PageWidth, DosPrint.Align.Centre, " ")
                objDosPrint.NewLine()
                ' Two 36-character columns, 72 characters in all, which fits inside the
                ' 76-character page after the left margin; long values wrap within their column.
                objDosPrint.TableColumnCount = 2
                objDosPrint.AllColumnWidth = 36
                objDosPrint.AllColumnWrap = True
                objDosPrint.AllColumnAlignment = DosPrint.Align.Left
                objDosPrint.Tab(objDosPrint.LeftMargin)
                objDosPrint.PrintTableTopBorder()
                objDosPrint.NewLine()
                objDosPrint.Tab(objDosPrint.LeftMargin)
                ' Row 0 of table 0 holds the company fields for the left column and the vendor
                ' fields for the right, so each PrintItem line pairs one company value with its
                ' vendor counterpart.
                With ds.Tables(0).Rows(0)
                    objDosPrint.PrintItem(New String() {Trim(ds.Tables(0).Rows(0)("Company")), Trim(.Item("Vendor"))})
                    objDosPrint.NewLine()
                    objDosPrint.Tab(objDosPrint.LeftMargin)
                    objDosPrint.PrintItem(New String() {Trim(ds.Tables(0).Rows(0)("CAddr1")) & "," & Trim(ds.Tables(0).Rows(0)("CAddr2")), Trim(.Item("VAddr1")) & "," & Trim(.Item("VAddr2"))})
                    objDosPrint.NewLine()
                    objDosPrint.Tab(objDosPrint.LeftMargin)
                    objDosPrint.PrintItem(New String() {Trim(ds.Tables(0).Rows(0)("CArea")), Trim(.Item("VArea"))})
                    objDosPrint.NewLine()
                    objDosPrint.Tab(objDosPrint.LeftMargin)
                    objDosPrint.PrintItem(New String() {Trim(ds.Tables(0).Rows(0)("CCity")) & " : " & Trim(ds.Tables(0).Rows(0)("CPin")), Trim(.Item("VCity")) & " : " & Trim(.Item("VPin"))})
                    objDosPrint.NewLine()
                    objDosPrint.Tab(objDosPrint.LeftMargin)
                    objDosPrint.PrintItem(New String() {Trim(ds.Tables(0).Rows(0)("CState")), Trim(.Item("VState"))})
                    objDosPrint.NewLine()
                    objDosPrint.Tab(objDosPrint.LeftMargin)
                    objDosPrint.PrintItem(New String() {"Ph. No. : " & Trim(ds.Tables(0).Rows(0)("CTel")), "Ph. No.: " & Trim(.Item("VTel"))})
                    objDosPrint.NewLine()
                    objDosPrint.Tab(objDosPrint.LeftMargin)
                    ' Table 1 row 0 supplies the receiving location, which has only a left cell;
                    ' the single-space right cell keeps the box two columns wide.
                    objDosPrint.PrintItem(New String() {"Goods Recieved in : " & Trim(ds.Tables(1).Rows(0)("Company")), " "})
                    objDosPrint.NewLine()
                    objDosPrint.Tab(objDosPrint.LeftMargin)
                    objDosPrint.PrintItem(New String() {Trim(ds.Tables(1).Rows(0)("CAddr1")) & "," & Trim(ds.Tables(1).Rows(0)("CArea")), " "})
                    objDosPrint.NewLine()
                    objDosPrint.Tab(objDosPrint.LeftMargin)
                    ' The header box ends here; the detail lines below use _PrintItem and
                    ' PrintString instead of the boxed table.
                    objDosPrint.CloseTable()
                    objDosPrint.NewLine()
                    objDosPrint.Tab(objDosPrint.LeftMargin)
                    ' CDate turns the stored dates into Date values before they are concatenated,
                    ' so they print in the format of the current culture.
                    objDosPrint._PrintItem(New String() {"Supp Dc.No./DC.Date : " & Trim(.Item("DCNO")) & "/" & CDate(.Item("DcDt")), "GRN No./Date : " & Trim(.Item("RecNO")) & "/" & CDate(.Item("RecDt"))})
                    objDosPrint.NewLine()
                    objDosPrint.Tab(objDosPrint.LeftMargin)
                    objDosPrint._PrintItem(New String() {"PO. NO./Date : " & Trim(.Item("PurNO")) & "/" & CDate(.Item("PoDt")), ""})
                    objDosPrint.NewLine()
                    objDosPrint.Tab(objDosPrint.LeftMargin)
                    ' Remarks are split at 75 characters. A 100-character remark prints characters
                    ' 1–75 here, then "-" plus characters 76–100 on the next line; the whole
                    ' remainder always goes on that one extra line.
                    objDosPrint.PrintString("Remarks : " & Microsoft.VisualBasic.Left(Trim(.Item("Remarks")), 75))
                    If Len(Trim(.Item("Remarks"))) > 75 Then
                        objDosPrint.NewLine()
                        objDosPrint.Tab(objDosPrint.LeftMargin)
                        objDosPrint.PrintString("-" & Mid(Trim(.Item("Remarks")), 76))
                    End If
                End With
                objDosPrint.NewLine()
                ' Table 2 holds the item lines. Alignment, the indexed per-column values, wrapping
                ' and decimals must all be set before PrintTable, which uses them.
                objDosPrint.Table = ds.Tables(2)
                objDosPrint.ColumnAlignment(4) = DosPrint.Align.Right
                objDosPrint.ColumnAlignment(5) = DosPrint.Align.Right
                objDosPrint(0) = COLUNIT
                objDosPrint(1) = 12
                objDosPrint(2) = 6
                objDosPrint(3) = 12
                objDosPrint(4) = 7
                objDosPrint(5) = 7
                objDosPrint.ColumnWrap(0) = True
                objDosPrint.ColumnDecimalDigits(4) = 3
                ' Column 4 is the only summed field. InsertSummary, called after PrintTable,
                ' writes its right-aligned total.
                objDosPrint.SummaryFields = New Integer() {4}
                objDosPrint.PrintTable()
                objDosPrint.InsertSummary(DosPrint.Align.Right)
                objDosPrint.NewLine()
                objDosPrint.Tab(objDosPrint.LeftMargin)
                ' The receiving user comes from the logged-in user details, not from the fetched
                ' data.
                objDosPrint.PrintString("Goods Received By : " & Trim(gblUserDet.strUserName), objDosPrint.PageWidth, DosPrint.Align.Left, " ")
                objDosPrint.NewLine()
                objDosPrint.Tab(objDosPrint.LeftMargin)
                objDosPrint.NewLine()
                objDosPrint.Tab(objDosPrint.LeftMargin)
                objDosPrint.PrintString("Receive Material By ", objDosPrint.PageWidth, DosPrint.Align.Left, " ")
                objDosPrint.NewLine()
                objDosPrint.Tab(objDosPrint.LeftMargin)
                objDosPrint.NewLine()
                objDosPrint.Tab(objDosPrint.LeftMargin)
                ' PageWidth/3 and PageWidth*2/3 give fractional widths of about 25.3 and 50.7,
                ' which together span the 76-character page.
                objDosPrint.PrintString("Signature ", objDosPrint.PageWidth / 3, DosPrint.Align.Left, " ")
                objDosPrint.PrintString("Authorised Signatory", objDosPrint.PageWidth * 2 / 3, DosPrint.Align.Right, " ")
                ' The page is ended explicitly only when ChkFixed is unchecked.
                If Not ChkFixed.Checked Then objDosPrint.EndPage()
                ' PS.Process receives the finished layout, and the DosPrint object then reports
                ' through Reopen whether the loop should build and process it again.
                PS.Process(objDosPrint)
                Reopen = objDosPrint.Reopen
                Cursor = Cursors.Default
            End While
        Catch ex As Exception
            ' Any failure, such as an empty table or a missing column, resets the cursor, shows
            ' the message and leaves the loop, so nothing is retried.
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Prints the receipt from the KTrimRecPrint stored procedure. Its item table switches between
    ''' two column layouts depending on chkItemWise.
    ''' </summary>
    Private Sub PrintTrimReceipt()
        Dim Reopen As Boolean
        Dim Cnt As Integer
        Dim objWeb As WovenServ.WovenService
        Dim ds As DataSet
        Dim objDosPrint As DosPrint
        Dim param As WovenServ.SqlParameter
        Dim param1 As WovenServ.SqlParameter
        ' Params(1) declares a two-element array, indexes 0 and 1, one for each procedure
        ' parameter.
        Dim Params(1) As WovenServ.SqlParameter
        Reopen = True
        Try
            While Reopen
                Dim ConStr As String
                Dim drow As DataRow
                Dim strXMl As String

                Cursor = Cursors.WaitCursor
                objWeb = New WovenServ.WovenService
                ds = New DataSet
                param = New WovenServ.SqlParameter
                param1 = New WovenServ.SqlParameter
                ' @RecNo is sent as Int32 and @ItemWise as the string "T" or "F". The procedure
                ' returns different table 2 columns for each flag, which is why the layout below
                ' branches on the same checkbox.
                param.ParameterName = "@RecNo"
                param.DbType = WovenServ.DbType.Int32
                param.Value = Val(txtGrNo.Tag)

                param1.ParameterName = "@ItemWise"
                param1.DbType = WovenServ.DbType.String
                If chkItemWise.Checked = True Then
                    param1.Value = "T"
                Else
                    param1.Value = "F"
                End If
                Params(0) = param
                Params(1) = param1
                strXMl = objWeb.FillDatasetFromProcedure("KTrimRecPrint", Params).OuterXml
                ds = GetDataSet(strXMl, "")
                objDosPrint = New DosPrint
                objDosPrint.LeftMargin = 1
                objDosPrint.TopMargin = 1
                objDosPrint.BottomMargin = 1
                objDosPrint.PageHeight = 72
                objDosPrint.AllowPageNo = True
                objDosPrint.PageWidth = 76
                objDosPrint.PrintHeader("Trim Receipt", objDosPrint.PageWidth, DosPrint.Align.Centre, " ")
                objDosPrint.NewLine()
                objDosPrint.TableColumnCount = 2
                objDosPrint.AllColumnWidth = 36
                objDosPrint.AllColumnWrap = True
                objDosPrint.AllColumnAlignment = DosPrint.Align.Left
                objDosPrint.Tab(objDosPrint.LeftMargin)
                objDosPrint.PrintTableTopBorder()
                objDosPrint.NewLine()
                objDosPrint.Tab(objDosPrint.LeftMargin)
                ' drow caches row 0 of table 0 for the vendor and receipt fields, while the
                ' company fields still index the same row directly.
                drow = ds.Tables(0).Rows(0)
                objDosPrint.PrintItem(New String() {Trim(ds.Tables(0).Rows(0)("Company")), Trim(drow.Item("Vendor"))})
                objDosPrint.NewLine()
                objDosPrint.Tab(objDosPrint.LeftMargin)
                objDosPrint.PrintItem(New String() {Trim(ds.Tables(0).Rows(0)("CAddr1")) & "," & Trim(ds.Tables(0).Rows(0)("CAddr2")), Trim(drow.Item("VAddr1")) & "," & Trim(drow.Item("VAddr2"))})
                objDosPrint.NewLine()
                objDosPrint.Tab(objDosPrint.LeftMargin)
                objDosPrint.PrintItem(New String() {Trim(ds.Tables(0).Rows(0)("CArea")), Trim(drow.Item("VArea"))})
                objDosPrint.NewLine()
                objDosPrint.Tab(objDosPrint.LeftMargin)
                objDosPrint.PrintItem(New String() {Trim(ds.Tables(0).Rows(0)("CCity")) & " : " & Trim(ds.Tables(0).Rows(0)("CPin")), Trim(drow.Item("VCity")) & " : " & Trim(drow.Item("VPin"))})
                objDosPrint.NewLine()
                objDosPrint.Tab(objDosPrint.LeftMargin)
                objDosPrint.PrintItem(New String() {Trim(ds.Tables(0).Rows(0)("CState")), Trim(drow.Item("VState"))})
                objDosPrint.NewLine()
                objDosPrint.Tab(objDosPrint.LeftMargin)
                objDosPrint.PrintItem(New String() {"Ph. No. : " & Trim(ds.Tables(0).Rows(0)("CTel")), "Ph. No.: " & Trim(drow.Item("VTel"))})
                objDosPrint.NewLine()
                objDosPrint.Tab(objDosPrint.LeftMargin)
                objDosPrint.PrintItem(New String() {"Goods Recieved in : " & Trim(ds.Tables(1).Rows(0)("Company")), " "})
                objDosPrint.NewLine()
                objDosPrint.Tab(objDosPrint.LeftMargin)
                objDosPrint.PrintItem(New String() {Trim(ds.Tables(1).Rows(0)("CAddr1")) & "," & Trim(ds.Tables(1).Rows(0)("CArea")), " "})
                objDosPrint.NewLine()
                objDosPrint.Tab(objDosPrint.LeftMargin)
                objDosPrint.CloseTable()
                objDosPrint.NewLine()
                objDosPrint.Tab(objDosPrint.LeftMargin)
                objDosPrint._PrintItem(New String() {"Supp Dc.No./DC.Date : " & Trim(drow.Item("DCNO")) & "/" & CDate(drow.Item("DcDt")), "GRN No./Date : " & Trim(drow.Item("RecNO")) & "/" & CDate(drow.Item("RecDt"))})
                objDosPrint.NewLine()
                objDosPrint.Tab(objDosPrint.LeftMargin)
                ' Unlike the other print routine, this one reads the PO number from PONO and adds
                ' an IPONO value in the right cell.
                objDosPrint._PrintItem(New String() {"PO. NO./Date : " & Trim(drow.Item("PONO")) & "/" & CDate(drow.Item("PoDt")), "IPONO : " & Trim(drow.Item("IPONO"))})
                objDosPrint.NewLine()
                objDosPrint.Tab(objDosPrint.LeftMargin)
                objDosPrint.PrintString("Remarks : " & Microsoft.VisualBasic.Left(Trim(drow.Item("Remarks")), 75))
                If Len(Trim(drow.Item("Remarks"))) > 75 Then
                    objDosPrint.NewLine()
                    objDosPrint.Tab(objDosPrint.LeftMargin)
                    objDosPrint.PrintString("-" & Mid(Trim(drow.Item("Remarks")), 76))
                End If
                objDosPrint.NewLine()
                objDosPrint.Tab(objDosPrint.LeftMargin)
                drow = Nothing
                objDosPrint.NewLine()
                objDosPrint.Table = ds.Tables(2)

                ' In the item-wise layout column 4 is the summed field with 3 decimals.
                If chkItemWise.Checked = True Then
                    objDosPrint.ColumnAlignment(4) = DosPrint.Align.Right
                    objDosPrint.ColumnAlignment(5) = DosPrint.Align.Right
                    objDosPrint(0) = 18
                    objDosPrint(1) = 7
                    objDosPrint(2) = 18
                    objDosPrint(3) = 7
                    objDosPrint(4) = 7
                    objDosPrint(6) = 6
                    objDosPrint.ColumnWrap(0) = True
                    objDosPrint.ColumnDecimalDigits(4) = 3
                    objDosPrint.SummaryFields = New Integer() {4}
                Else
                    ' The other layout has one more leading column, headed "Style/ArtNo", so each
                    ' setting shifts one index right: the summed 3-decimal field becomes column 5,
                    ' and wrapping moves to column 1.
                    objDosPrint.ColumnAlignment(5) = DosPrint.Align.Right
                    objDosPrint.ColumnAlignment(6) = DosPrint.Align.Right
                    objDosPrint.ColumnHeader(0) = "Style/ArtNo"
                    objDosPrint(0) = COLUNIT
                    objDosPrint(1) = 12
                    objDosPrint(2) = 6
                    objDosPrint(3) = 12
                    objDosPrint(4) = 7
                    objDosPrint(5) = 7
                    objDosPrint(7) = 6
                    objDosPrint.ColumnWrap(1) = True
                    objDosPrint.ColumnDecimalDigits(5) = 3
                    objDosPrint.SummaryFields = New Integer() {5}
                End If
                ' PrintTable and InsertSummary run after either branch, so whichever SummaryFields
                ' was chosen gets totalled.
                objDosPrint.PrintTable()
                objDosPrint.InsertSummary(DosPrint.Align.Right)


                objDosPrint.NewLine()
                objDosPrint.Tab(objDosPrint.LeftMargin)
                objDosPrint.PrintString("Goods Received By : " & Trim(gblUserDet.strUserName), objDosPrint.PageWidth, DosPrint.Align.Left, " ")
                objDosPrint.NewLine()
                objDosPrint.Tab(objDosPrint.LeftMargin)
                objDosPrint.NewLine()
                objDosPrint.Tab(objDosPrint.LeftMargin)
                objDosPrint.PrintString("Receive Material By ", objDosPrint.PageWidth, DosPrint.Align.Left, " ")
                objDosPrint.NewLine()
                objDosPrint.Tab(objDosPrint.LeftMargin)
                objDosPrint.NewLine()
                objDosPrint.Tab(objDosPrint.LeftMargin)
                objDosPrint.PrintString("Signature ", objDosPrint.PageWidth / 3, DosPrint.Align.Left, " ")
                objDosPrint.PrintString("Authorised Signatory", objDosPrint.PageWidth * 2 / 3, DosPrint.Align.Right, " ")
                ' This print tail is identical to the other routine: the page ends only when
                ' ChkFixed is unchecked, then the layout is processed and Reopen decides whether
                ' to loop.
                If Not ChkFixed.Checked Then objDosPrint.EndPage()
                PS.Process(objDosPrint)
                Reopen = objDosPrint.Reopen
                Cursor = Cursors.Default
            End While
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Clicking the label opens the vendor lookup.
    ''' </summary>
    Private Sub Label1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label1.Click
        VendorHelp()
    End Sub

    ''' <summary>
    ''' Builds a filter of " And ..." fragments from the form state and opens the trims PO search
    ''' with it. On a pick it copies the PO onto the form and either loads its outstanding lines or
    ''' moves focus to the receipt number.
    ''' </summary>
    Private Sub TrimPOHelp()
        Dim WhereCnd As String
        ' WhereCnd starts as Nothing, which VB concatenates as an empty string. Every fragment
        ' begins with " And", so the result is a chain of extra conditions.
        If Val(txtVendor.Tag) <> 0 Then WhereCnd = WhereCnd & " And G.AccId = " & Val(txtVendor.Tag)
        If Val(lblCompany.Tag) <> 0 Then WhereCnd = WhereCnd & " And H.CompanyID=" & Val(lblCompany.Tag)

        ' The receipt allowance percentage is read for the company on the form, falling back to
        ' the global company when none is set. It is stored in TrimRecAllow for RetrieveNew to
        ' use.
        If Val(lblCompany.Tag) <> 0 Then
            TrimRecAllow = gblParameterValue("TrimRecAllow", Val(lblCompany.Tag))
        Else
            TrimRecAllow = gblParameterValue("TrimRecAllow", gblCompDet.CompanyId)
        End If
        If OpType = "New" Then
            If ChkRecAllow.Checked = True Then
                ' Outstanding quantity with the allowance: nQty 100, RetQty 0, Damage 0, allowance
                ' 5 and Received 103 give 100 + 100*0.05 - 103 = 2 > 0, so the PO is still listed.
                ' Without the allowance, 100 - 103 = -3 excludes it.
                WhereCnd = WhereCnd & " And (((D.nQty +D.RetQty+D.Damage)+(D.nQty* " & TrimRecAllow / 100 & ")) - D.Received) > 0"
            Else
                WhereCnd = WhereCnd & " And (D.nQty +D.RetQty+D.Damage)- D.Received > 0"
            End If
        Else
            ' For any OpType other than "New", only POs with something already received are
            ' offered.
            WhereCnd = WhereCnd & " And D.Received > 0"
        End If
        ' The first checked option wins. Regular and Combined exclude process POs (ProcPoNo=0),
        ' Process matches only ProcPoNo<>0, and with none checked no type filter is added.
        If OptRegular.Checked = True Then
            WhereCnd = WhereCnd & " And PoType='R' and ProcPoNo=0"
        ElseIf optCombined.Checked = True Then
            WhereCnd = WhereCnd & " And PoType='C' And ProcPoNo=0"
        ElseIf OptGrey.Checked = True Then
            WhereCnd = WhereCnd & " And PoType='P'"
        ElseIf OptGeneral.Checked = True Then
            WhereCnd = WhereCnd & " And POType='G'"
        ElseIf OptProcess.Checked = True Then
            WhereCnd = WhereCnd & " And ProcPoNo<>0"
        End If
        Dim objGblSearch As New clsGblSearch
        Dim strGblSearch As clsGblSearch.TrimPOType
        ' The current PO text is passed along with the filter as the starting search value.
        strGblSearch = objGblSearch.RecTrimsPOHelp(Trim(txtPoNo.Text), WhereCnd)
        ' Ret is true only when a PO was chosen. Otherwise the form is left unchanged.
        If strGblSearch.Ret = True Then
            txtPoNo.Text = Trim(strGblSearch.PurNo)
            ' Tags hold the numeric ids, with Val giving 0 for blanks. The ids written here feed
            ' the vendor and company filters and the allowance lookup on the next call.
            txtPoNo.Tag = Val(strGblSearch.PONO)
            txtPoDt.Text = Trim(strGblSearch.PoDt)
            txtReqdelDt.Text = Trim(strGblSearch.DelDt)
            txtVendor.Text = Trim(strGblSearch.Vendor)
            txtVendor.Tag = Val(strGblSearch.vendorId)
            lblCompany.Text = Trim(strGblSearch.Company)
            lblCompany.Tag = Val(strGblSearch.CompanyId)
            If Trim(strGblSearch.PoType) = "R" Then
            ElseIf Trim(strGblSearch.PoType) = "C" Then
            End If
            objGblSearch = Nothing
            strGblSearch = Nothing
            ' In New mode the PO's lines are loaded and the grid gets focus at cell (1,1).
            ' Otherwise focus moves to the receipt number for selecting an existing receipt.
            If OpType = "New" Then
                RetrieveNew(Val(txtPoNo.Tag))
                grdDetails.SetActiveCell(1, 1)
                grdDetails.Focus()
            Else
                txtGrNo.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads the receivable lines of one PO into the grid. The allowance it sends is the
    ''' TrimRecAllow value set by TrimPOHelp, so it must run after that lookup.
    ''' </summary>
    Private Sub RetrieveNew(ByVal lngPONo As Long)
        Dim objWeb As WovenServ.WovenService
        Dim Cnt As Integer
        objWeb = New WovenServ.WovenService
        Dim CTyp As String
        Dim ds As New DataSet, strXml As String
        ' The type code follows the PO-type options; the Process option also sends "C".
        If OptRegular.Checked Then
            CTyp = "R"
        ElseIf optCombined.Checked Then
            CTyp = "C"
        ElseIf OptGrey.Checked Then
            CTyp = "P"
        ElseIf OptGeneral.Checked Then
            CTyp = "G"
        ElseIf OptProcess.Checked Then
            CTyp = "C"
        End If
        ' The allowance is sent only when ChkRecAllow is checked, otherwise 0, matching the filter
        ' TrimPOHelp used to offer the PO.
        If ChkRecAllow.Checked = True Then
            strXml = objWeb.TrimRecNew(lngPONo, CTyp, Val(TrimRecAllow)).OuterXml
        Else
            strXml = objWeb.TrimRecNew(lngPONo, CTyp, 0).OuterXml
        End If
        ' The web method returns XML, which GetDataSet rebuilds into a DataSet for LoadGrid.
        ds = GetDataSet(strXml, "")
        LoadGrid(ds)
    End Sub
End Class
