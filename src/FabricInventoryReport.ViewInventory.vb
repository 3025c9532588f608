Imports Target.ModMain
Imports Target.modCommon
Imports Target.WovenServ
Partial Public Class FabricInventoryReport
    Inherits System.Windows.Forms.Form

    Private Sub View()
        ' The three totals sum each row's Qty_Received, IssuedQty and AvailableQty with the same
        ' Val conversion used for the grid cells, so they match the shown figures.
        Dim TotReceivedQty As Double, TotIssuedQty As Double, TotAvailableQty As Double
        ' strcond is built from pieces that each start with " and ". Unset filters add nothing, so
        ' the string is a chain of conditions handed to the stored procedure as one parameter.
        Dim strcond As String, RtString As String
        Try
            Dim ws As WovenService = New WovenService
            Dim p1 As SqlParameter = New SqlParameter()
            Dim p2 As SqlParameter = New SqlParameter()
            Dim st As String = ""
            ' A Tag or number that Val reads as 0 means "no filter" for that field. For example, a
            ' company Tag of "12" adds " and fh.Company_id= 12".
            If Val(txtCompany.Tag) <> 0 Then
                strcond = " and fh.Company_id= " & Val(txtCompany.Tag)
            End If
            If Trim(txtChellanRef.Text) <> "" Then
                ' Typed text goes inside single quotes, with any quote in it doubled. For example,
                ' O'Neil becomes 'O''Neil'.
                strcond = strcond & " and fh.ChallanRef= '" & Replace(Trim(txtChellanRef.Text), "'", "''") & "'"
            End If
            If Val(txtBuyer.Tag) <> 0 Then
                strcond = strcond & " and fd.BuyerId= " & Val(txtBuyer.Tag)
            End If
            If Val(txtBuyerGrp.Tag) <> 0 Then
                strcond = strcond & " and fd.BuyerGrp= " & Val(txtBuyerGrp.Tag)
            End If
            If Val(txtReceivedFrom.Tag) <> 0 Then
                strcond = strcond & " and fh.SupplierId = " & Val(txtReceivedFrom.Tag)
            End If
            If Trim(txtSampleType.Text) <> "" Then
                strcond = strcond & " and fd.Sample_Type= '" & Replace(Trim(txtSampleType.Text), "'", "''") & "'"
            End If
            If Trim(txtStyle.Text) <> "" Then
                strcond = strcond & " and fd.Style = '" & Replace(Trim(txtStyle.Text), "'", "''") & "'"
            End If
            If Val(txtFabricQuality.Tag) <> 0 Then
                strcond = strcond & " and fd.Fabric_Type= " & Val(txtFabricQuality.Tag) & ""
            End If
            If Val(txtfabCompo.Tag) <> 0 Then
                strcond = strcond & "  and FabComp= " & Val(txtfabCompo.Tag)
            End If
            If Val(txtGsm.Text) <> 0 Then
                strcond = strcond & "  and GSM=" & Val(txtGsm.Text)
            End If
            If Val(txtWidth.Text) <> 0 Then
                strcond = strcond & "  and Width=" & Val(txtWidth.Text)
            End If
            If Trim(txtColor.Text) <> "" Then
                strcond = strcond & " and Color = '" & Replace(Trim(txtColor.Text), "'", "''") & "'"
            End If
            If Val(txtDivision.Tag) <> 0 Then
                strcond = strcond & " and fd.DivisionId= " & Val(txtDivision.Tag)
            End If
            If Val(txtSeason.Tag) <> 0 Then
                strcond = strcond & " and fd.Seasonid= " & Val(txtSeason.Tag)
            End If
            ' Index 0 is treated as "all fabric types". Any other selection filters on its text.
            If CmbFabricType.SelectedIndex <> 0 Then
                strcond = strcond & " and fd.FabricTypeNew= '" & Replace(Trim(CmbFabricType.SelectedItem).ToString, "'", "''") & "'"
            End If
            ' The date range is always added. Style 112 renders Receiveddate as yyyymmdd text, so
            ' the inclusive between compares strings from the from-date to the to-date.
            strcond = strcond & " and convert(varchar(10),fh.Receiveddate,112) between '" & DtToYMD(CDate(dtpFromDate.Text)) & "' and '" & DtToYMD(CDate(dtpToDate.Text)) & "'"
            ' With cbWidth checked, the stock test runs per detail row in the WHERE text.
            ' Otherwise it goes into a separate HAVING clause on the summed balance of each
            ' grouped row. With neither radio button checked, no stock test is added.
            If cbWidth.Checked = True Then
                If rbStockItem.Checked = True Then
                    strcond = strcond & " and (fd.Qty_Received-updateIssQty) > 0 "
                ElseIf rbNonStock.Checked = True Then
                    strcond = strcond & " and (fd.Qty_Received-updateIssQty) = 0 "
                End If
            Else
                If rbStockItem.Checked = True Then
                    ' st is only used by the except-width procedure. It is sent as @Having, so it
                    ' must stay a full clause or an empty string.
                    st = " having sum(fd.Qty_Received-updateIssQty) > 0 "
                ElseIf rbNonStock.Checked = True Then
                    st = " having sum(fd.Qty_Received-updateIssQty) = 0 "
                End If
            End If
            p1.ParameterName = "@Strcond"
            p1.DbType = DbType.String
            p1.Value = strcond
            p2.ParameterName = "@Having"
            p2.DbType = DbType.String
            p2.Value = st
            ' The procedure and the parameter count follow cbWidth. The width report gets only
            ' @Strcond, and the except-width report gets both @Strcond and @Having.
            If cbWidth.Checked = True Then
                Dim param() As SqlParameter = {p1}
                RtString = ws.FillDatasetFromProcedure("uspFabricInventoryReport", param).OuterXml
            Else
                Dim param() As SqlParameter = {p1, p2}
                RtString = ws.FillDatasetFromProcedure("uspFabricInventoryExceptWidthReport", param).OuterXml
            End If

            ' The three empty-result cases behave the same. Each shows the message, drops the
            ' grid's rows, gives it 16 rows again, and leaves before ColHide_UnHide runs.
            DS = GetDataSet(RtString, "")
            If DS Is Nothing Then
                MsgBox("Record not found", MsgBoxStyle.Critical, Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16
                Exit Sub
            ElseIf DS.Tables.Count <= 0 Then
                MsgBox("Record not found", MsgBoxStyle.Critical, Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16
                Exit Sub
            ElseIf DS.Tables(0).Rows.Count = 0 Then
                MsgBox("Record not found", MsgBoxStyle.Critical, Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16
                Exit Sub
            Else
                With GridDetails
                    ' Grid rows are 1-based, so data row i is written to grid row i + 1.
                    .MaxRows = DS.Tables(0).Rows.Count
                    Dim i As Integer
                    For i = 0 To DS.Tables(0).Rows.Count - 1
                        ' In width mode, column 1's CellTag keeps the detail ID FabRecDtlid.
                        ' Grouped rows have no single detail ID, so 0 is stored.
                        If cbWidth.Checked = True Then
                            .Row = i + 1
                            .Col = 1
                            .Text = Trim(DS.Tables(0).Rows(i).Item("ChallanRef"))
                            .CellTag = Val(DS.Tables(0).Rows(i).Item("FabRecDtlid"))
                        Else
                            .Row = i + 1
                            .Col = 1
                            .Text = Trim(DS.Tables(0).Rows(i).Item("ChallanRef"))
                            .CellTag = 0
                        End If
                        .Row = i + 1
                        .Col = 2
                        .Text = Trim(DS.Tables(0).Rows(i).Item("Receiveddate"))

                        .Row = i + 1
                        .Col = 3
                        .Text = Trim(DS.Tables(0).Rows(i).Item("GRN_No"))

                        .Row = i + 1
                        .Col = 4
                        .Text = Trim(DS.Tables(0).Rows(i).Item("GRN_Date"))

                        .Row = i + 1
                        .Col = 5
                        .Text = Trim(DS.Tables(0).Rows(i).Item("AccName"))

                        .Row = i + 1
                        .Col = 6
                        .Text = Trim(DS.Tables(0).Rows(i).Item("BuyerGroup"))

                        .Row = i + 1
                        .Col = 7
                        .Text = Trim(DS.Tables(0).Rows(i).Item("Buyer"))

                        .Row = i + 1
                        .Col = 8
                        .Text = Trim(DS.Tables(0).Rows(i).Item("Division"))
                        ' Column 8's CellTag holds the receipt header ID FabRecid in both modes.
                        .CellTag = Val(DS.Tables(0).Rows(i).Item("FabRecid"))

                        .Row = i + 1
                        .Col = 9
                        .Text = Trim(DS.Tables(0).Rows(i).Item("SampleType"))
                        If cbWidth.Checked = True Then
                            .Row = i + 1
                            .Col = ColIPO
                            ' The IPO column shows the IPO number and the style joined by " / ".
                            ' For example, Ipo_No 1234 and Style ST9 give "1234 / ST9".
                            .Text = Trim(DS.Tables(0).Rows(i).Item("Ipo_No")) & " / " & Trim(DS.Tables(0).Rows(i).Item("Style"))
                            ' In width mode, this cell also carries FabRecDtlid. In the grouped
                            ' mode it gets 0, as column 1 does.
                            .CellTag = Val(Trim(DS.Tables(0).Rows(i).Item("FabRecDtlid")))
                        Else
                            .Row = i + 1
                            .Col = ColIPO
                            .Text = Trim(DS.Tables(0).Rows(i).Item("Ipo_No")) & " / " & Trim(DS.Tables(0).Rows(i).Item("Style"))
                            .CellTag = 0
                        End If

                        .Row = i + 1
                        .Col = colSeason
                        .Text = Trim(DS.Tables(0).Rows(i).Item("Season"))

                        .Row = i + 1
                        .Col = ColHOD
                        .Text = Trim(DS.Tables(0).Rows(i).Item("HOD"))

                        .Row = i + 1
                        .Col = colFabricType
                        .Text = Trim(DS.Tables(0).Rows(i).Item("FabricTypeNew"))

                        .Row = i + 1
                        .Col = colFabricQuality
                        .Text = Trim(DS.Tables(0).Rows(i).Item("FabricType"))


                        If cbWidth.Checked = True Then
                            .Row = i + 1
                            .Col = colfabComp
                            .Text = Trim(DS.Tables(0).Rows(i).Item("FabComp"))
                            ' The fabric composition cell's tag holds Sno only in width mode, and
                            ' 0 otherwise.
                            .CellTag = Val(DS.Tables(0).Rows(i).Item("Sno"))
                        Else
                            .Row = i + 1
                            .Col = colfabComp
                            .Text = Trim(DS.Tables(0).Rows(i).Item("FabComp"))
                            .CellTag = 0
                        End If

                        .Row = i + 1
                        .Col = 16
                        ' GSM goes to the fixed column 16 as a number from Val.
                        .Text = Val(DS.Tables(0).Rows(i).Item("GSM"))
                        ' The width column is shown only in width mode, where rows carry a Width.
                        ' In the grouped mode it is hidden instead of being filled.
                        If cbWidth.Checked = True Then
                            .Row = i + 1
                            .Col = colWidth
                            .Text = Val(DS.Tables(0).Rows(i).Item("Width"))
                            .ColHidden = False
                        Else
                            .Row = i + 1
                            .Col = colWidth
                            .ColHidden = True
                        End If

                        .Row = i + 1
                        .Col = colcolor
                        .Text = Trim(DS.Tables(0).Rows(i).Item("Color"))

                        .Row = i + 1
                        .Col = colPreparedBy
                        .Text = Trim(DS.Tables(0).Rows(i).Item("UserName"))

                        .Row = i + 1
                        .Col = colUnit
                        .Text = Trim(DS.Tables(0).Rows(i).Item("UOMDesc"))

                        .Row = i + 1
                        .Col = ColRackNo
                        .Text = Trim(DS.Tables(0).Rows(i).Item("Store_No"))

                        .Row = i + 1
                        .Col = colReceivedQty
                        ' Quantities are shown with two decimals. For example, 12.5 appears as
                        ' "12.50" and a value Val reads as 0 appears as "0.00".
                        .Text = Format(Val(DS.Tables(0).Rows(i).Item("Qty_Received")), "#0.00")
                        TotReceivedQty = TotReceivedQty + Val(DS.Tables(0).Rows(i).Item("Qty_Received"))

                        .Row = i + 1
                        .Col = ColIssuedQty
                        .Text = Format(Val(DS.Tables(0).Rows(i).Item("IssuedQty")), "#0.00")
                        TotIssuedQty = TotIssuedQty + Val(DS.Tables(0).Rows(i).Item("IssuedQty"))

                        .Row = i + 1
                        .Col = colAvailable
                        .Text = Format(Val(DS.Tables(0).Rows(i).Item("AvailableQty")), "#0.00")
                        TotAvailableQty = TotAvailableQty + Val(DS.Tables(0).Rows(i).Item("AvailableQty"))
                    Next
                End With
            End If
            ' This runs only after rows are loaded, because each "Record not found" branch exits
            ' first.
            Call ColHide_UnHide()
        Catch ex As Exception
            ' Any failure while building the filter, calling the service or filling the grid ends
            ' up here. Rows already written to the grid stay as they are.
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub

End Class
