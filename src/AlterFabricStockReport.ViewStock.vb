Partial Public Class AlterFabricStockReport
    Inherits System.Windows.Forms.Form

    Private Sub View()
        ' Each filter below appends a fragment that starts with " and", so ssql becomes a chain of
        ' extra conditions rather than a complete WHERE clause. An empty string means no filter
        ' was chosen.
        Dim ssql As String = ""
        Dim Having As String = ""
        Dim Xml As String
        Dim tot As Double, Totrec As Double
        Dim TotIss As Double
        Try
            ' A new service proxy is created on every call. The query itself runs in a stored
            ' procedure, and only the condition strings are built here.
            Dim WovenService As New WovenServ.WovenService

            Dim Param As New WovenServ.SqlParameter
            Dim Param1 As New WovenServ.SqlParameter
            ' Having is only filled when cbWidth is unchecked. Clearing it here means a stale
            ' clause from a previous run is never sent.
            Having = ""

            ' The lookup boxes keep the selected id in Tag. Val gives 0 for an empty or
            ' non-numeric Tag, so a 0 id skips the filter.
            If Val(txtCompany.Tag) <> 0 Then
                ssql = " and fh.Company_id= " & Val(txtCompany.Tag)
            End If
            If Trim(txtChellanRef.Text) <> "" Then
                ' Doubling single quotes keeps the typed text inside the quoted literal. For
                ' example, O'Neil becomes 'O''Neil'.
                ssql = ssql & " and fh.ChallanRef= '" & Replace(Trim(txtChellanRef.Text), "'", "''") & "'"
            End If

            If Val(txtBuyer.Tag) <> 0 Then
                ssql = ssql & " and fd.BuyerId= " & Val(txtBuyer.Tag)
            End If
            If Val(txtBuyerGrp.Tag) <> 0 Then
                ssql = ssql & " and fd.BuyerGrp= " & Val(txtBuyerGrp.Tag)
            End If

            If Val(txtReceivedFrom.Tag) <> 0 Then
                ssql = ssql & " and fh.SupplierId = " & Val(txtReceivedFrom.Tag)
            End If

            If Trim(txtSampleType.Text) <> "" Then
                ssql = ssql & " and fd.Sample_Type= '" & Replace(Trim(txtSampleType.Text), "'", "''") & "'"
            End If

            If Trim(txtStyle.Text) <> "" Then
                ssql = ssql & " and fd.Style = '" & Replace(Trim(txtStyle.Text), "'", "''") & "'"
            End If
            If Val(txtFabricQuality.Tag) <> 0 Then
                ssql = ssql & " and fd.Fabric_Type= " & Val(txtFabricQuality.Tag)
            End If

            If Val(txtfabCompo.Tag) <> 0 Then
                ssql = ssql & "  and FabComp= " & Val(txtfabCompo.Tag)
            End If


            ' GSM and Width are read from the typed text, not from a Tag. Val reads leading
            ' digits, so "120gsm" filters on 120, while "abc" gives 0 and adds no filter.
            If Val(txtGsm.Text) <> 0 Then
                ssql = ssql & "  and GSM=" & Val(txtGsm.Text)
            End If

            If Val(txtWidth.Text) <> 0 Then
                ssql = ssql & "  and Width=" & Val(txtWidth.Text)
            End If

            If Trim(txtColor.Text) <> "" Then
                ssql = ssql & " and Color = '" & Replace(Trim(txtColor.Text), "'", "''") & "'"
            End If
            If Val(txtDivision.Tag) <> 0 Then
                ssql = ssql & " and fd.DivisionId= " & Val(txtDivision.Tag)
            End If
            If Val(txtSeason.Tag) <> 0 Then
                ssql = ssql & " and fd.Seasonid= " & Trim(txtSeason.Tag)
            End If

            ' Index 0 is the only choice that adds no FabricTypeNew condition. Every other index
            ' filters on the selected item's text.
            If CmbFabricType.SelectedIndex <> 0 Then
                ssql = ssql & " and fd.FabricTypeNew= '" & Trim(CmbFabricType.SelectedItem).ToString() & "'"
            End If
            ' The combo index also picks the date rule. Index 0 keeps GRNs dated six months or
            ' more before the From date, and index 1 uses twelve months. Style 103 parses
            ' dtpFromDate.Text as day/month/year. Any other index filters on the received date
            ' between From and To, using DtToYMD.
            If CmbFabricType.SelectedIndex = 0 Then
                ssql = ssql & " and fh.Grn_date <=  DATEADD(month,-6,convert(datetime,'" & dtpFromDate.Text & "',103)) "
            ElseIf CmbFabricType.SelectedIndex = 1 Then
                ssql = ssql & " and convert(varchar(10),fh.Grn_date,112) <= DATEADD(month,-12,convert(datetime,'" & dtpFromDate.Text & "',103)) "
            Else
                ssql = ssql & " and convert(varchar(10),fh.Receiveddate,112) between '" & DtToYMD(dtpFromDate.Text) & "' and '" & DtToYMD(dtpToDate.Text) & "'"
            End If
            ' With cbWidth checked, the stock test applies to each detail row in the WHERE part.
            ' Otherwise it applies to the grouped sum through HAVING. If neither radio button is
            ' checked, no stock condition is added.
            If cbWidth.Checked = True Then
                If rbStockItem.Checked = True Then
                    ssql = ssql & " and (fd.Qty_Received-updateIssQty) > 0 "
                ElseIf rbNonStock.Checked = True Then
                    ssql = ssql & " and (fd.Qty_Received-updateIssQty) = 0 "
                End If
            Else

                If rbStockItem.Checked = True Then
                    Having = " having sum(fd.Qty_Received-updateIssQty) > 0 "
                ElseIf rbNonStock.Checked = True Then
                    Having = " having sum(fd.Qty_Received-updateIssQty) = 0 "
                End If

            End If
            ' Both strings travel as plain string parameters, and the procedure decides where they
            ' are inserted.
            Param.ParameterName = "@Strcond"
            Param.DbType = WovenServ.DbType.String
            Param.Value = ssql

            Param1.ParameterName = "@Having"
            Param1.DbType = WovenServ.DbType.String
            Param1.Value = Having


            ' The width-level procedure receives only @Strcond. The grouped procedure also
            ' receives @Having, which may be an empty string.
            If cbWidth.Checked = True Then
                Dim TempParams() = {Param}
                Xml = WovenService.FillDatasetFromProcedure("uspFabricInventoryReport", TempParams).OuterXml

            Else

                Dim TempParams() = {Param, Param1}
                Xml = WovenService.FillDatasetFromProcedure("uspFabricInventoryExceptWidthReport", TempParams).OuterXml
            End If
            ' DS is not declared in this method, so the result set stays on the form after View
            ' returns.
            DS = GetDataSet(Xml, "")
            Dim I As Integer

            ' A null result, a result with no tables and an empty first table are all handled the
            ' same way. Setting MaxRows to 0 and then 16 clears the old rows and leaves 16 blank
            ' ones.
            If DS Is Nothing Then
                MsgBox("Record not found", MsgBoxStyle.Critical, Me.Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16

                Exit Sub
            End If

            If DS.Tables.Count <= 0 Then
                MsgBox("Record not found", MsgBoxStyle.Critical, Me.Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16

                Exit Sub
            End If

            If DS.Tables(0).Rows.Count = 0 Then
                MsgBox("Record not found", MsgBoxStyle.Critical, Me.Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16

                Exit Sub
            Else




                With GridDetails
                    .MaxRows = DS.Tables(0).Rows.Count
                    For i = 0 To DS.Tables(0).Rows.Count - 1
                        ' In width mode, column 1's CellTag holds the detail id FabRecDtlid. In
                        ' grouped mode it is set to 0, and that column is not read.
                        If cbWidth.Checked = True Then
                            .Row = I + 1
                            .Col = 1
                            .Text = Trim(DS.Tables(0).Rows(i).Item("ChallanRef"))
                            .CellTag = Val(DS.Tables(0).Rows(i).Item("FabRecDtlid"))
                        Else
                            .Row = I + 1
                            .Col = 1
                            .Text = Trim(DS.Tables(0).Rows(i).Item("ChallanRef"))
                            .CellTag = 0
                        End If

                        .Row = I + 1
                        .Col = 2
                        .Text = Trim(DS.Tables(0).Rows(i).Item("Receiveddate"))

                        .Row = I + 1
                        .Col = 3
                        .Text = Trim(DS.Tables(0).Rows(i).Item("GRN_No"))

                        .Row = I + 1
                        .Col = 4
                        .Text = Trim(DS.Tables(0).Rows(i).Item("GRN_Date"))

                        .Row = I + 1
                        .Col = 5
                        .Text = Trim(DS.Tables(0).Rows(i).Item("AccName"))

                        .Row = I + 1
                        .Col = 6
                        .Text = Trim(DS.Tables(0).Rows(i).Item("BuyerGroup"))

                        .Row = I + 1
                        .Col = 7
                        .Text = Trim(DS.Tables(0).Rows(i).Item("Buyer"))

                        .Row = I + 1
                        .Col = 8
                        .Text = Trim(DS.Tables(0).Rows(i).Item("Division"))
                        ' The Division cell's tag carries FabRecid in both modes.
                        .CellTag = Val(DS.Tables(0).Rows(i).Item("FabRecid"))

                        .Row = I + 1
                        .Col = 9
                        .Text = Trim(DS.Tables(0).Rows(i).Item("SampleType"))

                        ' The IPO column shows the IPO number and the style joined by " / ". Its
                        ' tag repeats the width-mode rule used for column 1.
                        If cbWidth.Checked = True Then
                            .Row = I + 1
                            .Col = ColIPO
                            .Text = Trim(DS.Tables(0).Rows(i).Item("Ipo_No")) & " / " & Trim(DS.Tables(0).Rows(i).Item("Style"))
                            .CellTag = Val(Trim(DS.Tables(0).Rows(i).Item("FabRecDtlid")))
                        Else
                            .Row = I + 1
                            .Col = ColIPO
                            .Text = Trim(DS.Tables(0).Rows(i).Item("Ipo_No")) & " / " & Trim(DS.Tables(0).Rows(i).Item("Style"))
                            .CellTag = 0

                        End If
                        .Row = I + 1
                        .Col = colSeason
                        .Text = Trim(DS.Tables(0).Rows(i).Item("Season"))

                        .Row = I + 1
                        .Col = ColHOD
                        .Text = Trim(DS.Tables(0).Rows(i).Item("HOD"))

                        .Row = I + 1
                        .Col = colFabricType
                        .Text = Trim(DS.Tables(0).Rows(i).Item("FabricTypeNew"))


                        .Row = I + 1
                        .Col = colFabricQuality
                        .Text = Trim(DS.Tables(0).Rows(i).Item("FabricType"))


                        ' The fabric composition cell's tag holds Sno only in width mode.
                        If cbWidth.Checked = True Then
                            .Row = I + 1
                            .Col = colfabComp
                            .Text = Trim(DS.Tables(0).Rows(i).Item("FabComp"))
                            .CellTag = Val(DS.Tables(0).Rows(i).Item("Sno"))
                        Else
                            .Row = I + 1
                            .Col = colfabComp
                            .Text = Trim(DS.Tables(0).Rows(i).Item("FabComp"))
                            .CellTag = 0
                        End If

                        .Row = I + 1
                        .Col = 16
                        .Text = Val(DS.Tables(0).Rows(i).Item("GSM"))

                        ' The Width column is hidden or shown again on every row. The result is
                        ' the same for the whole grid, so it simply follows cbWidth.
                        If cbWidth.Checked = True Then
                            .Row = I + 1
                            .Col = colWidth
                            .Text = Val(DS.Tables(0).Rows(i).Item("Width"))
                            .ColHidden = False
                        Else
                            .Row = I + 1
                            .Col = colWidth
                            .ColHidden = True
                        End If
                        .Row = I + 1
                        .Col = colcolor
                        .Text = Trim(DS.Tables(0).Rows(i).Item("Color"))

                        .Row = I + 1
                        .Col = colPreparedBy
                        .Text = Trim(DS.Tables(0).Rows(i).Item("UserName"))

                        .Row = I + 1
                        .Col = colUnit
                        .Text = Trim(DS.Tables(0).Rows(i).Item("UOMDesc"))

                        .Row = I + 1
                        .Col = ColRackNo
                        .Text = Trim(DS.Tables(0).Rows(i).Item("Store_No"))

                        ' Quantities are shown with "#0.00", so 0.5 appears as "0.50". The running
                        ' totals add the unrounded values from Val.
                        .Row = I + 1
                        .Col = colReceivedQty
                        .Text = Format((Val(DS.Tables(0).Rows(i).Item("Qty_Received"))), "#0.00")
                        Totrec = Totrec + Val(DS.Tables(0).Rows(i).Item("Qty_Received"))

                        .Row = I + 1
                        .Col = ColIssuedQty
                        .Text = Format((Val(DS.Tables(0).Rows(i).Item("IssuedQty"))), "#0.00")
                        TotIss = TotIss + Val(DS.Tables(0).Rows(i).Item("IssuedQty"))

                        .Row = I + 1
                        .Col = colAvailable
                        .Text = Format(Val(DS.Tables(0).Rows(i).Item("AvailableQty")), "#0.00")
                        tot = tot + Val(DS.Tables(0).Rows(i).Item("AvailableQty"))


                    Next I

                End With

                ' Only the available quantity total is shown. ColHide_UnHide runs after every row
                ' is filled.
                txtTotalQty.Text = Format(tot, "#0.00")
                ColHide_UnHide()
            End If

        Catch Ex As Exception
            ' Any failure, including a missing column name in the result, ends the fill and is
            ' shown as a message. Rows already written stay in the grid.
            MsgBox(Ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

End Class
