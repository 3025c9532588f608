' Finds an existing trim purchase order and fills a spread grid with its requirement lines.
' TrimPOHelp builds an SQL condition from the form's current filters and passes it to a search
' helper. When the user picks an order, it copies the header values into the controls, then calls
' RetBank and Retrieve_Edit. LoadGrid adds one grid row for each dataset row that still has
' quantity left to order, keeping hidden keys in cell tags and marking rows past their lock date.
' It then calls chkApproved, which makes every cell of an unapproved row read-only. The focus
' handlers change box colours and clear error marks.
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmTrimPurchaseOrder
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Grid column indexes used by LoadGrid; columns 1 to 10 and 16 are set by literal numbers
    ''' instead, and column 16 gets a second copy of the total quantity.
    ''' </summary>
    Private Const COLITSTYLE As Integer = 11
    Private Const COLSTOCK As Integer = 12
    Private Const COLESTQTY As Integer = 13
    Private Const COLALLOW As Integer = 14
    Private Const COLTOTQTY As Integer = 15
    Private Const COLUNIT As Integer = 17
    Private Const COLRATE As Integer = 18
    Private Const COLAMT As Integer = 19
    Private Const COLReqDt As Integer = 20
    Private Sub TrimPOHelp()
        Dim CondStr As String
        ' Lookup runs only when OpType is empty; any other value jumps straight to the exit label.
        If Not OpType = "" Then GoTo EventExitSub
        ' CondStr starts as Nothing, which VB's & treats as an empty string, so each filter adds
        ' its own leading " And" for the search helper to append. A Tag of "SPROCESS" keeps orders
        ' with a nonzero ProcPoNo; any other tag keeps only those where it is zero.
        If Me.Tag = "SPROCESS" Then
            CondStr = CondStr & "  And H.ProcPoNo <> 0"
        Else : CondStr = CondStr & "  And H.ProcPoNo = 0 "
        End If
        ' Company and vendor filters apply only when the tag holds a nonzero numeric id; an empty
        ' or non-numeric tag gives Val 0 and adds no filter.
        If Not Val(lblCompany.Tag) = 0 Then
            CondStr = CondStr & " And C.CompanyID = " & Val(lblCompany.Tag)
        End If
        If Not Val(txtVendor.Tag) = 0 Then
            CondStr = CondStr & " And H.VendorId = " & Val(txtVendor.Tag)
        End If
        ' The fabric option maps to PoType 'R'; every other choice searches for 'C'.
        If OptFabric.Checked = True Then
            CondStr = CondStr & " And H.PoType = 'R'"
        Else : CondStr = CondStr & " And H.PoType = 'C'"
        End If
        With New clsGblSearch
            ' The helper gets the typed PO text and the condition, and returns an object whose Ret
            ' flag says whether a record was picked.
            With .TrimsPOHelp(Trim(txtPoNo.Text), CondStr, True)
                If .Ret = True Then
                    txtPoNo.Text = Trim(.PurNo)
                    ' Text properties hold display values while Tag properties hold numeric ids
                    ' that later lookups read through Val.
                    txtPoNo.Tag = Val(.PONO)
                    txtPoDT.Text = Trim(.PoDt)
                    txtPoDT.Tag = Trim(.PoDt)
                    txtDelDt.Text = Trim(.DelDt)
                    txtCurr.Text = Trim(.Curr)
                    txtVendor.Text = Trim(.Vendor)
                    txtVendor.Tag = Val(.vendorId)
                    lblCompany.Text = Trim(.Company)
                    lblCompany.Tag = Val(.CompanyId)
                    cboSource.Text = Trim(.Source)
                    ' Only 'R' and 'C' move the radio buttons; any other stored code leaves the
                    ' current selection as it was.
                    If Trim(.PoType) = "R" Then
                        OptFabric.Checked = True
                    ElseIf Trim(.PoType) = "C" Then
                        optCombined.Checked = True
                    End If
                    If Trim(.PurType) = "R" Then
                        optRegular.Checked = True
                    ElseIf Trim(.PurType) = "C" Then
                        OptAdd.Checked = True
                    End If
                    ' Bank details and line details are loaded only after every header field is
                    ' set, with the PO id taken from the tag just assigned; the number box is then
                    ' disabled for the loaded order.
                    RetBank()
                    Retrieve_Edit(Val(txtPoNo.Tag))
                    txtPoNo.Enabled = False
                End If
            End With
        End With
