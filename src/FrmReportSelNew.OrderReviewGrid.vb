Imports System.Data.SqlClient
Imports FPSpreadADO
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data

Partial Public Class FrmReportSelNew
    Inherits System.Windows.Forms.Form

    Private Sub LoadOrderReview()
        Dim ds As New DataSet
        Dim strQuery As String
        Dim x As String
        Dim WS As New WovenServ.WovenService
        Dim xmldoc As New System.Xml.XmlDocument
        Dim objSqlParameter As New WovenServ.SqlParameter
        Dim objSqlParameters() As WovenServ.SqlParameter

        ' Every fragment begins with " and", so the condition sent to the procedure starts with
        ' "and" after trimming. A Tag of 0 or blank adds no filter.
        If Val(txtCompany.Tag) > 0 Then
            strQuery += " and Q.CompanyId=" & txtCompany.Tag
        End If
        If Val(txtBuyerName.Tag) > 0 Then
            strQuery += " and Q.BuyerId=" & txtBuyerName.Tag
        Else
            ' This value follows "in" directly, so it must already be a parenthesised list.
            strQuery += " and Q.BuyerId in " & gblUserDet.strBuyerIds
        End If
        If Val(TxtGarment.Tag) > 0 Then
            strQuery += " and GarmentId=" & TxtGarment.Tag
        End If
        If Val(TxtSeason.Tag) > 0 Then
            strQuery += " and SeasonId=" & TxtSeason.Tag
        End If

        If Trim(TextBoxStyle.Text).Length > 0 Then
            ' Quotes are doubled and a trailing % makes this a prefix match. For example, AB'C
            ' becomes Style like 'AB''C%'.
            strQuery += " and Style like '" & Replace(Trim(TextBoxStyle.Text), "'", "''") & "%'"
        End If


        If Trim(TextBoxIpoNo.Text).Length > 0 Then
            ' Val turns non-numeric text into 0, so such input filters on IpoNo=0.
            strQuery += " and IpoNo=" & Val(TextBoxIpoNo.Text)
        End If

        ' Index 0 adds no order type filter.
        If ComboBoxType.SelectedIndex = 1 Then
            strQuery = strQuery & " and OrderType='B' "
        ElseIf ComboBoxType.SelectedIndex = 2 Then
            strQuery = strQuery & " and OrderType='S' "
        End If
        Dim dt1 = CDate(DateTimePicker1.Text)
        Dim dt2 = CDate(DateTimePicker2.Text)


        ' Equal dates are accepted. A reversed range stops before any call is made, and the record
        ' label is left as it was.
        If dt1 <= dt2 Then
            strQuery = strQuery & " and ShipDt between'" & DtToYMD(DateTimePicker1.Text) & "'and'" & DtToYMD(DateTimePicker2.Text) & "'"
        Else
            MsgBox("To Date Should Be Greater Then From date  ")
            Exit Sub
        End If


        ' This comparison ignores case. In cancel mode the status combo filters on Cancelled
        ' instead of Closed.
        If LCase(Trim(Me.Tag)) = "ordercancel" Then

            If ComboBoxClosed.SelectedIndex = 1 Then
                strQuery = strQuery & " and Cancelled='N'"
            ElseIf ComboBoxClosed.SelectedIndex = 2 Then
                strQuery = strQuery & " and Cancelled='Y'"
            End If
        Else
            If ComboBoxClosed.SelectedIndex = 1 Then
                strQuery = strQuery & " and Closed='N'"
            ElseIf ComboBoxClosed.SelectedIndex = 2 Then
                strQuery = strQuery & " and Closed='Y'"
            End If
        End If

        ' This comparison is case-sensitive, so only the exact tag OrdRecon adds the ORRFlag
        ' filter.
        If Me.Tag = "OrdRecon" Then
            If ChkStyle.Checked = True Then
                strQuery = strQuery & " and ORRFlag='Y'"
            Else
                strQuery = strQuery & " and ORRFlag='N'"
            End If
        End If

        ' This is also case-sensitive. With the exact tag OrderCancel, only open orders are listed
        ' whatever the status combo says.
        If Me.Tag = "OrderCancel" Then
            strQuery = strQuery & " and Closed='N'"
        End If
        ' The count is reset before the call, so an empty result shows 0.
        LabelTotalRecords.Text = " Total Records : 0"
        With objSqlParameter
            .DbType = WovenServ.DbType.String
            .ParameterName = "@StrCond"
            .Value = Trim(strQuery)
        End With

        objSqlParameters = {objSqlParameter}

        x = WS.FillDatasetFromProcedure("USP_OrderReview", objSqlParameters).OuterXml
        xmldoc.LoadXml(x)
        ds = cnvtToDs(xmldoc)
        If ds Is Nothing Then
            MsgBox("Record Not Found", vbInformation, Text)
            ' Setting MaxRows to 0 clears the grid. Only this branch then restores 25 blank rows.
            AxfpSpreadOrderReview.MaxRows = 0
            AxfpSpreadOrderReview.MaxRows = 25
            ComboBoxClosed.Enabled = True
            lblTotalQty.Text = ""
        ElseIf Val(ds.Tables.Count) > 0 Then
            If Val(ds.Tables(0).Rows.Count) > 0 Then
                ' Invoice rows in the second table are matched to orders by OrderId and joined
                ' with commas, and the trailing comma is removed. For example, order 7 with
                ' invoices A1 and B2 gets "A1,B2". Orders with no match keep their own InvoiceNo.
                If ds.Tables.Count > 1 AndAlso ds.Tables(1).Columns.Contains("InvoiceNo") Then
                    Dim drfilteredRows() As DataRow, myItem As String = ""
                    For intRow As Integer = 0 To ds.Tables(0).Rows.Count - 1
                        drfilteredRows = ds.Tables(1).Select("OrderId='" & ds.Tables(0).Rows(intRow).Item("OrderId") & "'")
                        If Val(drfilteredRows.Length) > 0 Then
                            For i As Integer = 0 To drfilteredRows.Length - 1
                                myItem = myItem & drfilteredRows(i).Item("InvoiceNo") & ","
                            Next
                            If Len(Trim(myItem)) > 0 Then myItem = Strings.Left(myItem, myItem.Length - 1)
                            ds.Tables(0).Rows(intRow).Item("InvoiceNo") = Trim(myItem)
                            myItem = ""
                        End If

                    Next
                End If
                LoadgridOrderReview(ds)
                ' The status combo stays locked while results are shown. Each empty result
                ' re-enables it.
                ComboBoxClosed.Enabled = False
            Else
                MsgBox("Record Not Found", vbInformation, Text)
                AxfpSpreadOrderReview.MaxRows = 0
                ComboBoxClosed.Enabled = True
                lblTotalQty.Text = ""
            End If
        Else
            MsgBox("Record Not Found", vbInformation, Text)
            AxfpSpreadOrderReview.MaxRows = 0
            ComboBoxClosed.Enabled = True
            lblTotalQty.Text = ""
        End If
    End Sub

    Private Sub LoadgridOrderReview(ByVal ds As DataSet)
        ' Data row i is written to grid row i+1, because the grid rows start at 1.
        AxfpSpreadOrderReview.MaxRows = Val(ds.Tables(0).Rows.Count)
        Dim intRow As Integer
        Dim strclose As String = ""
        Dim Qty As Double = 0
        Dim ShipQty As Double = 0
        Dim BalanceQty As Double = 0
        Dim PendingTotalvalue As Double = 0
        Try


            LabelTotalRecords.Text = " Total Records : " & Val(ds.Tables(0).Rows.Count)

            For intRow = 0 To Val(ds.Tables(0).Rows.Count) - 1
                AxfpSpreadOrderReview.Row = intRow + 1
                AxfpSpreadOrderReview.Col = 1
                ' In "oc" and "ordercancel" modes, column 1 shows 1 for a "y" flag and 0
                ' otherwise. In other modes column 1 is hidden with a width of 0.
                If LCase(Trim(Me.Tag)) = "oc" Then
                    strclose = LCase(Trim(ds.Tables(0).Rows(intRow).Item("Closed")))
                ElseIf LCase(Trim(Me.Tag)) = "ordercancel" Then
                    strclose = LCase(Trim(ds.Tables(0).Rows(intRow).Item("Cancelled")))
                End If

                If LCase(Trim(Me.Tag)) = "oc" Or LCase(Trim(Me.Tag)) = "ordercancel" Then
                    If strclose = "y" Then
                        AxfpSpreadOrderReview.Text = 1
                    Else
                        AxfpSpreadOrderReview.Text = 0
                    End If
                Else
                    AxfpSpreadOrderReview.ColWidth(1) = 0
                End If
                AxfpSpreadOrderReview.SetText(2, intRow + 1, Trim(ds.Tables(0).Rows(intRow).Item("Buyer")))
                AxfpSpreadOrderReview.SetText(3, intRow + 1, Trim(ds.Tables(0).Rows(intRow).Item("IPONO")))
                AxfpSpreadOrderReview.SetText(4, intRow + 1, Trim(ds.Tables(0).Rows(intRow).Item("Style")))

                AxfpSpreadOrderReview.Row = intRow + 1
                AxfpSpreadOrderReview.Col = 5
                ' The numeric OrderId is kept in the cell tag of column 5, while the cell shows
                ' OrderNo.
                AxfpSpreadOrderReview.CellTag = Val(ds.Tables(0).Rows(intRow).Item("OrderId"))
                AxfpSpreadOrderReview.Text = Trim(ds.Tables(0).Rows(intRow).Item("OrderNo"))
                AxfpSpreadOrderReview.SetText(6, intRow + 1, Trim(ds.Tables(0).Rows(intRow).Item("OrderDt")))
                AxfpSpreadOrderReview.SetText(7, intRow + 1, Trim(ds.Tables(0).Rows(intRow).Item("Qty")))
                Qty = Qty + (Val(ds.Tables(0).Rows(intRow).Item("Qty")))

                AxfpSpreadOrderReview.SetText(8, intRow + 1, Trim(ds.Tables(0).Rows(intRow).Item("ShipDt")))
                AxfpSpreadOrderReview.SetText(9, intRow + 1, Trim(ds.Tables(0).Rows(intRow).Item("Garment")))
                AxfpSpreadOrderReview.SetText(COLSEASON, intRow + 1, Trim(ds.Tables(0).Rows(intRow).Item("Season")))
                AxfpSpreadOrderReview.SetText(COLSHIPMODE, intRow + 1, Trim(ds.Tables(0).Rows(intRow).Item("ShipMode")))

                AxfpSpreadOrderReview.SetText(COLSHIPPEDQTY, intRow + 1, Val(ds.Tables(0).Rows(intRow).Item("ShipQty")))
                ShipQty = ShipQty + Val(ds.Tables(0).Rows(intRow).Item("ShipQty"))
                AxfpSpreadOrderReview.Row = intRow + 1
                AxfpSpreadOrderReview.Col = COLSHIPPEDQTY
                ' The shipped quantity cell is changed to right-aligned static text, and its value
                ' is written again after the type change.
                AxfpSpreadOrderReview.CellType = CellTypeConstants.CellTypeStaticText
                AxfpSpreadOrderReview.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                AxfpSpreadOrderReview.Text = Val(ds.Tables(0).Rows(intRow).Item("ShipQty"))
                AxfpSpreadOrderReview.SetText(COLINVOICENO, intRow + 1, Trim(ds.Tables(0).Rows(intRow).Item("InvoiceNo")))
                ' Balance is ordered minus shipped. For example, 1000 ordered and 400 shipped
                ' gives 600. Over-shipment gives a negative balance.
                AxfpSpreadOrderReview.SetText(COLBALANCEQTY, intRow + 1, Val(ds.Tables(0).Rows(intRow).Item("Qty")) - Val(ds.Tables(0).Rows(intRow).Item("ShipQty")))
                BalanceQty = BalanceQty + Val(ds.Tables(0).Rows(intRow).Item("Qty")) - Val(ds.Tables(0).Rows(intRow).Item("ShipQty"))
                AxfpSpreadOrderReview.ColWidth(COLINVOICENO) = 15
                AxfpSpreadOrderReview.Row = intRow + 1
                AxfpSpreadOrderReview.Col = COLINVOICENO
                AxfpSpreadOrderReview.CellType = CellTypeConstants.CellTypeStaticText
                PendingTotalvalue += Val(ds.Tables(0).Rows(intRow).Item("PendingValue"))
                ' Pending value is shown with a dollar sign and two decimals. For example, 1234.5
                ' becomes $1,234.50 in en-US formatting.
                AxfpSpreadOrderReview.SetText(COLPENDINGVALUE, intRow + 1, "$" & String.Format("{0:N2}", CDec((Val(ds.Tables(0).Rows(intRow).Item("PendingValue"))))))

            Next
            ' The totals add the Val of each raw column, so they match the per-row values in the
            ' grid.
            lblTotalQty.Text = "Total Order Qty = " & String.Format("{0:N0}", CDec(Val(Qty))) & "  Total Shipped Qty=" & String.Format("{0:N0}", CDec(Val(ShipQty))) & "  Total Balance Qty =" & String.Format("{0:N0}", CDec(Val(BalanceQty))) & "  Total Pending Value =$" & String.Format("{0:N2}", CDec(Val(PendingTotalvalue)))
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, Text)
        End Try

    End Sub
End Class
