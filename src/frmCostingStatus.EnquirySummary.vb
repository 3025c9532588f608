Imports Target.WovenServ

Partial Public Class frmCostingStatus
    Inherits System.Windows.Forms.Form

#Region "  Code for Html Page Display  "
    ''' <summary>
    ''' Builds the enquiries summary as an HTML page and opens it in frmReports. Four grouped
    ''' queries go through the service: two for buyers linked to an agent through tblgenmst (AccId =
    ''' AgentId) and two for buyers whose AgentId is 0. Cond is appended after fixed WHERE
    ''' conditions, so it has to begin with a connector such as "and". Each ShCode becomes one
    ''' column, with agent codes first and then direct-buyer codes.
    ''' </summary>
    Private Sub HTMLEnquirySummary(ByVal Cond As String)
        Dim fs As IO.FileStream
        Dim sw As IO.StreamWriter

        Try
            Dim ShowBalDetail As Boolean
            Dim Total As Integer
            Dim DsData As New DataSet
            Dim DsRec As New DataSet
            Dim DsData3 As New DataSet
            Dim DsData2 As New DataSet
            Dim DsExc As New DataSet
            Dim I As Integer
            Dim ArCon() As Integer
            Dim ArDro() As Integer
            Dim arBal() As Integer
            Dim Dr() As DataRow
            Dim HTML As String
            Dim frmR As frmReports
            Dim StrSql As String, Xml As String
            Dim WPres As String
            Dim svc As New WovenService
            Dim Pres As String

            Pres = "<font face = verdana size =2>"
            ' First query gives the total enquiries per agent short code. Its row order fixes the
            ' column order that every later row of the table follows.
            StrSql = " select  G.ShCode,count(G.ShCode) as Total " & _
                              " from tblgenmst as G ,tblenqhdr as H ,tblBuyermst as B " & _
                              "  where G.AccId = B.AgentId and B.BuyerId = H.BuyerId " & Cond & " group by G.ShCode"

            Xml = svc.ExecuteQuery(Trim(StrSql)).OuterXml
            DsData = GetDataSet(Xml, "")
            ' Only a missing table ends the report here; the row count is not checked.
            If DsData.Tables.Count = 0 Then
                MsgBox("Records not Found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            ' Second query counts enquiries of buyers without an agent, grouped by the buyer's own
            ' ShCode.
            StrSql = " select  B.ShCode,count(buyer) as Total" & _
                     " from tblenqhdr as H ,tblBuyermst as B " & _
                     "            where(B.BuyerId = H.BuyerId And B.AgentId = 0) " & Cond & " group by B.ShCode"
            Xml = svc.ExecuteQuery(Trim(StrSql)).OuterXml
            DsData3 = GetDataSet(Xml, "")
            ' Whenever this query yields a table, its codes are added as extra columns after the
            ' agent columns in every row below.
            If DsData3.Tables.Count > 0 Then
                ShowBalDetail = True
            End If

            ' Per-code counts split by Status. The rows below look up Status Y for Confirmed, N
            ' for Dropped and P for Balance Active.
            StrSql = " select G.ShCode,count(G.Shcode) as Cnt,Status " & _
                     " from tblgenmst as G ,tblenqhdr as H ,tblBuyermst as B " & _
                     " where G.AccId = B.AgentId and B.BuyerId = H.BuyerId  " & Cond & " group by G.ShCode,Status order by Status"

            Xml = svc.ExecuteQuery(Trim(StrSql)).OuterXml
            DsRec = GetDataSet(Xml, "")
            If DsRec.Tables.Count = 0 Then
                MsgBox("Records not Found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            ' Same split for direct buyers. Its table is not checked here; each lookup below tests
            ' DsData2.Tables.Count and shows 0 when there is no table.
            StrSql = "select  B.ShCode,count(buyer) as Cnt,status" & _
                     " from tblenqhdr as H ,tblBuyermst as B " & _
                     "          where(B.BuyerId = H.BuyerId And B.AgentId = 0) " & Cond & " group by B.ShCode,status"

            Xml = svc.ExecuteQuery(Trim(StrSql)).OuterXml
            DsData2 = GetDataSet(Xml, "")

            ' The arrays have one slot per column: agent codes at 0 to n-1 and direct codes from n
            ' onward. With 3 agent codes and 2 direct codes the upper bound is 3-1+2 = 4, giving
            ' slots 0 to 4.
            If ShowBalDetail Then
                ReDim arBal(DsData.Tables(0).Rows.Count - 1 + DsData3.Tables(0).Rows.Count)
                ReDim ArCon(DsData.Tables(0).Rows.Count - 1 + DsData3.Tables(0).Rows.Count)
                ReDim ArDro(DsData.Tables(0).Rows.Count - 1 + DsData3.Tables(0).Rows.Count)
            Else
                ReDim arBal(DsData.Tables(0).Rows.Count - 1)
                ReDim ArCon(DsData.Tables(0).Rows.Count - 1)
                ReDim ArDro(DsData.Tables(0).Rows.Count - 1)
            End If
            If Len(Dir(Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) Then
                Kill(Application.CommonAppDataPath & "\Report.html")
            End If
            fs = New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)
            sw = New IO.StreamWriter(fs)

            HTML = "<html><body>"
            HTML &= "<table width = 1000>"

            ' A company Tag on the form selects the header from tblcompanymst. Otherwise the
            ' header comes from the global company dataset.
            If Val(TxtCompany.Tag) > 0 Then
                StrSql = "select Company,Addr1,Addr2,Addr3,Area,City,Pincode from tblcompanymst where companyid = " & Val(TxtCompany.Tag).ToString
                Xml = svc.ExecuteQuery(Trim(StrSql)).OuterXml
                DsExc = GetDataSet(Xml, "")
                HTML &= "<tr>"
                ' The right cell shows today's date as month name, day, a comma and the year.
                HTML &= "<td align = left >" & Pres & DsExc.Tables(0).Rows(0).Item("Company") & "</td><td align = right>" & Pres & MonthName(Month(Now)) & " " & Now.Day.ToString & "," & _
                        Now.Year.ToString & "</td>"
                HTML &= "</tr>"

                HTML &= "<tr>"
                With DsExc.Tables(0).Rows(0)
                    ' Address parts are joined with commas, and empty parts are skipped. Pincode
                    ' follows after " - ".
                    HTML &= "<td align = left >" & Pres & IIf(.Item("Addr1").Length > 0, .Item("Addr1"), "") & IIf(.Item("Addr2").Length > 0, "," & .Item("Addr2"), "") & IIf(.Item("Addr3").Length > 0, "," & .Item("Addr3"), "") & _
                             IIf(.Item("Area").Length > 0, "," & .Item("Area"), "") & _
                              IIf(.Item("City").Length > 0, "," & .Item("City"), "") & _
                              IIf(.Item("Pincode").Length > 0, " - " & .Item("Pincode"), "")

                End With

                HTML &= "</td><td>&nbsp;</td>"
            Else
                ' With no company tables, the header table is closed at once and the jump to hto
                ' skips the company header.
                If gblCompanyDS.Tables.Count = 0 Then HTML &= "</table>" : GoTo hto

                ' A table whose first cell reads "Company" marks the next table as the company
                ' list. That next table is renamed so it can be found by name below, and the
                ' search stops at the first marker.
                For I = 0 To gblCompanyDS.Tables.Count - 1
                    If gblCompanyDS.Tables(I).Rows(0).Item(0) = "Company" Then
                        gblCompanyDS.Tables(I + 1).TableName = "Company"
                        Exit For
                    End If
                Next

                If gblCompanyDS.Tables.Contains("Company") = False Then HTML &= "</table>" : GoTo hto
                ' Picks the logged-in company's row, matching the id as a quoted string.
                Dr = gblCompanyDS.Tables("Company").Select(" CompanyId = '" & gblCompDet.CompanyId.ToString & "'")

                HTML &= "<tr>"
                HTML &= "<td align = left >" & Pres & Dr(0).Item("Company") & "</td><td align = right>" & Pres & MonthName(Month(Now)) & " " & Now.Day.ToString & "," & _
                        Now.Year.ToString & "</td>"
                HTML &= "</tr>"

                HTML &= "<tr>"
                HTML = HTML & "<td align = left >" & Pres & IIf(Dr(0).Item("Addr1").Length > 0, Dr(0).Item("Addr1"), "") & IIf(Dr(0).Item("Addr2").Length > 0, "," & Dr(0).Item("Addr2"), "") & IIf(Dr(0).Item("Addr3").Length > 0, "," & Dr(0).Item("Addr3"), "") & _
                         IIf(Dr(0).Item("Area").Length > 0, "," & Dr(0).Item("Area"), "") & _
                          IIf(Dr(0).Item("City").Length > 0, "," & Dr(0).Item("City"), "") & _
                          IIf(Dr(0).Item("Pincode").Length > 0, " - " & Dr(0).Item("Pincode"), "")
                HTML &= "</td><td>&nbsp;</td>"

            End If
            HTML &= "</tr></table>"
' Both header paths meet here, and the report heading follows.
hto:
            HTML &= "<H4 Align=Center > <Font Face=Verdana>ENQUIRIES SUMMARY</Font></H4>"

            If ChkWithDate.Checked Then
                HTML &= "<h6 align = center> <Font Face=Verdana> For the period : " & DtpFrom.Value.ToShortDateString & " - " & DtpTo.Value.ToShortDateString & "</h6>"
            End If

            ' The season line appears only when a season is chosen, that is, when its Tag is
            ' non-zero.
            If Not Val(txtseason.Tag) = 0 Then
                HTML &= "<h6 align = left> <Font Face=Verdana> Season : " & txtseason.Text & "</h6>"
            End If

            ' Shares 800 pixels among the columns. With 5 agent codes and no direct codes, each
            ' column gets 800 / 4 = 200. A single agent code gets no width attribute.
            If DsData.Tables(0).Rows.Count > 1 Then
                If ShowBalDetail Then
                    WPres = " width = " & (800 / (DsData.Tables(0).Rows.Count - 1 + DsData3.Tables(0).Rows.Count)).ToString
                Else
                    WPres = " width = " & (800 / (DsData.Tables(0).Rows.Count - 1)).ToString
                End If
            Else
                WPres = " "
            End If



            HTML &= "<TABLE border=1 cellspacing=0 width=1000 bordercolordark=white bordercolorlight=gray>"

            ' Header row: a label cell, one cell per code, then a final Total Packages column.
            HTML &= "<tr><TD>Tot Pcs</TD>"
            For I = 0 To DsData.Tables(0).Rows.Count - 1
                HTML &= "<TD align = center " & WPres & "><b>" & Pres & DsData.Tables(0).Rows(I).Item(0) & "</TD>"
            Next

            If ShowBalDetail Then
                For I = 0 To DsData3.Tables(0).Rows.Count - 1
                    HTML &= "<TD align = center " & WPres & "><b>" & Pres & DsData3.Tables(0).Rows(I).Item(0) & "</TD>"
                Next
            End If
            HTML &= "<td align = center ><b>" & Pres & "Total Packages</td></tr>"

            ' Received row: the counts from the first two queries, summed into Total for the last
            ' cell.
            HTML &= "<tr><TD>" & Pres & "Recieved</TD>"
            For I = 0 To DsData.Tables(0).Rows.Count - 1
                HTML &= "<TD align = center>" & Pres & DsData.Tables(0).Rows(I).Item(1) & "</TD>"
                Total += Val(DsData.Tables(0).Rows(I).Item(1))
            Next

            If ShowBalDetail Then
                For I = 0 To DsData3.Tables(0).Rows.Count - 1
                    HTML &= "<TD align = center>" & Pres & DsData3.Tables(0).Rows(I).Item(1) & "</TD>"
                    Total += Val(DsData3.Tables(0).Rows(I).Item(1))
                Next
            End If
            HTML &= "<td align = center>" & Pres & Total.ToString & "&nbsp;</td></tr>"
            ' Total is shared by every row, so it is reset to 0 after each row is written.
            Total = 0
            If ShowBalDetail Then
                ' Spacer row spanning the label, n agent columns, m direct columns and the total
                ' column, which is n + m + 2 cells.
                HTML &= "<tr><td colspan = " & (DsData.Tables(0).Rows.Count + 2 + DsData3.Tables(0).Rows.Count).ToString & "> &nbsp;</td></tr>"
            Else
                HTML &= "<tr><td colspan = " & (DsData.Tables(0).Rows.Count + 2).ToString & "> &nbsp;</td></tr>"
            End If


            HTML &= "<tr><TD>" & Pres & "Confirmed</TD>"
            For I = 0 To DsData.Tables(0).Rows.Count - 1
                ' Confirmed count for this agent code: the DsRec row with Status Y. A code with no
                ' such row shows 0. The value goes into ArCon at the same index as its column.
                Dr = DsRec.Tables(0).Select(" ShCode = '" & DsData.Tables(0).Rows(I).Item(0) & "' and Status = 'Y'")
                HTML &= "<TD align = center>" & Pres & "&nbsp;"
                If Dr.Length > 0 Then

                    HTML &= Dr(0).Item(1)
                    ArCon(I) = Val(Dr(0).Item(1))
                    Total += ArCon(I)
                Else
                    HTML &= "0"
                End If
                HTML &= "</td>"
            Next

            If ShowBalDetail Then
                For I = 0 To DsData3.Tables(0).Rows.Count - 1
                    HTML &= "<TD align = center>" & Pres & "&nbsp;"
                    ' Direct-buyer cells read DsData2 and store at offset n, so they follow the
                    ' agent slots in ArCon.
                    If DsData2.Tables.Count > 0 Then
                        Dr = DsData2.Tables(0).Select(" ShCode = '" & DsData3.Tables(0).Rows(I).Item(0) & "' and Status = 'Y'")

                        If Dr.Length > 0 Then
                            HTML &= Dr(0).Item(1)
                            ArCon(DsData.Tables(0).Rows.Count + I) = Val(Dr(0).Item(1))
                            Total += ArCon(DsData.Tables(0).Rows.Count + I)
                        Else
                            HTML &= "0"
                        End If
                    Else
                        HTML &= "0"
                    End If
                    HTML &= "</td>"
                Next
            End If
            HTML &= "<td align = center>" & Pres & Total.ToString & "</td>"
            Total = 0
            HTML &= "</tr>"

            If ShowBalDetail Then
                HTML &= "<tr><td colspan = " & (DsData.Tables(0).Rows.Count + 2 + DsData3.Tables(0).Rows.Count).ToString & "> &nbsp;</td></tr>"
            Else
                HTML &= "<tr><td colspan = " & (DsData.Tables(0).Rows.Count + 2).ToString & "> &nbsp;</td></tr>"
            End If
            ' Dropped row: same lookup with Status N, filling ArDro.
            HTML &= "<tr><TD>" & Pres & "Dropped</TD>"
            For I = 0 To DsData.Tables(0).Rows.Count - 1
                Dr = DsRec.Tables(0).Select(" ShCode = '" & DsData.Tables(0).Rows(I).Item(0) & "' and Status = 'N'")
                HTML &= "<TD align = center>" & Pres & "&nbsp;"
                If Dr.Length > 0 Then

                    HTML &= Dr(0).Item(1)
                    ArDro(I) = Val(Dr(0).Item(1))
                    Total += ArDro(I)
                Else
                    HTML &= "0"
                End If
                HTML &= "</td>"
            Next

            If ShowBalDetail Then
                For I = 0 To DsData3.Tables(0).Rows.Count - 1
                    HTML &= "<TD align = center>" & Pres & "&nbsp;"
                    If DsData2.Tables.Count > 0 Then
                        Dr = DsData2.Tables(0).Select(" ShCode = '" & DsData3.Tables(0).Rows(I).Item(0) & "' and Status = 'N'")

                        If Dr.Length > 0 Then
                            HTML &= Dr(0).Item(1)
                            ArDro(DsData.Tables(0).Rows.Count + I) = Val(Dr(0).Item(1))
                            Total += ArDro(DsData.Tables(0).Rows.Count + I)
                        Else
                            HTML &= "0"
                        End If
                    Else
                        HTML &= "0"
                    End If
                    HTML &= "</td>"
                Next
            End If
            HTML &= "<td align = center>" & Pres & Total.ToString & "</td>"
            Total = 0
            HTML &= "</tr>"

            If ShowBalDetail Then
                HTML &= "<tr><td colspan = " & (DsData.Tables(0).Rows.Count + 2 + DsData3.Tables(0).Rows.Count).ToString & "> &nbsp;</td></tr>"
            Else
                HTML &= "<tr><td colspan = " & (DsData.Tables(0).Rows.Count + 2).ToString & "> &nbsp;</td></tr>"
            End If

            ' Balance Active row, in bold: same lookup with Status P, filling arBal.
            HTML &= "<tr><TD><b>" & Pres & "Balance Active</b></TD>"
            For I = 0 To DsData.Tables(0).Rows.Count - 1
                Dr = DsRec.Tables(0).Select(" ShCode = '" & DsData.Tables(0).Rows(I).Item(0) & "' and Status = 'P'")
                HTML &= "<TD align = center><b>" & Pres & "&nbsp;"
                If Dr.Length > 0 Then

                    HTML &= Dr(0).Item(1)
                    arBal(I) = Val(Dr(0).Item(1))
                    Total += arBal(I)
                Else
                    HTML &= "0"
                End If
                HTML &= "</b></td>"
            Next

            If ShowBalDetail Then
                For I = 0 To DsData3.Tables(0).Rows.Count - 1
                    HTML &= "<TD align = center><b>" & Pres & "&nbsp;"
                    If DsData2.Tables.Count > 0 Then
                        Dr = DsData2.Tables(0).Select(" ShCode = '" & DsData3.Tables(0).Rows(I).Item(0) & "' and Status = 'P'")

                        If Dr.Length > 0 Then
                            HTML &= Dr(0).Item(1)
                            arBal(DsData.Tables(0).Rows.Count + I) = Val(Dr(0).Item(1))
                            Total += arBal(DsData.Tables(0).Rows.Count + I)
                        Else
                            HTML &= "0"
                        End If
                    Else
                        HTML &= "0"
                    End If
                    HTML &= "</b></td>"
                Next
            End If
            HTML &= "<td align = center><b>" & Pres & Total.ToString & "</b></td>"
            Total = 0
            HTML &= "</tr>"

            HTML &= "</table></Body></html>"
            ' The writer and stream are closed before navigation, so the whole page is on disk
            ' when the browser control loads it.
            sw.Write(HTML)
            sw.Close()
            fs.Close()
            frmR = New frmReports
            ' frmReports shows the page by navigating its WebControl to the file path.
            frmR.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            frmR.Show()

        Catch ex As Exception
            ' Any failure restores the cursor, shows the message, closes whichever of the writer
            ' and stream were opened, and deletes Report.html so no half-written page is left.
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            If sw IsNot Nothing Then sw.Close()
            If fs IsNot Nothing Then fs.Close()
            If Len(Dir(Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) Then
                Kill(Application.CommonAppDataPath & "\Report.html")
            End If
        End Try
    End Sub

#End Region

End Class
