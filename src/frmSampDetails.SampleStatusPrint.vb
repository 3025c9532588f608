Partial Public Class frmSampDetails
    Inherits System.Windows.Forms.Form

#Region " SampleStatus "
    ''' <summary>
    ''' Builds the sample status report as an HTML page, writes it to Report.html in the common
    ''' application data folder and opens it in a frmReports window. Each of the Merchandiser, Buyer
    ''' and Garment captions that is empty adds its own grid column. All non-empty captions are
    ''' listed in a small filter table above the grid. Rows come from one joined query. Process
    ''' steps for each sample are fetched per row from tbljobProcdtl and placed beside the
    ''' assortment rows by position.
    ''' </summary>
    Private Function SampleStatusPrint(Optional ByVal StrCond As String = "", Optional ByVal StrCompany As String = "", Optional ByVal StrBuyer As String = "", Optional ByVal StrGarment As String = "", Optional ByVal StrCountry As String = "", Optional ByVal StrMerchandiser As String = "")
        Dim StrPrint As String
        Dim dsPrint As New DataSet
        Dim dsPrint1 As New DataSet
        Dim StrQry As String
        Dim StrQry1 As String
        Dim StrAttr As String
        ' One service instance runs the main query and every per-row process-step lookup.
        Dim objWeb As New WovenServ.WovenService()
        Dim txtResult As String
        ' Running sum of finished quantity over every result row, printed in the Total row.
        Dim TotQty As Double
        ' Counts the leading grid columns left of Color (Merchandiser, Buyer, Style, Description
        ' as present) so the Total row can pad them. Style always counts, so the value ends
        ' between 1 and 4.
        Dim ColCount As Long
        ' Sample number of the last row printed in full. A later row with the same number is
        ' printed as a continuation line with the sample-level cells blank. It starts at 0.
        Dim SampNo As Double
        ' 1-based position of the current row within its sample group. It is used as the slNo of
        ' the process step shown on that row, and as the cut-off above which leftover steps are
        ' printed.
        Dim Counter1 As Long
        Dim txt16 As String
        Dim blnvalue As Boolean
        Dim FS As System.IO.FileStream
        ' Sample number of the group that Counter1 is counting. When a row's sample differs, the
        ' previous group is closed off first.
        Dim SampPrevious As Long

        Try
            blnvalue = False
            If Trim(StrCompany) = "" Then StrAttr = StrAttr & " ,C.Company as Company"
            If Trim(StrBuyer) = "" Then StrAttr = StrAttr & " ,B.Buyer as Buyer"
            If Trim(StrGarment) = "" Then StrAttr = StrAttr & " ,G.Garment as Garment"
            If Trim(StrCountry) = "" Then StrAttr = StrAttr & " ,Co.Country as Country"
            If Trim(StrMerchandiser) = "" Then StrAttr = StrAttr & " ,U.UserName as UserName"

            StrQry = ""
            ' Sets the session date order to day-month-year for the select that follows in the
            ' same batch.
            StrQry = "Set DateFormat DMY "

            ' The "*=" predicates are outer joins, so every header/assortment row is kept even
            ' when no summed size detail matches. That is why Qty, slNo and the completion fields
            ' are wrapped in isnull. SD sums finQty per sample, size, colour and completion
            ' date/time. The loop below compares each row only with the one before it, so it
            ' depends on the Order By. A DelReqDate that converts to '01/01/1900' prints blank.
            ' The BuildCondition text follows the last join predicate directly, so any non-empty
            ' result must start with its own connective.
            StrQry = StrQry & " Select  Distinct S.SampNo,C.Company as Company " & _
                                 ",B.Buyer as Buyer " & _
                                 ", G.Garment as Garment " & _
                                  ", Co.Country as Country " & _
                                 ",U.UserName as UserName" & _
                                ", S.Style as Style, " & _
                                " isnull(A.colour,'') as Color,   " & _
                                " isnull(a.ASize,'') as Sizes,A.OrdQty,isnull(SD.Qty,0) as Qty,S.Sampletype as Purpose,  " & _
                                " Case When  Convert(Varchar(10),S.DelReqDate,103)  = '01/01/1900' then '' else  " & _
                                " Convert(Varchar(10),S.DelReqDate,103) End  as ReqIssue,    " & _
                                " Convert(Varchar(10),S.ReqTime,108)  as ReqTime,isnull(CDate,'') as CompleteDate,   " & _
                                " isnull(CTime,'')  as CompleteTime,   " & _
                                " S.Instructions as Remarks,A.colorslNo,A.SizeslNo,isnull(Sd.Slno,0) as slNo " & _
                            " From  tblSampleHdr S," & _
                                     "tblCompanyMst C, " & _
                                     " tblBuyerMst B," & _
                                     "tblGarmentMst G,  " & _
                                     " tblCountryMst Co," & _
                                     "tblUserMst U," & _
                                     "tblSampleAssort A,  " & _
                            " (Select SampNo, isnull(ASize,'') as ASize, SizeSlNo, isnull(Sum(finQty),0) as Qty,Color,  " & _
                            " convert(Varchar(10),Completeon,103) as CDATE,convert(Varchar(10),CompleteTime,108) as CTime," & _
                            "Colorslno,slno  From  " & _
                            "tblSampleSizeDtl  Group By SampNo, ASize,ColorslNo, SizeSlNo,CompleteOn,CompleteTime,slno,color  " & _
                            ")  SD  " & _
                            "Where  S.SampNo *= SD.SampNo and " & _
                            "C.CompanyId = S.CompId and  " & _
                            " B.BuyerId = S.BuyerId And " & _
                            "G.GarmentId = S.GarmentId And  " & _
                            "A.ColorSlno*=sd.Colorslno  And " & _
                            "s.SampNo=A.SampNo and " & _
                            "A.SizeslNo*=SD.SizeSlno  and  " & _
                            " Co.CountryId = S.CountryId And " & _
                            "S.UserId = U.UserId " & BuildCondition() & _
                            " " & _
                            " Order By S.SampNo, A.Colorslno,A.SizeSlno,completeDate "

            ' The service result exposes OuterXml, and modCommon.GetDataSet turns that XML text
            ' back into a DataSet.
            txtResult = objWeb.ExecuteQuery(StrQry).OuterXml
            dsPrint = modCommon.GetDataSet(txtResult, "")

            StrPrint = "<HTML> <Boby>"
            StrPrint = StrPrint & "<center><Font face ='Courier New' size=4><b>SAMPLE STATUS </b></font></center>"
            ' The filter summary table is drawn only when at least one caption is non-empty. Each
            ' non-empty caption adds one label/value row.
            If Not (Trim(StrCompany) = "" And Trim(StrBuyer) = "" And Trim(StrGarment) = "" And Trim(StrCountry) = "" And Trim(StrMerchandiser) = "") Then
                StrPrint = StrPrint & "<BR><Table Border = 1 cellspacing=0 width=350 bordercolorlight  = Gray bordercolordark  = White>"
                If Not Trim(StrCompany) = "" Then
                    StrPrint = StrPrint & "<TR><TD NoWrap><Font size=2> Company" & "</TD>" & _
                                     "<TD><Font size=2>" & Trim(StrCompany) & "&nbsp;</font></TD>"
                End If
                If Not Trim(StrBuyer) = "" Then
                    StrPrint = StrPrint & "<TR><TD NoWrap><Font size=2> Buyer</font></TD>" & _
                                "<TD><Font size=2>" & Trim(StrBuyer) & "&nbsp;</font></TD>"
                End If
                If Not Trim(StrGarment) = "" Then
                    StrPrint = StrPrint & "<TR><TD NoWrap><Font size=2> Description.</font></TD>" & _
                                    "<TD><Font size=2>" & Trim(StrGarment) & "&nbsp;</font></TD>"
                End If
                If Not Trim(StrCountry) = "" Then
                    StrPrint = StrPrint & "<TR><TD NoWrap><Font size=2> Country</font></TD>" & _
                                    "<TD><Font size=2>" & Trim(StrCountry) & "&nbsp;</font></TD>"
                End If
                If Not Trim(StrMerchandiser) = "" Then
                    StrPrint = StrPrint & "<TR><TD NoWrap><Font size=2> Merchandiser </font></TD>" & _
                                    "<TD><Font size=2>" & Trim(StrMerchandiser) & "&nbsp;</font></TD>"
                End If
                StrPrint = StrPrint & "</Table>"
            End If

            ' Only the presence of a table is checked here. The header below fixes the column
            ' order that every data row, extra step row and the Total row must match.
            If dsPrint.Tables.Count > 0 Then
                StrPrint = StrPrint & "<BR><table Border = 1 cellspacing=0 width  = 750 bordercolorlight  = Gray bordercolordark  = White>"
                StrPrint = StrPrint & "<tr>"

                ' An optional column appears only when its caption is empty. The same three tests
                ' are repeated for every row written below, so that each row has the same number
                ' of cells as the header.
                If Trim(StrMerchandiser) = "" Then
                    StrPrint = StrPrint & "<td  width=160><Font size = 1>" & "Merchandiser" & "</Font></td>"
                    ColCount = ColCount + 1
                End If
                If Trim(StrBuyer) = "" Then
                    StrPrint = StrPrint & "<td width=160><Font size = 1>" & "Buyer" & "</Font> </td>"
                    ColCount = ColCount + 1
                End If

                ' Style is always present, so ColCount is incremented unconditionally.
                StrPrint = StrPrint & "<td width=100><Font size = 1>" & "Style" & "</Font> </td>"

                ColCount = ColCount + 1

                If Trim(StrGarment) = "" Then
                    StrPrint = StrPrint & "<td width=200><Font size = 1>" & "Description" & "</Font></td>"
                    ColCount = ColCount + 1
                End If

                ' Fifteen fixed columns follow, from Color to Remarks. The Total row fills the
                ' first four itself and pads the last eleven.
                StrPrint = StrPrint & "<td width=75><Font size = 1>" & "Color" & "</Font> </td>"
                StrPrint = StrPrint & "<td width=75><Font size = 1>" & "Size" & "</Font> </td>"
                StrPrint = StrPrint & "<td Width=75><Font size = 1>" & "OrdQty" & "</Font></td>"
                StrPrint = StrPrint & "<td width=75><Font size = 1>" & "Fin.Qty" & "</Font> </td>"
                StrPrint = StrPrint & "<td width=160><Font size = 1 >" & "Purpose" & "</Font> </td>"
                StrPrint = StrPrint & "<td width=75 Nowrap><Font size = 1>" & "Req Issued" & "</Font> </td>"
                StrPrint = StrPrint & "<td width=90 NoWrap><Font size = 1>" & "Req Time" & "</Font> </td>"
                StrPrint = StrPrint & "<td width=75 Nowrap><Font size = 1>" & "CompletedDate" & "</Font> </td>"
                StrPrint = StrPrint & "<td width=90 NoWrap><Font size = 1>" & "completeTime" & "</Font> </td>"
                StrPrint = StrPrint & "<td width=90 NoWrap><Font size = 1>" & "Status" & "</Font> </td>"
                StrPrint = StrPrint & "<td width=75 Nowrap><Font size = 1>" & "SampleTakenDate" & "</Font> </td>"
                StrPrint = StrPrint & "<td width=90 NoWrap><Font size = 1>" & "SampleTakenTime" & "</Font> </td>"
                StrPrint = StrPrint & "<td width=75 Nowrap><Font size = 1>" & "SampleEndDate" & "</Font> </td>"
                StrPrint = StrPrint & "<td width=90 NoWrap><Font size = 1>" & "SampleendTime" & "</Font> </td>"
                StrPrint = StrPrint & "<td width=350><Font size = 1>" & "Remarks" & "</Font> </td>"
                StrPrint = StrPrint & "</tr>"

                ' Seeds the group tracker with the first row's sample, so the first iteration
                ' counts rather than closes a group.
                SampPrevious = dsPrint.Tables(0).Rows(0).Item("SampNo")
                Dim dr As DataRow
                ' Each row either continues the current sample group or starts a new one, and
                ' Counter1 ends as the row's position inside its group. Example: samples 101, 101,
                ' 102 give Counter1 values 1, 2, 1.
                For Counter As Integer = 0 To dsPrint.Tables(0).Rows.Count - 1
                    dr = dsPrint.Tables(0).Rows(Counter)
                    If SampPrevious = dsPrint.Tables(0).Rows(Counter).Item("SampNo") Then
                        Counter1 = Counter1 + 1
                    Else
                        ' Closing the previous group: process steps whose slNo is beyond the
                        ' number of rows that group had were not shown beside any row, so they are
                        ' printed now as extra lines. Example: if sample 101 had 2 rows and steps
                        ' 1 to 4, steps 3 and 4 appear here.
                        StrQry1 = " Select convert(Varchar(10),StartDate,103) as startDate" & _
                                      ",Convert(varchar(10),StartTime,108) as StartTime" & _
                                      ",Convert(varchar(10),EndDate,103) as EndDate" & _
                                      ",Convert(Varchar(10),EndTime,108) as EndTime,  * from tbljobProcdtl where SampNo=" & Val(SampPrevious) & " and slNo > " & Val(Counter1) & "Order by slNo"

                        txtResult = objWeb.ExecuteQuery(StrQry1).OuterXml
                        dsPrint1 = modCommon.GetDataSet(txtResult, "")
                        ' Each extra step line leaves every cell blank up to Status, then fills
                        ' Status, the taken date/time and the end date/time from the step,
                        ' following the header order.
                        If dsPrint1.Tables.Count > 0 Then
                            ' An exception while writing step lines ends that loop silently, and
                            ' the report continues with the current row.
                            Try
                                For Counter2 As Integer = 0 To dsPrint1.Tables(0).Rows.Count - 1
                                    StrPrint = StrPrint & "<tr>"

                                    If Trim(StrMerchandiser) = "" Then
                                        StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                                    End If
                                    If Trim(StrBuyer) = "" Then
                                        StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                                    End If


                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"

                                    If Trim(StrGarment) = "" Then
                                        StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                                    End If

                                    blnvalue = True
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap Align = Right><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap Align = Right><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1 >" & Trim("") & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                                    ' CellText gives an empty string for a missing column or a
                                    ' null value, so these cells do not throw.
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & CellText(dsPrint1.Tables(0).Rows(Counter2), "ProcDetails") & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & CellText(dsPrint1.Tables(0).Rows(Counter2), "startDate") & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & CellText(dsPrint1.Tables(0).Rows(Counter2), "startTime") & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & CellText(dsPrint1.Tables(0).Rows(Counter2), "EndDate") & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & CellText(dsPrint1.Tables(0).Rows(Counter2), "EndTime") & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td></TR>"
                                Next
                            Catch ex As Exception

                            End Try

                        End If
                        ' The row that opened the new group is its first, so counting restarts at
                        ' 1 and the group key moves to this row's sample.
                        Counter1 = 1
                        SampPrevious = dsPrint.Tables(0).Rows(Counter).Item("SampNo")
                    End If

                    ' Rows with no finished detail carry Qty 0 from the query's isnull, so they
                    ' add nothing to the total.
                    TotQty = TotQty + Val(dr.Item("Qty"))

                    StrPrint = StrPrint & "<tr>"
                    ' A row is a continuation when it is not the first row and its sample matches
                    ' the last fully printed one. Such a row blanks the names, style, purpose and
                    ' request date/time, and shows colour, size, quantities, completion and its
                    ' process step. The Counter > 0 test makes the first row print in full even if
                    ' its sample number equals SampNo's initial 0.
                    If Counter > 0 And SampNo = dsPrint.Tables(0).Rows(Counter).Item("SampNo") Then
                        SampPrevious = Val(dsPrint.Tables(0).Rows(Counter).Item("SampNo"))

                        If Trim(StrMerchandiser) = "" Then
                            StrPrint = StrPrint & "<td  Nowrap><Font size = 1>" & "&nbsp;" & "</font></td>"
                        End If

                        If Trim(StrBuyer) = "" Then
                            StrPrint = StrPrint & "<td  Nowrap><Font size = 1>" & "&nbsp;" & "</font></td>"
                        End If


                        StrPrint = StrPrint & "<td  Nowrap><Font size = 1>" & "&nbsp;" & "</font></td>"

                        If Trim(StrGarment) = "" Then
                            StrPrint = StrPrint & "<td  Nowrap><Font size = 1>" & "&nbsp;" & "</font></td>"
                        End If


                        StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dr.Item("Color")) & "&nbsp;</font></td>"
                        StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dr.Item("Sizes")) & "&nbsp;</font></td>"
                        StrPrint = StrPrint & "<td Nowrap align  = Right><Font size = 1>" & Trim(dr.Item("OrdQty")) & "&nbsp;</font></td>"
                        StrPrint = StrPrint & "<td Nowrap align  = Right><Font size = 1>" & Trim(dr.Item("Qty")) & "&nbsp;</font></td>"

                        StrPrint = StrPrint & "<td  Nowrap><Font size = 1>" & "&nbsp;" & "</font></td>"
                        StrPrint = StrPrint & "<td  Nowrap><Font size = 1>" & "&nbsp;" & "</font></td>"
                        StrPrint = StrPrint & "<td  Nowrap><Font size = 1>" & "&nbsp;" & "</font></td>"

                        StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dr.Item("CompleteDate")) & "&nbsp;</font></td>"
                        StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dr.Item("CompleteTime")) & "&nbsp;</font></td>"


                        ' Fetches the single process step whose slNo equals this row's position in
                        ' its group. The first row of a sample therefore shows step 1, the second
                        ' shows step 2, and so on.
                        StrQry1 = " Select convert(Varchar(10),StartDate,103) as startDate" & _
                                             ",Convert(varchar(10),StartTime,108) as StartTime" & _
                                             ",Convert(varchar(10),EndDate,103) as EndDate" & _
                                             ",Convert(Varchar(10),EndTime,108) as EndTime,  * from tbljobProcdtl where SampNo=" & Val(SampPrevious) & " and slNo = " & Val(Counter1) & "Order by slNo"

                        txtResult = objWeb.ExecuteQuery(StrQry1).OuterXml
                        dsPrint1 = modCommon.GetDataSet(txtResult, "")
                        ' The five step cells are written only when the returned first row belongs
                        ' to SampPrevious. When no table comes back, five blank cells keep the row
                        ' aligned with the header.
                        If dsPrint1.Tables.Count > 0 Then
                            Try
                                If SampPrevious = dsPrint1.Tables(0).Rows(0).Item("SampNo") Then
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dsPrint1.Tables(0).Rows(0).Item("ProcDetails")) & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dsPrint1.Tables(0).Rows(0).Item("StartDate")) & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dsPrint1.Tables(0).Rows(0).Item("startTime")) & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dsPrint1.Tables(0).Rows(0).Item("EndDate")) & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dsPrint1.Tables(0).Rows(0).Item("EndTime")) & "&nbsp;</font></td>"
                                End If

                            Catch ex As Exception
                            End Try

                        Else
                            StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                            StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                            StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                            StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                            StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                        End If

                        ' Remarks stay blank on continuation lines.
                        StrPrint = StrPrint & "<td  Nowrap><Font size = 1>" & "&nbsp;" & "</font></td>"

                        StrPrint = StrPrint & "</tr>"
                    Else
                        ' Full line for the first row of a sample, with all sample-level fields
                        ' printed.
                        If Trim(StrMerchandiser) = "" Then
                            StrPrint = StrPrint & "<td  Nowrap><Font size = 1>" & Trim(dr.Item("UserName")) & "&nbsp;</font></td>"
                        End If


                        If Trim(StrBuyer) = "" Then
                            StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dr.Item("Buyer")) & "&nbsp;</font></td>"
                        End If

                        StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dr.Item("Style")) & "&nbsp;</font></td>"

                        If Trim(StrGarment) = "" Then
                            StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dr.Item("Garment")) & "&nbsp;</font></td>"
                        End If


                        StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dr.Item("Color")) & "&nbsp;</font></td>"
                        StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dr.Item("Sizes")) & "&nbsp;</font></td>"
                        StrPrint = StrPrint & "<td Nowrap Align = Right><Font size = 1>" & Trim(dr.Item("OrdQty")) & "&nbsp;</font></td>"
                        StrPrint = StrPrint & "<td Nowrap Align = Right><Font size = 1>" & Trim(dr.Item("Qty")) & "&nbsp;</font></td>"
                        StrPrint = StrPrint & "<td Nowrap><Font size = 1 >" & Trim(dr.Item("Purpose")) & "&nbsp;</font></td>"
                        StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dr.Item("ReqIssue")) & "&nbsp;</font></td>"
                        StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dr.Item("ReqTime")) & "&nbsp;</font></td>"

                        StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dr.Item("CompleteDate")) & "&nbsp;</font></td>"
                        StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dr.Item("CompleteTime")) & "&nbsp;</font></td>"

                        ' Same positional step lookup as for continuation lines. SampPrevious
                        ' already equals this row's sample, because the group check at the top of
                        ' the loop ran first.
                        StrQry1 = " Select convert(Varchar(10),StartDate,103) as startDate" & _
                                            ",Convert(varchar(10),StartTime,108) as StartTime" & _
                                            ",Convert(varchar(10),EndDate,103) as EndDate" & _
                                            ",Convert(Varchar(10),EndTime,108) as EndTime,  * from tbljobProcdtl where SampNo=" & Val(SampPrevious) & " and slNo = " & Val(Counter1) & "Order by slNo"

                        txtResult = objWeb.ExecuteQuery(StrQry1).OuterXml
                        dsPrint1 = modCommon.GetDataSet(txtResult, "")
                        If dsPrint1.Tables.Count > 0 Then
                            Try
                                If SampPrevious = dsPrint1.Tables(0).Rows(0).Item("SampNo") Then
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dsPrint1.Tables(0).Rows(0).Item("ProcDetails")) & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dsPrint1.Tables(0).Rows(0).Item("StartDate")) & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dsPrint1.Tables(0).Rows(0).Item("startTime")) & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dsPrint1.Tables(0).Rows(0).Item("EndDate")) & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dsPrint1.Tables(0).Rows(0).Item("EndTime")) & "&nbsp;</font></td>"
                                End If
                            Catch ex As Exception
                            End Try
                        Else
                            StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                            StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                            StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                            StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                            StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                        End If

                        ' CellText covers Remarks being absent or null.
                        StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & CellText(dr, "Remarks") & "&nbsp;</font></td>"
                        StrPrint = StrPrint & "</tr>"
                        ' Records this sample so that its following rows print as continuation
                        ' lines.
                        SampNo = dsPrint.Tables(0).Rows(Counter).Item("SampNo")
                    End If

                    ' On the last row no later group change will flush the final sample. Its
                    ' leftover steps (slNo above its row count) are therefore printed here, in the
                    ' same way as when a group closes.
                    If Counter = Val(dsPrint.Tables(0).Rows.Count) - 1 Then
                        StrQry1 = " Select convert(Varchar(10),StartDate,103) as startDate" & _
                                             ",Convert(varchar(10),StartTime,108) as StartTime" & _
                                             ",Convert(varchar(10),EndDate,103) as EndDate" & _
                                             ",Convert(Varchar(10),EndTime,108) as EndTime,  * from tbljobProcdtl where SampNo=" & Val(SampPrevious) & " and slNo > " & Val(Counter1) & "Order by slNo"

                        txtResult = objWeb.ExecuteQuery(StrQry1).OuterXml
                        dsPrint1 = modCommon.GetDataSet(txtResult, "")
                        If dsPrint1.Tables.Count > 0 Then
                            Try
                                For Counter3 As Integer = 0 To dsPrint1.Tables(0).Rows.Count - 1
                                    StrPrint = StrPrint & "<tr>"
                                    If Trim(StrMerchandiser) = "" Then
                                        StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                                    End If
                                    If Trim(StrBuyer) = "" Then
                                        StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                                    End If

                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"

                                    If Trim(StrGarment) = "" Then
                                        StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                                    End If

                                    blnvalue = True
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap Align = Right><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap Align = Right><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1 >" & Trim("") & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dsPrint1.Tables(0).Rows(Counter3).Item("ProcDetails")) & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dsPrint1.Tables(0).Rows(Counter3).Item("startDate")) & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dsPrint1.Tables(0).Rows(Counter3).Item("startTime")) & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dsPrint1.Tables(0).Rows(Counter3).Item("EndDate")) & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim(dsPrint1.Tables(0).Rows(Counter3).Item("EndTime")) & "&nbsp;</font></td>"
                                    StrPrint = StrPrint & "<td Nowrap><Font size = 1>" & Trim("") & "&nbsp;</font></td></TR>"
                                Next
                            Catch ex As Exception
                            End Try

                        End If
                    End If

                    dr = Nothing
                Next
                ' Total row: one blank per leading column counted in ColCount, a blank under
                ' Color, the label under Size, a blank under OrdQty, the summed quantity under
                ' Fin.Qty, then eleven blanks for Purpose through Remarks. Example: with no
                ' captions ColCount is 4, so the row has 4 + 4 + 11 = 19 cells, matching the 19
                ' header cells.
                StrPrint = StrPrint & " <TR>"
                For Counter As Integer = 1 To ColCount
                    StrPrint = StrPrint & "<td><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                Next
                StrPrint = StrPrint & "<td><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                StrPrint = StrPrint & "<td><Font size = 1>" & "Total" & "</font></td>"
                StrPrint = StrPrint & "<td><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                StrPrint = StrPrint & "<td><Font size = 1>" & Val(TotQty) & "&nbsp;</font></td>"
                For Counter As Integer = 1 To 11
                    StrPrint = StrPrint & "<td><Font size = 1>" & Trim("") & "&nbsp;</font></td>"
                Next
                StrPrint = StrPrint & txt16 & " </Table> "
                ' FileMode.Create replaces any earlier Report.html, so each run overwrites the
                ' previous report in the shared folder.
                FS = New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)
                Dim SW As System.IO.StreamWriter = New System.IO.StreamWriter(FS)
                StrPrint = StrPrint & "</Body></Html>"
                SW.Write(StrPrint)
                ' Closing the writer flushes the HTML to disk before the file is opened in the
                ' report window.
                SW.Close()
                FS.Close()
                Dim frmRpt As New frmReports
                ' The report form's WebControl is pointed at the file just written. The form is
                ' shown modelessly and brought to the front.
                frmRpt.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
                frmRpt.Show()
                frmRpt.BringToFront()
            Else
                ' Reached when the query result yields no table at all.
                MsgBox("No Records Found ", MsgBoxStyle.Information, Text)
            End If
        Catch ex As Exception
            ' Any failure while querying, building or writing shows the full exception text, and
            ' no report window opens.
            MsgBox(ex.ToString, MsgBoxStyle.Critical, Text)
        End Try
    End Function

    ''' <summary>
    ''' Reads a column as trimmed text without throwing when the column does not exist. A DBNull
    ''' value becomes an empty string. Example: CellText(row, "ProcDetails") on a table without that
    ''' column returns "".
    ''' </summary>
    Private Function CellText(ByVal row As DataRow, ByVal col As String) As String
        If row.Table.Columns.Contains(col) Then Return Trim(row.Item(col).ToString())
        Return ""
    End Function
#End Region


End Class
