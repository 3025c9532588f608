' Fills and reworks the two spread grids of the trim purchase order form. grdDetails holds detail
' lines loaded with order, style and trim columns, and grdOrder holds one summed line per trim for
' entering rates, allowances and quantities. FixRate fetches the ticked detail lines' trims into
' grdOrder and calls TotPoqty, which sums matching detail quantities into each order line and
' stores that total as a baseline. PostRate later pushes the edited rate, allowance and quantity
' back down to the matching detail lines and spreads any quantity change across them, then
' CalRevAllow turns the new quantities into allowance percentages. Rows in the two grids are
' matched by the column-5 tag, and a column-1 value of 1 marks a ticked row.
Imports System.Data
Imports System.Xml
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Reporting.WinForms
Imports Microsoft.Office.Interop
Partial Public Class frmTrimPurchaseOrder
    Inherits System.Windows.Forms.Form
#Region "Constants"
    ''' <summary>
    ''' Values run from 1 like spread column numbers: a selection column followed by two groups of
    ''' tax name, percentage and amount.
    ''' </summary>
    Private Enum TaxType
        COLSELECT = 1
        TAXNAME1 = 2
        TAXPER1 = 3
        TAXAMOUNT1 = 4
        TAXNAME2 = 5
        TAXPER2 = 6
        TAXAMOUNT2 = 7
    End Enum



