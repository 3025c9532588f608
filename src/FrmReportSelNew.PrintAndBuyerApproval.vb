' Code behind the report-selection form's print button, which picks a report or database update
' from the form's Tag. Most Tag values just forward the order, IPONO, style, buyer and company
' fields to report routines. Two values, "OC" and "OrderCancel", check ticked rows in the order
' grid, update tblOrderDtl through WovenService and then call Clear. "BuyerApproval" builds a
' filter with GetBuyerCondition, loads rows with GetBuyerAppDs, then turns them into HTML and
' shows it.
Imports System.Xml
Imports Target.WovenServ


Partial Public Class FrmReportSelNew
    Inherits System.Windows.Forms.Form


    Private Sub CmdWindowsPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdWindowsPrint.Click


        ' Buyer approval returns before any WovenService instance is created, so it never reaches
        ' the Select Case below.
        If Me.Tag = "BuyerApproval" Then
            BuyerApproval()
            Exit Sub
        End If

        Dim objService As New WovenService
        Dim BlnSelected As Boolean = False

        Dim strOrderId, strSql, strOrderCriteria As String
        Dim intRow As Integer

        ' The form's Tag picks the action. A Tag that matches no Case does nothing.
        Select Case Me.Tag
            Case "CL"
                CheckList(Trim(txtCompany.Tag), Trim(txtBuyerName.Tag), Val(TxtIpono.Text), Trim(TxtOrderNo.Tag), Trim(TxtStyle.Text), Val(TxtOrderNo.Tag), Trim(TxtGarment.Tag))
            Case "OrderReview"
                Win_OrderReview(Val(TxtOrderNo.Tag), Val(TxtIpono.Text), Trim(TxtStyle.Text), ChkStyle.Checked, False)
            Case "Purchase Status of IPONO"
                ModReport.Win_PurchaseStatuts_OrderWise(Val(TxtOrderNo.Tag))
            Case "ORDCON"
                Call OrdConfRptWORD(Val(TxtIpono.Text))
            Case "CE"
                ModReport.Win_CostEstimation(Val(TxtOrderNo.Tag))
            Case "OC"
                ' An empty grid stops here, so the update loops never run on no rows.
                If AxfpSpreadOrderReview.MaxRows = 0 Then
                    MsgBox("Please Load the Values or Click View", MsgBoxStyle.Information, "Order Closing")
                    Exit Sub
                End If

                ' Index 1 needs at least one ticked row and index 2 needs at least one unticked
                ' row. Only rows with a non-zero OrderId in column 5's CellTag count. Index 0
                ' skips this check and goes straight to the updates.
                If ComboBoxClosed.SelectedIndex = 1 Then
                    For intRow = 1 To AxfpSpreadOrderReview.MaxRows
                        AxfpSpreadOrderReview.Row = intRow
                        AxfpSpreadOrderReview.Col = 5
                        If Val(AxfpSpreadOrderReview.CellTag) <> 0 Then
                            AxfpSpreadOrderReview.Col = 1
                            If Val(AxfpSpreadOrderReview.Text) = 1 Then
                                BlnSelected = True
                            End If
                        End If
                    Next
                    If BlnSelected = False Then
                        MsgBox("Please Select Atleast One Row", MsgBoxStyle.Information, "Order Closing")
                        Exit Sub
                    End If
                ElseIf ComboBoxClosed.SelectedIndex = 2 Then
                    For intRow = 1 To AxfpSpreadOrderReview.MaxRows
                        AxfpSpreadOrderReview.Row = intRow
                        AxfpSpreadOrderReview.Col = 5
                        If Val(AxfpSpreadOrderReview.CellTag) <> 0 Then
                            AxfpSpreadOrderReview.Col = 1
                            If Val(AxfpSpreadOrderReview.Text) = 0 Then
                                BlnSelected = True
                            End If
                        End If
                    Next
                    If BlnSelected = False Then
                        MsgBox("Please UnSelect Atleast One Row", MsgBoxStyle.Information, "Order Closing")
                        Exit Sub
                    End If


                End If

                ' Column 5's CellTag holds the row's OrderId and column 1 holds its check value (1
                ' ticked, 0 not). Each ticked row is set Closed = 'Y' and each unticked row 'N'. A
                ' row with a zero OrderId is skipped.
                For intRow = 1 To AxfpSpreadOrderReview.MaxRows
                    AxfpSpreadOrderReview.Row = intRow
                    AxfpSpreadOrderReview.Col = 5

                    If Val(AxfpSpreadOrderReview.CellTag) <> 0 Then
                        ' Example: a row whose CellTag is 1207 and whose column 1 text is "1"
                        ' gives "Update tblOrderDtl set Closed  = 'Y' Where 1=1  And OrderId =
                        ' 1207". With text "0" it sets 'N'.
                        strOrderCriteria = " And OrderId = " & Val(AxfpSpreadOrderReview.CellTag)
                        AxfpSpreadOrderReview.Col = 1
                        strSql = "Update tblOrderDtl set Closed  = " & IIf(Val(AxfpSpreadOrderReview.Text) = 0, "'N'", "'Y'") & " Where 1=1 "
                    Else
                        strOrderCriteria = ""
                        Continue For

                    End If

                    ' Each qualifying row is sent as its own statement, one service call per row.
                    strOrderId = objService.ExecuteQuery(strSql & strOrderCriteria).OuterXml

                Next

                ' The message depends on the combo index, and every branch calls Clear. An index
                ' outside 0 to 2 shows no message and leaves the form as it is.
                If ComboBoxClosed.SelectedIndex = 0 Then
                    MsgBox("Records Updated", MsgBoxStyle.Information, "Order Closing")
                    Clear()
                ElseIf ComboBoxClosed.SelectedIndex = 1 Then
                    MsgBox("Orders Closed", MsgBoxStyle.Information, "Order Closing")
                    Clear()
                ElseIf ComboBoxClosed.SelectedIndex = 2 Then
                    MsgBox("Orders UnClosed", MsgBoxStyle.Information, "Order Closing")
                    Clear()
                End If
            Case "PP"
                ModReport.Win_PurchasePlanning(Val(TxtIpono.Text), "PP")
            Case "PPS"
                Win_PurchasePlanningNew(Val(TxtIpono.Text), "PPS")

            Case "RAW"
                ModReport.Win_RawMaterial(Trim(txtCompany.Tag), Trim(txtBuyerName.Tag), Val(TxtIpono.Text), Trim(TxtOrderNo.Tag), Trim(TxtStyle.Text), Val(TxtOrderNo.Tag), Trim(TxtGarment.Tag))

            Case "ProdPlanStatus"
                ModReport.Win_ProductionPlaningReport(TxtOrderNo.Text, Val(TxtOrderNo.Tag), txtCompany.Text, TxtIpono.Text, txtBuyerName.Text, strsd, strdt, TxtStyle.Text, TxtGarment.Text)
            Case "ProdPlan"
                ModReport.Win_ProdPlaningReport(TxtOrderNo.Text, Val(TxtOrderNo.Tag), txtCompany.Text, TxtIpono.Text, txtBuyerName.Text, strsd, strdt, TxtStyle.Text, TxtGarment.Text)

            Case "OrderCancel"
                ' Same validation as order closing, but the message titles say cancelling.
                If AxfpSpreadOrderReview.MaxRows = 0 Then
                    MsgBox("Please Load the Values or Click View", MsgBoxStyle.Information, "Order Cancelling")
                    Exit Sub
                End If
                If ComboBoxClosed.SelectedIndex = 1 Then
                    For intRow = 1 To AxfpSpreadOrderReview.MaxRows
                        AxfpSpreadOrderReview.Row = intRow
                        AxfpSpreadOrderReview.Col = 5
                        If Val(AxfpSpreadOrderReview.CellTag) <> 0 Then
                            AxfpSpreadOrderReview.Col = 1
                            If Val(AxfpSpreadOrderReview.Text) = 1 Then
                                BlnSelected = True
                            End If
                        End If
                    Next
                    If BlnSelected = False Then
                        MsgBox("Please Select Atleast One Row", MsgBoxStyle.Information, "Order Cancelling")
                        Exit Sub
                    End If
                ElseIf ComboBoxClosed.SelectedIndex = 2 Then
                    For intRow = 1 To AxfpSpreadOrderReview.MaxRows
                        AxfpSpreadOrderReview.Row = intRow
                        AxfpSpreadOrderReview.Col = 5
                        If Val(AxfpSpreadOrderReview.CellTag) <> 0 Then
                            AxfpSpreadOrderReview.Col = 1
                            If Val(AxfpSpreadOrderReview.Text) = 0 Then
                                BlnSelected = True
                            End If
                        End If
                    Next
                    If BlnSelected = False Then
                        MsgBox("Please UnSelect Atleast One Row", MsgBoxStyle.Information, "Order Cancelling")
                        Exit Sub
                    End If

                End If
                ' The order in TxtOrderNo.Tag is set Cancelled = 'Y' before the row loop. If that
                ' order also appears as a grid row, the loop's later update overwrites this with
                ' the row's own ticked or unticked value.
                strSql = "Update tblOrderDtl set Cancelled  = 'Y'  Where OrderId = " & Val(TxtOrderNo.Tag) & ""
                strOrderId = objService.ExecuteQuery(strSql).OuterXml

                For intRow = 1 To AxfpSpreadOrderReview.MaxRows
                    AxfpSpreadOrderReview.Row = intRow
                    AxfpSpreadOrderReview.Col = 5

                    If Val(AxfpSpreadOrderReview.CellTag) <> 0 Then
                        strOrderCriteria = " And OrderId = " & Val(AxfpSpreadOrderReview.CellTag)
                        AxfpSpreadOrderReview.Col = 1
                        ' Ticked rows become 'Y' and unticked rows 'N', so unticking a row reopens
                        ' that order.
                        strSql = "Update tblOrderDtl set Cancelled  = " & IIf(Val(AxfpSpreadOrderReview.Text) = 0, "'N'", "'Y'") & " Where 1=1 "
                    Else
                        strOrderCriteria = ""
                        Continue For
                    End If

                    strOrderId = objService.ExecuteQuery(strSql & strOrderCriteria).OuterXml
                Next


                ' Unlike order closing, index 0 here shows no message and does not call Clear.
                If ComboBoxClosed.SelectedIndex = 1 Then
                    MsgBox("Orders Cancelled", MsgBoxStyle.Information, "Order Cancelled")
                    Clear()
                ElseIf ComboBoxClosed.SelectedIndex = 2 Then
                    MsgBox("Orders Opened", MsgBoxStyle.Information, "Order Cancelled")
                    Clear()
                End If
            Case "OCR"
                ModReport.WOrdConfRpt(Val(TxtOrderNo.Tag))
            Case "OrdRecon"
                Call OrderRecon(Val(TxtOrderNo.Tag))
        End Select

    End Sub

    ''' <summary>
    ''' Returns a SQL fragment that GetBuyerAppDs appends after "where 1=1". The company, buyer and
    ''' order-number parts use plain assignment, so a later non-zero tag replaces an earlier one:
    ''' order number wins over buyer, and buyer wins over company. The approval and completion parts
    ''' are appended with +=. Example: company tag 3, buyer and order tags 0, rbtnApproved checked
    ''' and ChkClose unchecked gives " and CompanyId = 3 and Approved = 'Y'  and Completed = 'N' ".
    ''' </summary>
    Private Function GetBuyerCondition() As String

        If Not Val(txtCompany.Tag) = 0 Then
            GetBuyerCondition = " and CompanyId = " & txtCompany.Tag
        End If

        If Not Val(txtBuyerName.Tag) = 0 Then
            GetBuyerCondition = " and BuyerId = " & txtBuyerName.Tag
        End If


        If Not Val(TxtOrderNo.Tag) = 0 Then
            ' Doubling each apostrophe keeps an order number such as O'Neil inside the quoted SQL
            ' literal.
            GetBuyerCondition = " and OrderNo = '" & Replace(TxtOrderNo.Text, "'", "''") & "'"
        End If

        ' If neither approval radio button is checked, no Approved filter is added. The Completed
        ' filter is always added, either 'Y' or 'N'.
        If rbtnApproved.Checked Then
            GetBuyerCondition += " and Approved = 'Y' "
        ElseIf rbtnNonApproved.Checked Then
            GetBuyerCondition += " and Approved = 'N' "
        End If

        If ChkClose.Checked Then
            GetBuyerCondition += " and Completed = 'Y' "
        Else
            GetBuyerCondition += " and Completed = 'N' "
        End If
    End Function

    Private Function GetBuyerAppDs(ByVal Condition As String) As DataSet

        Dim xmlDoc As New XmlDocument
        Dim objService As New WovenService
        GetBuyerAppDs = New DataSet
        Dim strQuery As String

        ' Approved is shown as Yes for 'Y', No for 'N' and X for anything else, including NULL.
        ' Rows are sorted by CriticalId descending, then by ShCode.
        strQuery = " select CriticalId as CriticalNo,OrderNo,Style,ShCode,SampleType as [Sample]," & _
                     "DCritDt as Critical,DDueDt as Due,DSendDt as Submit," & _
                     " case Approved when 'Y' then 'Yes' when 'N' then 'No' else 'X' end as Approval, Remarks from VCriticalPath where 1=1 " & Condition & " order by CriticalId Desc,ShCode "

        ' The query's result comes back as XML, which is loaded into an XmlDocument so cnvtToDs
        ' can turn it into a DataSet.
        Dim strXml As String = objService.FillDatasetFromQuery(strQuery, Nothing).OuterXml

        xmlDoc.LoadXml(strXml)

        GetBuyerAppDs = cnvtToDs(xmlDoc)

    End Function

    ''' <summary>
    ''' Runs the buyer-approval path: filter, fetch, then turn into HTML and display. Any exception
    ''' along the way is caught and shown in a message box rather than passed to the click handler.
    ''' </summary>
    Private Function BuyerApproval()

        Dim Ds As New DataSet
        Dim Content As String
        Dim Condition As String

        Try

            Condition = GetBuyerCondition()

            Ds = GetBuyerAppDs(Condition)

            ' An "Error" table is checked before the table count, and its first row's Message is
            ' shown. A DataSet with no tables counts as no records. Either case ends before
            ' GetBuyerHTML or ShowReport is called.
            If Ds.Tables.Contains("Error") Then
                MsgBox(Ds.Tables("Error").Rows(0)("Message"), MsgBoxStyle.Critical, Me.Text)
                Exit Function
            ElseIf Ds.Tables.Count = 0 Then
                MsgBox("Records not Found", MsgBoxStyle.Information, Me.Text)
                Exit Function
            Else
                Content = GetBuyerHTML(Ds)
            End If

            ShowReport(Content)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

    End Function

End Class