EventExitSub:
        Exit Sub
    End Sub

    Private Sub txtPoNo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPoNo.GotFocus
        ' Focused box is tinted pale green and set back to white on leaving.
        txtPoNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtPoNo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPoNo.LostFocus
        txtPoNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub txtIpoNo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIpoNo.GotFocus
        txtIpoNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub
    Private Sub txtCurr_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCurr.GotFocus
        txtCurr.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    ''' <summary>
    ''' Leaving either date box clears any error mark shown by DisposeError.
    ''' </summary>
    Private Sub txtDelDt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDelDt.LostFocus
        DisposeError()
    End Sub

    Private Sub txtPoDT_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPoDT.LostFocus
        DisposeError()
    End Sub

    ''' <summary>
    ''' Adds rows to grd without clearing it, reading table 0 of Ds (intI is never assigned, so it
    ''' stays 0). PoSlNo seeds the serial counter written into column 2's tag.
    ''' </summary>
    Private Function LoadGrid(ByVal grd As AxFPSpread.AxvaSpread, ByVal Ds As DataSet, Optional ByVal PoSlNo As Long = 0)
        Dim intI As Short, Lock As Boolean = False, ValAlloc As Double, lngRow As Long, lngj As Long
        Dim lngSlno As Long = PoSlNo, Msg As String, intDays As Integer, strLckDt As String
        ' Allowance is cleared before any row is read, and this same value is written to the
        ' allowance column of each row.
        gblPoAllow = 0
        Try
            ' With an item type chosen, only rows whose TypeID matches it are considered;
            ' otherwise every row in the table is.
            If Not Val(txtItem.Tag) = 0 Then
                For lngj = 0 To Ds.Tables(intI).Rows.Count - 1
                    With Ds.Tables(intI).Rows(lngj)
                        If Val(txtItem.Tag) = Val(.Item("TypeID")) Then
                            ValAlloc = 0
                            ' Serial counter goes up here for each row checked and again for each
                            ' row added. With PoSlNo 0 and the first row added, the stored serial
                            ' is 2.
                            lngSlno = lngSlno + 1
                            If Not Val(gblPoAllow) = 0 Then
                                ValAlloc = (Val(.Item("Estimate")) * Val(gblPoAllow)) / 100
                            End If
                            ' Remaining quantity is estimate plus allowance minus ordered, rounded
                            ' to two decimals through Format. For example, estimate 100 with a 5
                            ' percent allowance gives 5, and ordered 60 then leaves 45.00.
                            ValAlloc = Format((Val(.Item("Estimate")) + Val(ValAlloc) - Val(.Item("Ordered"))), "#0.00")
                            ' Rows with nothing left are skipped unless additional purchase
                            ' (OptAdd) is selected, which loads them even at zero or below.
                            If Val(ValAlloc) > 0 Or OptAdd.Checked = True Then
                                grd.MaxRows = grd.MaxRows + 1
                                grd.Row = grd.MaxRows
                                grd.Col = 7 : grd.Col = COLTOTQTY : grd.Text = Val(ValAlloc)
                                grd.Col = 16 : grd.Text = Val(ValAlloc)
                                lngSlno = lngSlno + 1
                                ' Column 1 starts ticked in this item-filtered branch; its tag
                                ' carries the budget flag.
                                grd.Col = 1 : grd.Value = 1
                                grd.CellTag = Trim(.Item("BudgetFlag"))
                                grd.Col = 2 : grd.Text = Val(.Item("IpoNo"))    ''IPONO 
                                grd.CellTag = Val(lngSlno)                      ''SLNO
                                grd.Col = 3 : grd.Text = Trim(.Item("OrderNo"))
                                grd.Col = 4 : grd.Text = Trim(.Item("Style"))
                                grd.Col = 5 : grd.Text = Trim(.Item("ItemCode"))
                                grd.CellTag = Trim(.Item("TrimId"))

                                grd.Col = 6 : grd.Text = Trim(.Item("ItemType"))
                                grd.CellTag = Trim(.Item("StockReq"))
                                grd.Col = 7 : grd.Text = Trim(.Item("ItemDesc"))
                                grd.CellTag = Val(.Item("TypeID"))
                                grd.Col = 8 : grd.Text = Trim(.Item("Content"))
                                grd.CellTag = Trim(.Item("Approved"))
                                ' Unapproved rows get a static "NA" in column 1 in place of the
                                ' tick box.
                                If Trim(.Item("Approved")) = "N" Then
                                    grd.Col = 1
                                    grd.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                                    grd.Text = Trim("NA")
                                End If
                                grd.Col = 9 : grd.Text = Trim(.Item("ItColor")) & "/" & Trim(.Item("GrColor"))
                                grd.Col = 10 : grd.Text = Trim(.Item("ItSize")) & "/" & Trim(.Item("GrSize"))
                                grd.Col = COLITSTYLE : grd.Text = Trim(.Item("ItStyle"))
                                grd.Col = COLSTOCK : grd.Text = Trim(.Item("NetStock"))
                                grd.Col = COLESTQTY : grd.Text = Val(.Item("Estimate"))
                                grd.Col = COLALLOW : grd.Text = Val(gblPoAllow)
                                grd.Col = COLUNIT : grd.Text = Trim(.Item("Unit"))


                                grd.Col = COLRATE : grd.Text = Trim(.Item("Rate"))
                                grd.Col = COLAMT
                                ' Cell tags on columns 3, 4, 6, 9 and 10 keep order id, spec
                                ' number, stock requirement, garment colour and garment size for
                                ' later reads. The displayed text of 9 and 10 joins item and
                                ' garment values with "/".
                                grd.Col = 9 : grd.CellTag = Trim(.Item("GrColor"))
                                grd.Col = 6 : grd.CellTag = Trim(.Item("StockReq"))
                                grd.Col = 10 : grd.CellTag = Trim(.Item("GrSize"))
                                grd.Col = 3 : grd.CellTag = Val(.Item("OrderId"))
                                grd.Col = 4 : grd.CellTag = Val(.Item("SpNo"))
                                ' A stored date of 01/01/1900 is treated as no date and shown
                                ' blank.
                                grd.Col = COLReqDt : If Trim(.Item("TrimReqDt")) = "01/01/1900" Then
                                    grd.Text = ""
                                Else : grd.Text = Trim(.Item("TrimReqdt"))
                                End If

                                '''Poupdatelockdate
                                strLckDt = Trim(.Item("ReqPurLockDt"))
                                ' Lock checking is skipped when the user name contains
                                ' "administrator" (any case) and for additional purchases.
                                If InStr(LCase(gblUserName), "administrator") = 0 And Not OptAdd.Checked Then
                                    ' Lock days come from the form's company, or from the global
                                    ' company when no company is set on the form.
                                    intDays = Trim(gblParameterValue("TrimPoLockDays", IIf(Val(lblCompany.Tag) > 0, Val(lblCompany.Tag), Val(gblCompDet.CompanyId))))
                                    ' A zero or negative parameter turns locking off; a positive
                                    ' value only switches the check on and is not used in the date
                                    ' comparison.
                                    If intDays > 0 Then
                                        If Not strLckDt = "01/01/1900" Then
                                            ' A row locks once the current date gDate is at least
                                            ' one day past the lock date. For example, lock date
                                            ' 10 March and gDate 11 March give 1, so column 1
                                            ' becomes a red static "Locked".
                                            If DateDiff(DateInterval.Day, CDate(strLckDt), CDate(gDate)) > 0 Then
                                                grd.Row = grd.Row
                                                grd.Col = 1
                                                grd.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                                                grd.Text = "Locked"
                                                grd.ForeColor = Color.Red
                                                Lock = True
                                            End If
                                        End If
                                    End If
                                End If

                            End If
                        End If
                    End With
                Next lngj

            Else
                ' Same fill as above for all rows, except that column 1 starts unticked and column
                ' 5 shows item code and user code joined by "/".
                For lngj = 0 To Ds.Tables(intI).Rows.Count - 1
                    With Ds.Tables(intI).Rows(lngj)
                        ValAlloc = 0
                        lngSlno = lngSlno + 1
                        If Not Val(gblPoAllow) = 0 Then
                            ValAlloc = (Val(.Item("Estimate")) * Val(gblPoAllow)) / 100
                        End If
                        ValAlloc = Format((Val(.Item("Estimate")) + Val(ValAlloc) - Val(.Item("Ordered"))), "#0.00")
                        If Val(ValAlloc) > 0 Or OptAdd.Checked = True Then
                            grd.MaxRows = grd.MaxRows + 1
                            grd.Row = grd.MaxRows
                            grd.Col = COLTOTQTY : grd.Text = Val(ValAlloc)
                            grd.Col = 16 : grd.Text = Val(ValAlloc)
                            lngSlno = lngSlno + 1
                            grd.Col = 1 : grd.Value = 0
                            grd.CellTag = Trim(.Item("BudgetFlag"))
                            grd.Col = 2 : grd.Text = Val(.Item("IpoNo"))    ''IPONO 
                            grd.CellTag = Val(lngSlno)                      ''SLNO
                            grd.Col = 3 : grd.Text = Trim(.Item("OrderNo"))
                            grd.Col = 4 : grd.Text = Trim(.Item("Style"))
                            grd.Col = 5 : grd.Text = Trim(.Item("ItemCode")) & "/" & Trim(.Item("UserCode"))
                            grd.CellTag = Trim(.Item("TrimId"))
                            grd.Col = 6 : grd.Text = Trim(.Item("ItemType"))
                            grd.CellTag = Trim(.Item("StockReq"))
                            grd.Col = 7 : grd.Text = Trim(.Item("ItemDesc"))
                            grd.CellTag = Val(.Item("TypeID"))
                            grd.Col = 8 : grd.Text = Trim(.Item("Content"))
                            grd.CellTag = Trim(.Item("Approved"))
                            If Trim(.Item("Approved")) = "N" Then
                                grd.Col = 1
                                grd.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                                grd.Text = Trim("NA")
                            End If
                            grd.Col = 9 : grd.Text = Trim(.Item("ItColor")) & "/" & Trim(.Item("GrColor"))
                            grd.Col = 10 : grd.Text = Trim(.Item("ItSize")) & "/" & Trim(.Item("GrSize"))
                            grd.Col = COLITSTYLE : grd.Text = Trim(.Item("ItStyle"))
                            grd.Col = COLSTOCK : grd.Text = Trim(.Item("NetStock"))
                            grd.Col = COLESTQTY : grd.Text = Val(.Item("Estimate"))
                            grd.Col = COLALLOW : grd.Text = Val(gblPoAllow)
                            grd.Col = COLUNIT : grd.Text = Trim(.Item("Unit"))


                            grd.Col = COLRATE : grd.Text = Trim(.Item("Rate"))
                            grd.Col = COLAMT
                            grd.Col = 9 : grd.CellTag = Trim(.Item("GrColor"))
                            grd.Col = 6 : grd.CellTag = Trim(.Item("StockReq"))
                            grd.Col = 10 : grd.CellTag = Trim(.Item("GrSize"))
                            grd.Col = 3 : grd.CellTag = Val(.Item("OrderId"))
                            grd.Col = 4 : grd.CellTag = Val(.Item("SpNo"))
                            grd.Col = COLReqDt : If Trim(.Item("TrimreqDt")) = "01/01/1900" Then
                                grd.Text = ""
                            Else : grd.Text = Trim(.Item("TrimReqdt"))
                            End If
                            ''POUPDATELOCKDATE
                            strLckDt = Trim(.Item("ReqPurLockDt"))
                            If InStr(LCase(gblUserName), "administrator") = 0 And Not OptAdd.Checked Then
                                intDays = Trim(gblParameterValue("TrimPoLockDays", IIf(Val(lblCompany.Tag) > 0, Val(lblCompany.Tag), Val(gblCompDet.CompanyId))))
                                If intDays > 0 Then
                                    If Not strLckDt = "01/01/1900" Then
                                        If DateDiff(DateInterval.Day, CDate(strLckDt), CDate(gDate)) > 0 Then
                                            grd.Row = grd.Row
                                            grd.Col = 1
                                            grd.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                                            grd.Text = "Locked"
                                            grd.ForeColor = Color.Red
                                            Lock = True
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End With
                Next lngj
            End If
        Catch ex As Exception
            ' Any error while filling shows its message and stops the loop; rows already added
            ' stay in the grid.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
        ' Expiry notice appears only for fabric orders and only if at least one row was locked.
        If OptFabric.Checked = True And Lock = True Then
            Msg = "Sorry  " & gblUserName & " , this Purchase Order Entry Period is Expired, Pls Contact Administrator"
            MsgBox(Msg, MsgBoxStyle.Information, Me.Text & " -  Entry Period Expired")
        End If
        ' Runs on grdDetails, whatever grid was passed in.
        chkApproved()
    End Function


    ''' <summary>
    ''' Rows whose column 8 tag is "N" (copied from Approved by LoadGrid) have every column made
    ''' static text, so none of their cells accept input.
    ''' </summary>
    Private Sub chkApproved()


        Dim intx As Integer, inty As Integer
        For intx = 1 To grdDetails.MaxRows
            grdDetails.Row = intx
            grdDetails.Col = 8
            If Trim(grdDetails.CellTag) = Trim("N") Then
                For inty = 1 To grdDetails.MaxCols
                    ' Row is set again inside the column loop together with Col, so each CellType
                    ' change applies to the cell at (intx, inty).
                    grdDetails.Row = intx
                    grdDetails.Col = inty
                    grdDetails.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                Next inty
            End If
        Next intx
    End Sub


End Class
