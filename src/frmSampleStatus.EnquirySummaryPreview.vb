#Region " Imports "
Imports System.IO
Imports System.text
#End Region
Partial Public Class frmSampleStatus
    Inherits System.Windows.Forms.Form

#Region "Preview "

    ''' <summary>
    ''' Builds an HTML enquiries summary with one column per ShCode, writes it to Report.html under
    ''' the common application data folder, and opens that file in a new frmReports window. Cond is
    ''' appended straight after the join conditions of every query, so it must be empty or begin
    ''' with a connector such as " and". The agent columns come first, then the columns for buyers
    ''' without an agent, then a Total Packages column.
    ''' </summary>
    Private Sub HTMLEnquirySummary(ByVal Cond As String)
        Dim FS As FileStream
        Dim sw As StreamWriter
        Dim bolagent As Boolean
        Dim Sumpcs As Integer
        Dim dsDetail As DataSet
        Dim dsAgent As DataSet
        Dim DSAgentData As DataSet
        Dim ds As DataSet
        Dim dsCompany As DataSet
        Dim rowg() As DataRow
        Dim ConfPcs() As Integer
        Dim DropPcs() As Integer
        Dim sql As String
        Dim datestr As String
        Dim Report As frmReports
        Dim ActivePcs() As Integer
        Dim Service As WovenServ.WovenService
        Dim SeaCon As String
        Dim I, J As Integer
        Dim td As String
        Try

            ds = New DataSet
            dsAgent = New DataSet
            dsDetail = New DataSet
            DSAgentData = New DataSet
            dsCompany = New DataSet
            Service = New WovenServ.WovenService
            ' Each cell's text is prefixed with this font tag so it renders in Verdana size 2.
            td = "<font face = verdana size =2>"

            ' Counts enquiries per agent ShCode, found by matching the agent record G.AccId to the
            ' buyer's AgentId. Each row becomes one agent column, and its row index is that
            ' column's slot in the count arrays.
            sql = " select  G.ShCode,count(G.ShCode) as Total " & _
            " from tblgenmst as G ,tblenqhdr as H ,tblBuyermst as B  " & _
        " where G.AccId = B.AgentId and B.BuyerId = H.BuyerId " & Cond & " group by G.ShCode"
            SeaCon = Service.ExecuteQuery(Trim(sql)).OuterXml
            ds = GetDataSet(SeaCon, "")
            ' A result with no table means no matching agent enquiries, so the method stops before
            ' any file is touched.
            If ds.Tables.Count = 0 Then
                MsgBox("Records not Found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If



            ' Counts enquiries from buyers whose AgentId is 0, grouped by the buyer's own ShCode;
            ' these rows become the extra columns after the agent columns.
            sql = " select  B.ShCode,count(buyer) as Total from tblenqhdr as H ,tblBuyermst as B             where B.BuyerId = H.BuyerId And B.AgentId = 0 " & Cond & " group by B.ShCode"
            SeaCon = Service.ExecuteQuery(Trim(sql)).OuterXml
            dsAgent = GetDataSet(SeaCon, "")
            ' A table is present only when at least one such buyer matched, so bolagent decides
            ' whether the direct-buyer columns are drawn.
            If dsAgent.Tables.Count > 0 Then 'search for any agent is there.
                bolagent = True
            End If
            ' Splits the agent counts by Status; the later rows pick out Status Y, N and P from
            ' this table.
            sql = " select G.ShCode,count(G.Shcode) as Cnt,Status " & _
         " from tblgenmst as G ,tblenqhdr as H ,tblBuyermst as B " & _
         " where G.AccId = B.AgentId and B.BuyerId = H.BuyerId  " & Cond & " group by G.ShCode,Status order by Status"

            SeaCon = Service.ExecuteQuery(Trim(sql)).OuterXml
            dsDetail = GetDataSet(SeaCon, "")
            If dsDetail.Tables.Count = 0 Then
                MsgBox("Records not Found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            ' The same Status split for buyers without an agent. An empty result is allowed here;
            ' each lookup below checks DSAgentData.Tables.Count first.
            sql = "select  B.ShCode,count(buyer) as Cnt,status from tblenqhdr as H ,tblBuyermst as B           where B.BuyerId = H.BuyerId And B.AgentId = 0 " & Cond & " group by B.ShCode,status"
            SeaCon = Service.ExecuteQuery(Trim(sql)).OuterXml
            DSAgentData = GetDataSet(SeaCon, "")

            If bolagent Then
                ' The upper bound (n-1)+m gives n+m slots. Slots 0 to n-1 hold the agent columns
                ' and slots n to n+m-1 hold the direct buyers; for example, n=3 and m=2 give
                ' ReDim(4), which is five slots.
                ReDim ActivePcs((ds.Tables(0).Rows.Count - 1) + dsAgent.Tables(0).Rows.Count)
                ReDim ConfPcs((ds.Tables(0).Rows.Count - 1) + dsAgent.Tables(0).Rows.Count)
                ReDim DropPcs((ds.Tables(0).Rows.Count - 1) + dsAgent.Tables(0).Rows.Count)
            Else
                ReDim ActivePcs(ds.Tables(0).Rows.Count - 1)
                ReDim ConfPcs(ds.Tables(0).Rows.Count - 1)
                ReDim DropPcs(ds.Tables(0).Rows.Count - 1)
            End If
            ' Dir returns the file name when the file exists, so a non-zero length means an
            ' earlier report is there and it is deleted first.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) Then
                Kill(Application.CommonAppDataPath & "\Report.html")
            End If


            ' FileMode.Create starts the report from an empty file.
            FS = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            sw = New StreamWriter(FS)

            datestr = "<html><body>"
            datestr &= "<table width = 1000>"

            ' The header company comes from the chosen company when TxtCompany.Tag is set;
            ' otherwise it comes from the global company data.
            If Val(TxtCompany.Tag) > 0 Then
                sql = "select Company,Addr1,Addr2,Addr3,Area,City,Pincode from tblcompanymst where companyid = " & TxtCompany.Tag

                SeaCon = Service.ExecuteQuery(Trim(sql)).OuterXml
                dsCompany = GetDataSet(SeaCon, "")
                datestr &= "<tr>"
                ' The date is written as the full month name, the day, a comma, and the year, with
                ' no space after the comma.
                datestr &= "<td align = left >" & td & dsCompany.Tables(0).Rows(0).Item("Company") & "</td><td align = right>" & td & MonthName(Month(Now), False) & " " & Now.Day.ToString & "," & Now.Year.ToString & "</td>"
                datestr &= "</tr>"
                datestr &= "<tr>"
                With dsCompany.Tables(0).Rows(0)
                    ' Only non-empty address parts are joined, each after the first with a comma,
                    ' and the pincode follows " - ". For example, Addr1 "X", empty Addr2 and
                    ' Addr3, Area "A", City "Y" and Pincode "1" give "X,A,Y - 1".
                    datestr &= "<td align = left >" & td & IIf(.Item("Addr1").Length > 0, .Item("Addr1"), "") & IIf(.Item("Addr2").Length > 0, "," & .Item("Addr2"), "") & _
                        IIf(.Item("Addr3").Length > 0, "," & .Item("Addr3"), "") & IIf(.Item("Area").Length > 0, "," & .Item("Area"), "") & _
                        IIf(.Item("City").Length > 0, "," & .Item("City"), "") & _
                        IIf(.Item("Pincode").Length > 0, " - " & .Item("Pincode"), "")
                End With
                datestr &= "</td><td>&nbsp;</td>"
            Else
                ' With no global company data, the header table is skipped and rendering resumes
                ' at the report title.
                If gblCompanyDS.Tables.Count = 0 Then
                    GoTo line1
                End If
                ' The table whose first row's first cell is "Company" marks the table right after
                ' it as the company table, which is renamed so it can be found by name. Every
                ' table checked must have a row, and a next table must exist.
                For J = 0 To gblCompanyDS.Tables.Count - 1
                    If gblCompanyDS.Tables(J).Rows(0).Item(0) = "Company" Then
                        gblCompanyDS.Tables(J + 1).TableName = "Company"
                        Exit For
                    End If
                Next
                ' If no table got the name, the header is skipped.
                If gblCompanyDS.Tables.Contains("Company") Then
                Else
                    GoTo line1
                End If
                ' Picks the current company's row; only the first match is rendered.
                rowg = gblCompanyDS.Tables("Company").Select(" CompanyId = '" & gblCompDet.CompanyId.ToString & "'")
                datestr &= "<tr>"
                datestr &= "<td align = left >" & td & rowg(0).Item("Company") & "</td><td align = right>" & td & MonthName(Month(Now), False) & " " & Now.Day.ToString & "," & Now.Year.ToString & "</td>"
                datestr &= "</tr>"

                datestr &= "<tr>"
                datestr &= "<td align = left >" & td & IIf(rowg(0).Item("Addr1").Length > 0, rowg(0).Item("Addr1"), "") & IIf(rowg(0).Item("Addr2").Length > 0, "," & rowg(0).Item("Addr2"), "") & _
                    IIf(rowg(0).Item("Addr3").Length > 0, "," & rowg(0).Item("Addr3"), "") & IIf(rowg(0).Item("Area").Length > 0, "," & rowg(0).Item("Area"), "") & _
                    IIf(rowg(0).Item("City").Length > 0, "," & rowg(0).Item("City"), "") & _
                    IIf(rowg(0).Item("Pincode").Length > 0, " - " & rowg(0).Item("Pincode"), "")
                datestr &= "</td><td>&nbsp;</td>"
            End If
            datestr &= "</tr></table>"
' The title and period lines are rendered whether or not a header was written.
line1:

            datestr &= "<H4 Align=Center > <Font Face=Verdana>ENQUIRIES SUMMARY</Font></H4>"
            ' The period line appears only when filtering by date is on.
            If ChkWithDate.Checked Then
                datestr &= "<h6 align = center> <Font Face=Verdana> For the period : " & DtpFrom.Value.ToShortDateString & " - " & DtpTo.Value.ToShortDateString & "</h6>"
            End If
            ' The season line appears only when a season id is set.
            If Val(txtseason.Tag) <> 0 Then datestr &= "<h6 align = left> <Font Face=Verdana> Season : " & txtseason.Text & "</h6>"
            ' SeaCon is reused here as the width attribute for the ShCode header cells. With
            ' agents, 800 is divided by (n-1+m); for example, n=3 and m=2 give 800/4=200. With one
            ' agent row or none, it is a single space and no width is set.
            If ds.Tables(0).Rows.Count > 1 Then 'search for any record is there for the given selection
                If bolagent Then
                    SeaCon = " width = " & (800 / (ds.Tables(0).Rows.Count - 1 + dsAgent.Tables(0).Rows.Count)).ToString
                Else
                    SeaCon = " width = " & (800 / (ds.Tables(0).Rows.Count - 1)).ToString
                End If

            Else
                SeaCon = " "
            End If
            datestr &= "<TABLE border=1 cellspacing=0 width=1000 bordercolordark=white bordercolorlight=gray>"

            ' The header row has a label cell, the agent ShCodes, the direct-buyer ShCodes, and a
            ' Total Packages cell, in the same order the data rows use.
            datestr &= "<tr><TD>" & "Tot Pcs" & "</TD>"
            For I = 0 To ds.Tables(0).Rows.Count - 1
                datestr &= "<TD align = center " & SeaCon & "><b>" & td & ds.Tables(0).Rows(I).Item(0) & "</TD>" 'many short code
            Next
            If bolagent Then
                For I = 0 To dsAgent.Tables(0).Rows.Count - 1
                    datestr &= "<TD align = center " & SeaCon & "><b>" & td & dsAgent.Tables(0).Rows(I).Item(0) & "</TD>" 'many short code
                Next
            End If
            datestr &= "<td align = center ><b>" & td & "Total Packages" & "</td></tr>"
            datestr &= "<tr><TD>" & td & "Recieved" & "</TD>"
            ' Received shows each column's total count. Sumpcs gathers the row total through Val
            ' and is reset to 0 before the next row.
            For I = 0 To ds.Tables(0).Rows.Count - 1
                datestr &= "<TD align = center>" & td & ds.Tables(0).Rows(I).Item(1) & "</TD>" 'Recieved
                Sumpcs += Val(ds.Tables(0).Rows(I).Item(1))
            Next
            If bolagent Then
                For I = 0 To dsAgent.Tables(0).Rows.Count - 1
                    datestr &= "<TD align = center>" & td & dsAgent.Tables(0).Rows(I).Item(1) & "</TD>" 'Recieved
                    Sumpcs += Val(dsAgent.Tables(0).Rows(I).Item(1))
                Next
            End If
            datestr &= "<td align = center>" & td & Sumpcs.ToString & "&nbsp;</td></tr>"
            Sumpcs = 0

            If bolagent Then
                ' The spacer spans the label, the data columns and the total column: n+m+2 cells,
                ' so n=3 and m=2 give colspan 7.
                datestr &= "<tr><td colspan = " & ds.Tables(0).Rows.Count + 2 + dsAgent.Tables(0).Rows.Count & "> &nbsp;</td></tr>"
            Else
                datestr &= "<tr><td colspan = " & ds.Tables(0).Rows.Count + 2 & "> &nbsp;</td></tr>"
            End If
            'For Confirmed
            datestr &= "<tr><TD>" & td & "Confirmed" & "</TD>"
            For J = 0 To ds.Tables(0).Rows.Count - 1
                ' Confirmed counts are Status Y rows for this ShCode. Only the first match is
                ' used, and a missing match shows 0 and leaves the slot at 0.
                rowg = dsDetail.Tables(0).Select(" ShCode = '" & ds.Tables(0).Rows(J).Item(0) & "' and Status = 'Y'")
                datestr &= "<TD align = center>" & td & "&nbsp;"
                If rowg.Length > 0 Then
                    datestr &= rowg(0).Item(1)
                    ConfPcs(J) = Val(rowg(0).Item(1))
                    Sumpcs = Sumpcs + ConfPcs(J)
                Else
                    datestr &= "0"
                End If
                datestr &= "</td>"
            Next
            If bolagent Then
                For J = 0 To dsAgent.Tables(0).Rows.Count - 1
                    datestr &= "<TD align = center>" & td & "&nbsp;"
                    ' Without a direct-buyer detail table, each direct column shows 0.
                    If DSAgentData.Tables.Count > 0 Then
                        rowg = DSAgentData.Tables(0).Select(" ShCode = '" & dsAgent.Tables(0).Rows(J).Item(0) & "' and Status = 'Y'")
                        If rowg.Length > 0 Then
                            datestr &= rowg(0).Item(1)
                            ' The offset n puts the direct-buyer counts after the agent slots in
                            ' the array.
                            ConfPcs(ds.Tables(0).Rows.Count + J) = Val(rowg(0).Item(1))
                            Sumpcs = Sumpcs + ConfPcs(ds.Tables(0).Rows.Count + J)
                        Else
                            datestr &= "0"
                        End If
                    Else
                        datestr &= "0"
                    End If
                    datestr &= "</td>"
                Next
            End If
            datestr &= "<td align = center>" & td & Sumpcs.ToString & "</td>"

            Sumpcs = 0
            datestr &= "</tr>"
            If bolagent Then
                datestr &= "<tr><td colspan = " & ds.Tables(0).Rows.Count + 2 + dsAgent.Tables(0).Rows.Count & "> &nbsp;</td></tr>"
            Else
                datestr &= "<tr><td colspan = " & ds.Tables(0).Rows.Count + 2 & "> &nbsp;</td></tr>"
            End If
            datestr &= "<tr><TD>" & td & "Dropped" & "</TD>"
            For J = 0 To ds.Tables(0).Rows.Count - 1
                ' Dropped counts are Status N rows, built the same way as the Confirmed row.
                rowg = dsDetail.Tables(0).Select(" ShCode = '" & ds.Tables(0).Rows(J).Item(0) & "' and Status = 'N'")
                datestr &= "<TD align = center>" & td & "&nbsp;"
                If rowg.Length > 0 Then
                    datestr &= rowg(0).Item(1)
                    DropPcs(J) = Val(rowg(0).Item(1))
                    Sumpcs = Sumpcs + DropPcs(J)
                Else
                    datestr &= "0"
                End If
                datestr &= "</td>"

            Next
            If bolagent Then
                For J = 0 To dsAgent.Tables(0).Rows.Count - 1
                    datestr &= "<TD align = center>" & td & "&nbsp;"
                    If DSAgentData.Tables.Count > 0 Then
                        rowg = DSAgentData.Tables(0).Select(" ShCode = '" & dsAgent.Tables(0).Rows(J).Item(0) & "' and Status = 'N'")
                        If rowg.Length > 0 Then
                            datestr &= rowg(0).Item(1)
                            ' The same n offset is used for the direct-buyer dropped counts.
                            DropPcs(ds.Tables(0).Rows.Count + J) = Val(rowg(0).Item(1))
                            Sumpcs = Sumpcs + DropPcs(ds.Tables(0).Rows.Count + J)
                        Else
                            datestr &= "0"
                        End If
                    Else
                        datestr &= "0"
                    End If
                    datestr &= "</td>"
                Next
            End If
            datestr &= "<td align = center>" & td & Sumpcs.ToString & "</td>"
            Sumpcs = 0
            datestr &= "</tr>"
            If bolagent Then
                datestr &= "<tr><td colspan = " & ds.Tables(0).Rows.Count + 2 + dsAgent.Tables(0).Rows.Count & "> &nbsp;</td></tr>"
            Else
                datestr &= "<tr><td colspan = " & ds.Tables(0).Rows.Count + 2 & "> &nbsp;</td></tr>"
            End If

            datestr &= "<tr><TD><b>" & td & "Balance Active</b></TD>"
            For J = 0 To ds.Tables(0).Rows.Count - 1
                ' Balance Active counts are Status P rows, shown in bold.
                rowg = dsDetail.Tables(0).Select(" ShCode = '" & ds.Tables(0).Rows(J).Item(0) & "' and Status = 'P'")
                datestr &= "<TD align = center><b>" & td & "&nbsp;"
                If rowg.Length > 0 Then
                    datestr &= rowg(0).Item(1)
                    ActivePcs(J) = Val(rowg(0).Item(1))
                    Sumpcs = Sumpcs + ActivePcs(J)
                Else
                    datestr &= "0"
                End If
                datestr &= "</b></td>"


            Next
            If bolagent Then
                For J = 0 To dsAgent.Tables(0).Rows.Count - 1
                    datestr &= "<TD align = center><b>" & td & "&nbsp;"
                    If DSAgentData.Tables.Count > 0 Then
                        rowg = DSAgentData.Tables(0).Select(" ShCode = '" & dsAgent.Tables(0).Rows(J).Item(0) & "' and Status = 'P'")
                        If rowg.Length > 0 Then
                            datestr &= rowg(0).Item(1)
                            ' The same n offset is used for the direct-buyer active counts.
                            ActivePcs(ds.Tables(0).Rows.Count + J) = Val(rowg(0).Item(1))
                            Sumpcs = Sumpcs + ActivePcs(ds.Tables(0).Rows.Count + J)
                        Else
                            datestr &= "0"
                        End If
                    Else
                        datestr &= "0"
                    End If
                    datestr &= "</b></td>"
                Next
            End If
            datestr &= "<td align = center><b>" & td & Sumpcs.ToString & "</b></td>"
            Sumpcs = 0
            datestr &= "</tr>"
            datestr &= "</table></Body></html>"

            ' The whole page is written in one call, and the writer is closed before the report
            ' window opens the file, so the file is complete when it is read.
            sw.Write(datestr)
            sw.Close()
            FS.Close()

            Report = New frmReports
            ' The report window is pointed at the file just written.
            Report.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")

            Report.Show()

        Catch ex As Exception
            ' Any error resets the cursor and shows its message. It then closes the writer and
            ' stream if they were opened and deletes the partly written report, so no incomplete
            ' file remains for the next run.
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            If sw IsNot Nothing Then sw.Close()
            If FS IsNot Nothing Then FS.Close()
            If Len(Dir(Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) Then
                Kill(Application.CommonAppDataPath & "\Report.html")
            End If

        End Try

    End Sub

#End Region

End Class