#End Region
#Region "Details"
    ''' <summary>
    ''' Appends one grdDetails row per row of the first table in Ds without clearing the grid, so
    ''' existing lines stay above the new ones. PoSlNo is passed by value and incremented before
    ''' each row, so the serial tags start one above the value passed: passing 5 with three rows
    ''' tags them 6, 7 and 8, and the caller's variable is left unchanged. Always returns Nothing.
    ''' </summary>
    Private Function LoadItemDetailsGrid(ByVal grd As AxFPSpread.AxvaSpread, ByVal Ds As DataSet, Optional ByVal PoSlNo As Long = 0) As Object
        Dim rowindex As Integer
        Dim lstrdate As String
        Dim Period As Integer
        Dim Col10 As Boolean = False
        Dim I As Integer = 0
        Dim j As Integer
        For j = I To Ds.Tables(0).Rows.Count - 1
            PoSlNo += 1
            With Ds.Tables(0).Rows(j)
                grd.MaxRows = grd.MaxRows + 1
                rowindex = grd.MaxRows
                grd.Row = rowindex
                ' Column 1 starts ticked with the value 1. Most other cells keep a display text
                ' plus an id or flag in the cell tag for later code to read back, such as the trim
                ' id in column 5 that FixRate filters on.
                grd.Col = 1
                grd.Value = CStr(1)
                grd.CellTag = Trim(.Item("BudgetFlag"))
                grd.CellTag = Trim(.Item("BudgetFlag"))
                grd.Col = 2
                grd.Text = Trim(.Item("Ipono"))
                ' GetMaxPoslno and FixRate read this column-2 serial tag back to continue
                ' numbering.
                grd.CellTag = Val(PoSlNo)
                grd.Col = 3
                grd.Text = Trim(.Item("Orderno"))
                grd.CellTag = Val(.Item("OrderId"))

                grd.Col = 4
                grd.Text = Trim(.Item("Style")) & "/" & Trim(.Item("ArtNo"))
                grd.CellTag = Val(.Item("SpNo"))

                grd.Col = 5
                grd.Text = Trim(.Item("ItemCode"))

                grd.CellTag = Val(.Item("TrimId"))

                grd.Col = 6
                grd.Text = Trim(.Item("ItemType"))
                grd.CellTag = Trim(.Item("StockReq"))


                grd.Col = 8
                grd.Text = Trim(.Item("Content"))
                grd.CellTag = Trim(.Item("Approved"))

                ' Unapproved lines get column 1 changed to cell type 5 with the text NA instead of
                ' the tick value. Val of that text is 0, so every loop that checks for a tick
                ' skips the line.
                If Trim(.Item("Approved")) = "N" Then
                    grd.Col = 1
                    grd.CellType = 5
                    grd.Text = Trim("NA")
                End If

                grd.Col = 7
                grd.Text = Trim(.Item("ItemDesc"))
                grd.CellTag = Val(.Item("TypeID"))

                grd.Col = COLSIZE
                grd.Text = Trim(.Item("ItSize")) & "/" & Trim(.Item("GrSize"))
                grd.CellTag = Trim(.Item("GrSize"))

                grd.Col = 9
                grd.Text = Trim(.Item("ItColor")) & "/" & Trim(.Item("GrColor"))
                grd.CellTag = Trim(.Item("GrColor"))

                grd.Col = COLITSTYLE
                grd.Text = Trim(.Item("ItStyle"))

                grd.Col = COLRATE
                grd.Text = Val(.Item("Rate"))

                grd.Col = COLESTQTY
                grd.Text = Val(.Item("Estimate"))

                ' The total column and column 16 both start as the outstanding quantity, estimate
                ' minus ordered: an estimate of 500 with 320 ordered shows 180. Allowance and rate
                ' posting then change column 16 as the working quantity, while the total column
                ' keeps the required figure they compare against.
                grd.Col = COLTOTQTY
                grd.Text = Val(.Item("Estimate")) - Val(.Item("Ordered"))

                grd.Col = 16
                grd.Text = Val(.Item("Estimate")) - Val(.Item("Ordered"))
                grd.Col = COLSTOCK
                grd.Text = Val(.Item("NetStock"))

                grd.Col = COLUNIT
                grd.Text = Trim(.Item("Unit"))

                grd.Col = COLReqDt
                ' The date 01/01/1900 is treated as empty and shown blank.
                If Trim(.Item("TrimReqDt")) = "01/01/1900" Then
                    grd.Text = ""
                Else
                    grd.Text = Trim(.Item("TrimReqdt"))
                End If

                Dim lstrlockdate As String = Trim(.Item("ReqPurLockDt"))
                ' Locking applies only to users whose name does not contain "administrator", and
                ' only when the add option is not selected. TrimPoLockDays is read for the form's
                ' company, or for the global company when lblCompany.Tag is not positive, and here
                ' it only switches the check on. When it is above zero and the line's lock date is
                ' earlier than gDate, column 1 becomes a red "Locked" text and the line counts as
                ' unticked.
                If InStr(LCase(gblUserName), "administrator") = 0 And OptAdd.Checked = False Then
                    Period = CInt(Trim(gblParameterValue("TrimPoLockDays", IIf(Val(lblCompany.Tag) > 0, Val(lblCompany.Tag), Val(gblCompDet.CompanyId)))))
                    If Period > 0 Then
                        If lstrlockdate <> "01/01/1900" Then
                            If DateDiff(DateInterval.Day, CDate(lstrlockdate), CDate(gDate)) > 0 Then
                                grd.Row = grd.Row
                                grd.Col = 1
                                grd.CellType = 5
                                grd.Text = "Locked"
                                grd.ForeColor = Color.Red
                                Col10 = True
                            End If
                        End If
                    End If
                End If
            End With
        Next
        Return Nothing
    End Function
#End Region
    ''' <summary>
    ''' Hides the serial, order and style columns plus the estimate, total and amount columns in
    ''' grdOrder by setting their widths to zero; the cells keep their values and tags.
    ''' </summary>
    Public Sub HideColumn()
        With grdOrder
            .ColWidth(2) = 0
            .ColWidth(3) = 0
            .ColWidth(4) = 0
            .ColWidth(COLESTQTY) = 0
            .ColWidth(COLTOTQTY) = 0
            .ColWidth(COLAMT) = 0
        End With
    End Sub
    Private Sub lblFixRate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFixRate.Click
        FixRate()
    End Sub
    ''' <summary>
    ''' Does nothing when grdDetails is empty or no line is ticked. The ticked lines' column-5 tags
    ''' are joined into an IN filter: ticked trims 12 and 15 give " And T.TrimId in (12,15)". One
    ''' summed row per trim is then fetched through the web service, with its pending quantity,
    ''' stock and average rate. A query error is shown in a message box and ends the method, and an
    ''' empty result leaves grdOrder untouched.
    ''' </summary>
    Sub FixRate()
        If grdDetails.MaxRows = 0 Then Exit Sub
        Dim strSql As String
        Dim fxmlDoc As XmlDocument
        Dim InvD As New WovenServ.WovenService
        fxmlDoc = New XmlDocument()
        Dim dsShow As New DataSet
        Dim strItemlist As String
        Dim strItemQ As String

        For j As Integer = 1 To grdDetails.MaxRows
            grdDetails.Row = j
            grdDetails.Col = 1
            If Val(grdDetails.Text) = 1 Then
                grdDetails.Col = 5
                strItemlist += Val(grdDetails.CellTag) & ","
            End If

        Next
        If Len(strItemlist) <> 0 Then
            strItemlist = Mid(strItemlist, 1, Len(strItemlist) - 1)
            strItemQ = " And T.TrimId in (" & Trim(strItemlist) & ")"
        Else
            Exit Sub
        End If


        StrQuery = " Select T.Type as ItemType,T.ItemCode,T.ItemDesc,T.ItColor,T.ItSize,T.ItStyle,T.Unit,Sum(S.Estimate)-Sum(S.Ordered) as PoQty,Sum(T.StockQty)+Sum(T.OpStock) as Stock,Avg(T.Rate) as Rate,T.TrimId From QryTrimmst as T,tblTrimSpec as S where T.TrimId=S.TrimId " & strItemQ & " Group by T.Type,T.ItemCode,T.ItemDesc,T.ItColor,T.ItSize,T.ItStyle,T.Unit,T.TrimId"

        Try
            strSql = InvD.ExecuteQuery(StrQuery).OuterXml
            fxmlDoc.LoadXml(strSql)
            dsShow = cnvtToDs(fxmlDoc)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

        If dsShow.Tables.Count = 0 Then Exit Sub
        If dsShow.Tables(0).Rows.Count = 0 Then Exit Sub
        ' The serial seed comes from the last grid row's column-2 tag, not the highest tag that
        ' GetMaxPoslno would return.
        If grdDetails.MaxRows <> 0 Then
            grdDetails.Row = grdDetails.MaxRows
            grdDetails.Col = 2
            lngPoSlNo = Val(grdDetails.CellTag)
        End If

        ' grdOrder is cleared before loading, the group is tagged "FixRate" and the filter is kept
        ' in CmdAdd.Tag. TotPoqty must run after LoadItemGrid because it fills the quantity, rate,
        ' date and baseline tags that PostRate relies on.
        grdOrder.MaxRows = 0
        GRPOrder.BringToFront()
        GRPOrder.Tag = "FixRate"
        CmdAdd.Tag = Trim(strItemQ)
        Combine(True)
        HideColumn()
        LoadItemGrid(grdOrder, dsShow, lngPoSlNo)
        TotPoqty()

    End Sub
    ''' <summary>
    ''' For each ticked grdOrder line, copies its allowance and rate to every ticked detail line
    ''' with the same column-5 tag, skipping values of zero or less, then spreads a changed
    ''' column-16 quantity over those lines. PostRate reads two tags that TotPoqty writes: the
    ''' column-16 tag holds the stored total, and the rate cell's tag holds the line count. TotPoqty
    ''' must therefore have run since the grid was loaded.
    ''' </summary>
    Private Sub PostRate()
        For I As Integer = 1 To grdOrder.MaxRows
            Dim Rate As Double = 0
            Dim Alloww As Double
            Dim Ratee As Double
            Dim SpNo As Long
            Dim CurQty As Double
            grdOrder.Row = I
            grdOrder.Col = 1
            If Val(grdOrder.Text()) = 1 Then
                grdOrder.Col = 5
                SpNo = Val(grdOrder.CellTag)
                grdOrder.Col = COLALLOW
                Alloww = Val(grdOrder.Text)
                grdOrder.Col = COLRATE
                Ratee = Val(grdOrder.Text)
                Rate = Val(grdOrder.CellTag)
                grdOrder.Col = 16
                Dim CurrentQty As Double = 0
                Dim GrossQty As Double = 0
                For A As Integer = 1 To grdDetails.MaxRows
                    grdDetails.Row = A
                    grdDetails.Col = 1
                    If Val(grdDetails.Text) = 1 Then
                        grdDetails.Col = 5
                        If Val(SpNo) = Val(grdDetails.CellTag) Then
                            grdDetails.Row = A
                            If Val(Alloww) > 0 Then
                                grdDetails.Col = COLALLOW
                                grdDetails.Text = Format(Val(Alloww), "#0.000")
                            End If
                            If Val(Ratee) > 0 Then
                                grdDetails.Col = COLRATE
                                grdDetails.Text = Format(Val(Ratee), "#0.000")
                            End If
                            grdOrder.Col = 16
                            grdOrder.Row = I
                            GrossQty = Val(grdOrder.Text)

                            ' Lines change only when the edited quantity differs from the stored
                            ' total. With a nonzero count, each line is scaled in proportion and
                            ' rounded to a whole number: lines of 60 and 40 under a total of 100
                            ' edited to 110 give a difference of 10 and become 66 and 44. With a
                            ' zero count, the line takes the edited total less what earlier lines
                            ' received, rounded up. A stored total of zero leaves the line
                            ' unscaled.
                            If Val(grdOrder.CellTag) <> GrossQty Then
                                Dim difff As Double = 0
                                Dim currentrr As Double = 0

                                grdOrder.Col = 16
                                grdOrder.Row = I
                                difff = System.Math.Round(Val(grdOrder.Text) - Val(grdOrder.CellTag), 2)
                                grdDetails.Row = A
                                grdDetails.Col = 16
                                currentrr = Val(grdDetails.Text)

                                If Rate > 0 Then
                                    If Val(grdOrder.CellTag) <> 0 Then
                                        currentrr = System.Math.Round(currentrr + currentrr / Val(grdOrder.CellTag) * difff, 0)
                                    End If
                                    CurrentQty = CurrentQty + currentrr
                                ElseIf Rate = 0 Then
                                    currentrr = Ceiling(GrossQty - CurrentQty)
                                End If
                                currentrr = System.Math.Round(currentrr, 2)
                                grdDetails.SetText(16, A, currentrr.ToString)
                            End If
                        End If
                    End If

                Next
            End If
        Next

        ' Allowance percentages are rebuilt from the new quantities before the totals are
        ' recalculated.
        CalRevAllow()
        CalcTotal()

    End Sub
    ''' <summary>
    ''' For ticked detail lines whose column-16 text differs from its tag, derives the allowance
    ''' from how far the working quantity exceeds the required total. A total of 100 with a working
    ''' quantity of 110 gives (110-100)/100*100 = 10.00. When the working quantity is not above the
    ''' total, or the total is zero, the allowance cell keeps its value.
    ''' </summary>
    Private Sub CalRevAllow()
        Dim ReallAllow As Double
        Dim Diff As Double
        Dim DiffP As Double
        Dim Tot As Double
        Dim Actual As Double
        For j As Integer = 1 To grdDetails.MaxRows
            grdDetails.Row = j
            grdDetails.Col = 1
            If Val(grdDetails.Text) = 1 Then
                grdDetails.Col = COLTOTQTY
                Tot = Val(grdDetails.Text)
                grdDetails.Col = 16
                Actual = Val(grdDetails.Text)
                If Val(grdDetails.Text) <> Val(grdDetails.CellTag) Then
                    If Actual > Tot AndAlso Tot <> 0 Then
                        Diff = Actual - Tot
                        DiffP = Format(Val(Diff / Tot * 100), "#0.00")
                        grdDetails.Row = j
                        grdDetails.Col = COLALLOW
                        grdDetails.Text = Format(Val(DiffP), "#0.00")
                        grdDetails.Col = COLTOTQTY
                        grdDetails.Text = Format(Val(Tot), "#0.00")
                    End If
                End If

            End If
        Next
    End Sub
    ''' <summary>
    ''' Applies each row's allowance percentage, whether the row is ticked or not. The percentage is
    ''' taken of the displayed total and added to the total cell's tag value, and the result, to two
    ''' decimals, is written to both the total and column 16. With a total of 200, a tag of 200 and
    ''' 5 percent, both become 210.00.
    ''' </summary>
    Private Sub AllowCalc()
        Dim Diff As Double = 0
        Dim DiffP As Double
        Dim Actual As Double = 0
        Dim Tot As Double = 0

        For j As Integer = 1 To grdDetails.MaxRows
            DiffP = 1
            With grdDetails
                .Row = j
                .Col = COLALLOW
                DiffP = Val(.Text)
                .Col = COLTOTQTY
                Actual = Val(.Text)
                Diff = Actual * (DiffP / 100)
                .Col = COLTOTQTY
                Actual = Val(.CellTag)
                Actual = Format(Val(Actual) + Val(Diff), "#0.00")
                .Col = COLTOTQTY
                .Text = Format(Val(Actual), "#0.00")
                .Col = 16
                .Text = Format(Val(Actual), "#0.00")
                Tot = Format(Val(.Text), "#0.00")
            End With
        Next
    End Sub
    ''' <summary>
    ''' For each ticked grdOrder line, sums column 16 of the ticked detail lines with the same
    ''' column-5 tag. The sum goes into column 16 both as text and as a tag to three decimals, and
    ''' that tag is the baseline PostRate compares the edited quantity with. The rate is written
    ''' only when nonzero. Rate, Cnt and ReqDt get no fresh value per order line, so VB carries them
    ''' over from one line to the next: Cnt, stored in the rate cell's tag, keeps growing across
    ''' lines. grdDetails.Tag ends up holding the last matched quantity.
    ''' </summary>
    Private Sub TotPoqty()
        Dim ReqDt As String = Nothing
        For i As Integer = 1 To grdOrder.MaxRows
            Dim PoQty As Double
            Dim SpNo As Long
            Dim Rate As Double
            Dim Cnt As Long
            grdOrder.Row = i
            grdOrder.Col = 1
            If Val(grdOrder.Text) = 1 Then
                grdOrder.Col = 5
                SpNo = Val(grdOrder.CellTag)
                PoQty = 0
                For j As Integer = 1 To grdDetails.MaxRows
                    grdDetails.Row = j
                    grdDetails.Col = 1
                    ' Only ticked lines are counted here, the same lines rate posting changes. Rate
                    ' and required date end up with the value of the last matching line.
                    If Val(grdDetails.Text) = 1 Then
                        grdDetails.Col = 5
                        If Val(SpNo) = Val(grdDetails.CellTag) Then
                            grdDetails.Row = j
                            grdDetails.Col = COLRATE
                            Rate = Val(grdDetails.Text)
                            grdDetails.Col = 16
                            grdDetails.Tag = Val(grdDetails.Text)
                            PoQty += Val(grdDetails.Text)
                            grdDetails.Col = COLReqDt
                            ReqDt = Trim(grdDetails.Text)
                            Cnt += 1


                        End If
                    End If
                Next
                grdOrder.Row = i
                grdOrder.Col = COLReqDt
                grdOrder.Text = Trim(ReqDt)
                If Rate <> 0 Then
                    grdOrder.Col = COLRATE
                    grdOrder.Text = Format(Val(Rate), "#0.000")
                End If

                grdOrder.Col = 16
                grdOrder.Text = Format(Val(PoQty), "#0.000")

                grdOrder.CellTag = Format(Val(PoQty), "#0.000")
                grdOrder.Col = COLRATE
                grdOrder.CellTag = Val(Cnt)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns the highest column-2 serial tag over all detail rows, ticked or not, or 0 for an
    ''' empty grid. The form-level lngPoSlNo that FixRate sets is not touched, because the local
    ''' variable of the same name hides it.
    ''' </summary>
    Public Function GetMaxPoslno() As Long
        Dim lngPoSlNo As Long
        Dim MaxPosNo As Integer = 0
        Dim i As Integer

        For i = 1 To grdDetails.MaxRows
            grdDetails.Row = i
            grdDetails.Col = 2
            Dim PosNo As Integer = Val(grdDetails.CellTag)
            If MaxPosNo < PosNo Then MaxPosNo = PosNo
        Next
        lngPoSlNo = MaxPosNo
        Return lngPoSlNo
    End Function
    ''' <summary>
    ''' Emptying the unit box also clears the ids held in txtUnit.Tag and lblGoods.Tag, so a removed
    ''' unit leaves no stale id behind.
    ''' </summary>
    Private Sub txtUnit_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUnit.KeyUp
        If Len(Me.txtUnit.Text) = 0 Then
            txtUnit.Tag = ""
            lblGoods.Tag = ""
        End If

    End Sub

    ''' <summary>
    ''' Type "P" reads an account from tblgenmst by AccID; any other type reads a company from
    ''' tblcompanyMst. Only the first row is used. Its name is followed by each non-blank address
    ''' part after a comma, and the pin code gets the prefix "Pin code-", so a name, one address
    ''' line and a city with pin give "name,addr1,city,Pin code-pin".
    ''' </summary>
    Private Sub RetrieveSup(ByVal lngcompanyID As Long, ByVal Type As String)
        Dim InvD As New WovenServ.WovenService
        Dim ds As New DataSet
        Dim strSql As String
        Dim StrQ As String
        Dim strAddress As String
        Dim dr As DataRow
        If Type = "P" Then
            StrQ = " Select AccName as company,addr1,addr2,Addr3,Area,city,Country,Pincode  from tblgenmst where AccID= " & Val(lngcompanyID)
        Else
            StrQ = " select company,addr1,addr2,Addr3,Area,city,Country,Pincode  from tblcompanyMst where companyID=" & Val(lngcompanyID)
        End If

        strSql = InvD.ExecuteQuery(Trim(StrQ)).OuterXml
        ds = GetDataSet(strSql, "")
        If ds.Tables.Count > 0 Then
            dr = ds.Tables(0).Rows(0)
            strAddress = Trim(dr.Item("Company"))
            If Len(Trim(dr.Item("Addr1"))) > 0 Then strAddress += "," & Trim(dr.Item("Addr1"))
            If Len(Trim(dr.Item("addr2"))) > 0 Then strAddress += "," & Trim(dr.Item("Addr2"))
            If Len(Trim(dr.Item("Addr3"))) > 0 Then strAddress += "," & Trim(dr.Item("Addr3"))
            If Len(Trim(dr.Item("Area"))) > 0 Then strAddress += "," & Trim(dr.Item("Area"))
            If Len(Trim(dr.Item("City"))) > 0 Then strAddress += "," & Trim(dr.Item("City"))
            If Len(Trim(dr.Item("Country"))) > 0 Then strAddress += "," & Trim(dr.Item("Country"))
            If Len(Trim(dr.Item("PinCode"))) > 0 Then strAddress += ",Pin code-" & Trim(dr.Item("Pincode"))
            txtSupp.Text = Trim(strAddress)
        End If
    End Sub
    ''' <summary>
    ''' Opens the vendor search limited to account types T, P, S, O and U, starting from the current
    ''' supplier text. The chosen id goes into txtSupp.Tag, and RetrieveSup then replaces the chosen
    ''' name in the box with the name plus the address.
    ''' </summary>
    Private Sub GoodsSupp()
        Dim StrCondition As String
        Dim objGblSearch As New clsGblSearch
        Dim AccM As New clsGblSearch.GenMasterType
        StrCondition += " And AccType in ('T','P','S','O','U')"
        AccM = objGblSearch.GeneralMaster(StrCondition, "Vendor Help", Trim(txtSupp.Text))
        txtSupp.Text = Trim(AccM.AccName)
        txtSupp.Tag = Val(AccM.AccId)
        RetrieveSup(Val(txtSupp.Tag), "P")
    End Sub

    ''' <summary>
    ''' F2 in the supplier box opens the vendor search; other keys pass through unchanged.
    ''' </summary>
    Private Sub txtSupp_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSupp.KeyDown
        Select Case e.KeyCode
            Case Keys.F2 : GoodsSupp()
        End Select

    End Sub
    Private Sub cboSource_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSource.SelectedIndexChanged

    End Sub

    Private Sub lblPoNo__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPoNo_.Click

    End Sub

End Class
