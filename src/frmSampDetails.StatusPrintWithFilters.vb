Imports System.IO

Partial Public Class frmSampDetails

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds an HTML sample status report from the filter boxes, saves it as Report.html in the
    ''' common application data folder and opens it in a frmReports window. The steps run in a fixed
    ''' order: build the filter clause, run one grouped query through the web service, add the
    ''' optional filter table, add the main table (with optional colour and size rows under each
    ''' sample), add the totals row, then write the file and show it.
    ''' </summary>
    Private Function SampleStatusPrint1()


        ' strHeader and the ...Hide variables are set to "H" when their filter is used. Later they
        ' decide which rows go into the filter table above the main table.
        Dim SqlStr, strHeader, strBy, strProgHide, strStyleHide, strGarmentHide, strMerchandiserHide, strSeasonHide As String
        Dim Ds As New DataSet
        Dim dsEx As New DataSet
        Dim DsFab1 As DataSet
        Dim filestm As FileStream
        Dim strOut As StreamWriter
        Dim Fn, Fn1 As Integer
        ' SBy1 collects extra WHERE conditions, each starting with " and ", that are appended
        ' after the fixed joins. It starts as Nothing, which VB concatenation treats as an empty
        ' string, so with no filters the query returns every sample.
        Dim SBy1 As String
        '*********For ServiceChanges************
        Dim sqlstring, strResult As String
        ' Every query in this function goes through this service object, and each answer comes
        ' back as XML.
        Dim ws As New WovenServ.WovenService

        Dim DRCoName, DRProg As DataRow
        ' FinSum and OrdSum are running totals for the totals row. They are added to only from the
        ' main sample rows, so the colour and size rows never count twice.
        Dim FinSum As Double = 0
        Dim OrdSum As Double = 0

        ' Any error while building the filter is swallowed by the empty Catch. The query then runs
        ' with whatever conditions were added before the error.
        Try
            ' Each lookup box keeps the chosen record's id in its Tag. Val of an empty or
            ' non-numeric Tag gives 0, so a cleared box adds no condition.
            If Val(txtCompany.Tag) > 0 Then
                SBy1 = SBy1 & " and  Co.CompanyId = " & Val(txtCompany.Tag)
                strBy = "H"
            End If

            ' A buyer filter sets strHeader, and that flag later adds the Buyer row to the filter
            ' table.
            If Val(txtBuyer.Tag) > 0 Then
                SBy1 = SBy1 & " and  B.BuyerId = " & Val(txtBuyer.Tag)
                strHeader = "H"
            End If

            If Val(txtGarment.Tag) > 0 Then
                SBy1 = SBy1 & " and  G.GarmentId = " & Val(txtGarment.Tag)
                strGarmentHide = "H"
            End If
            If Val(txtMerchandiser.Tag) > 0 Then
                SBy1 = SBy1 & " and  U.UserId = " & Val(txtMerchandiser.Tag)
                strMerchandiserHide = "H"

            End If

            ' Program Ref and Style are tested on the box text but filtered by the Tag. The Tag
            ' holds a comma-separated list of quoted values for an IN list, such as 'A','B'.
            If Len(txtProgramRef.Text) > 0 Then
                SBy1 = SBy1 & " and  S.Purpose in(" & Trim(txtProgramRef.Tag) & ")"
                strProgHide = "H"

            End If
            If Len(txtStyle.Text) > 0 Then
                SBy1 = SBy1 & " and  S.Style in(" & Trim(txtStyle.Tag) & ")"
                strStyleHide = "H"
            End If

            If Val(txtSeason.Tag) > 0 Then
                SBy1 = SBy1 & " and  S.SeasonId = " & Val(txtSeason.Tag)
                strSeasonHide = "H"
            End If
        Catch ex As Exception

        End Try
        Try



            Dim Bln As Boolean = False

            '*************ServiceChanges*********************
            strResult = "Set DateFormat DMY"
            ' Set DateFormat DMY makes the server read date literals day first. Style 103 returns
            ' dates as dd/mm/yyyy text and style 108 returns times as hh:mi:ss. Grouping gives one
            ' row per sample, with OrdQty and FinQty summed over its assortment lines, and isnull
            ' turns a missing FinQty sum into 0. SampleSNo is returned under the name SampNo for
            ' display, while the internal SampNo comes back as SNO for the colour query.
            strResult = strResult & " select S.SampleSNo as SampNo,S.Purpose as ProgramRef,S.SampNo as SNO,co.Company,U.UserName as Merchandiser,B.Buyer, " _
                         & " G.Garment as Description, S.OrderNo,S.Style,Sum(OrdQty) as OrdQty,isnull(Sum(finQty),0) as FinQty, " _
                         & " Convert(Varchar(10),SampDate,103) as ReqIssueDate,Convert(Varchar(10),DelReqDate,103) as DelReqDate, " _
                         & " Convert(varchar(10),ReqTime,108) as ReqTime,SampleType as PurPose," _
                         & "Convert(varchar(10),JToBecompDate,103) as AcceptedOn " _
                         & " from tblSampleHdr S,tblSampleAssort D, " _
                         & " tblBuyerMst B,tblUSerMst U,tblGarmentMst G,tblCompanyMst CO " _
                         & " Where S.SampNo = D.SampNo And B.BuyerID=s.BuyerID " _
                         & " And U.UserID=s.UserID And G.GarmentID = S.GarmentID " _
                         & " And co.CompanyID=S.CompID" & SBy1 _
                         & " Group by S.SampleSNo,SampDate,SampDate,DelReqDATe,s.ReqTime," _
                         & " B.Buyer,s.OrderNo,S.Style,U.UserName,G.Garment,S.Sampletype,Co.company,S.JTobecompDate,s.SampNo,S.Purpose"


            '************************************************
            strResult = ws.ExecuteQuery(strResult).OuterXml

            ' The XML text from the service is turned into a DataSet by modCommon.GetDataSet.
            Ds = modCommon.GetDataSet(strResult, "")

            ' sqlstring accumulates the whole HTML page. SqlStr holds only the filter table, which
            ' joins the page only when a filter flag is set.
            sqlstring = "<HTML> <Body>"

            Try
                ' If the result has no tables, nothing is written and no report window opens.
                If Ds.Tables.Count > 0 Then
                    sqlstring = sqlstring & "<center><Font face ='Courier New' size=4><b>SAMPLE STATUS </b></font></center>"
                    If Ds.Tables(0).Rows.Count > 0 Then
                        ' Filter values are read from the first result row, because a filter makes
                        ' them the same on every row. If the Style filter holds several styles,
                        ' only the first row's style is shown. Program Ref instead shows the box
                        ' text as typed.
                        DRCoName = Ds.Tables(0).Rows(0)
                        SqlStr = SqlStr & "<TABLE  border=1 cellspacing=0 width = 50% bordercolordark=white bordercolorlight=gray>"
                        SqlStr = SqlStr & "<TR bordercolordark=White  bordercolorlight=Gray>"

                        If strHeader = "H" Then
                            SqlStr = SqlStr & "<TR bordercolordark=White  bordercolorlight=Gray>"
                            SqlStr = SqlStr & "<td align=Left Width = 30%><Font Size =  1 face = verdana><B>Buyer</B> </font></td>"
                            SqlStr = SqlStr & "<td align=Left Width = 70%><Font Size =  1 face = verdana>" & Trim(DRCoName.Item("Buyer")) & " &nbsp; </font></td>"
                            SqlStr = SqlStr & "</TR>"

                        End If

                        If strProgHide = "H" Then
                            SqlStr = SqlStr & "<TR bordercolordark=White  bordercolorlight=Gray>"
                            SqlStr = SqlStr & "<td align=Left Width = 30%><Font Size =  1 face = verdana><B>Program Ref</B> </font></td>"
                            SqlStr = SqlStr & "<td align=Left Width = 70%><Font Size =  1 face = verdana>" & Trim(txtProgramRef.Text) & " &nbsp; </font></td>"
                            SqlStr = SqlStr & "</TR>"

                        End If
                        If strStyleHide = "H" Then
                            SqlStr = SqlStr & "<TR bordercolordark=White  bordercolorlight=Gray>"
                            SqlStr = SqlStr & "<td align=Left Width = 30%><Font Size =  1 face = verdana><B>Style</B> </font></td>"
                            SqlStr = SqlStr & "<td align=Left Width = 70%><Font Size =  1 face = verdana>" & Trim(DRCoName.Item("Style")) & " &nbsp; </font></td>"
                            SqlStr = SqlStr & "</TR>"

                        End If
                        If strGarmentHide = "H" Then
                            SqlStr = SqlStr & "<TR bordercolordark=White  bordercolorlight=Gray>"
                            SqlStr = SqlStr & "<td align=Left Width = 30%><Font Size =  1 face = verdana><B>Garment</B> </font></td>"
                            SqlStr = SqlStr & "<td align=Left Width = 70%><Font Size =  1 face = verdana>" & Trim(DRCoName.Item("Description")) & " &nbsp; </font></td>"
                            SqlStr = SqlStr & "</TR>"

                        End If
                        If strMerchandiserHide = "H" Then
                            SqlStr = SqlStr & "<TR bordercolordark=White  bordercolorlight=Gray>"
                            SqlStr = SqlStr & "<td align=Left Width = 30%><Font Size =  1 face = verdana><B>Merchandiser</B> </font></td>"
                            SqlStr = SqlStr & "<td align=Left Width = 70%><Font Size =  1 face = verdana>" & Trim(DRCoName.Item("Merchandiser")) & " &nbsp; </font></td>"
                            SqlStr = SqlStr & "</TR>"

                        End If
                        ' If no flag is set, SqlStr is dropped and the page goes straight from the
                        ' title to the main table.
                        If strHeader = "H" Or strGarmentHide = "H" Or strStyleHide = "H" Or strSeasonHide = "H" Or strMerchandiserHide = "H" Or strProgHide = "H" Then
                            sqlstring = sqlstring & SqlStr
                        End If

                        DRCoName = Nothing

                    End If

                    ' Each row of the main table has nine fixed cells plus up to four optional
                    ' ones. The Merchandiser, Buyer and Garment columns appear only when their box
                    ' is empty, and the Program Ref column only when the Company box is empty. The
                    ' same four tests are repeated in the data rows, the colour header, the colour
                    ' rows and the totals row, so every row keeps the same cell count. Changing
                    ' one test means changing it in all five places.
                    sqlstring = sqlstring & "<BR><Table Border = 1 width=1050 cellspacing=0  bordercolordark=white bordercolorlight=gray>"
                    sqlstring = sqlstring & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    sqlstring = sqlstring & "<TD><Font size=1 > SampNO</TD>"
                    If Len(txtCompany.Text) = 0 Then sqlstring = sqlstring & "<TD><Font size=1>Program Ref</font></TD>"
                    If Len(txtMerchandiser.Text) = 0 Then sqlstring = sqlstring & "<TD><Font size=1> Merchandiser</font></TD>"
                    If Len(txtBuyer.Text) = 0 Then sqlstring = sqlstring & "<TD><Font size=1> Buyer</font></TD>"
                    sqlstring = sqlstring & "<TD><Font size=1>Style</font></TD>"
                    If Len(txtGarment.Text) = 0 Then sqlstring = sqlstring & "<TD><Font size=1> Garment</font></TD>"
                    sqlstring = sqlstring & "<TD><Font size=1>OrderNo</font></TD>"
                    sqlstring = sqlstring & "<TD><Font size=1>OrdQty</font></TD>"
                    sqlstring = sqlstring & "<TD><Font size=1>FinQty</font></TD>"
                    sqlstring = sqlstring & "<TD><Font size=1>RI Date</font></TD>"
                    sqlstring = sqlstring & "<TD><Font size=1>Del.Date</font></TD>"
                    sqlstring = sqlstring & "<TD><Font size=1>DelAcceptDt</font></TD>"
                    sqlstring = sqlstring & "<TD><Font size=1>Purpose</font></TD></TR>"

                    ' There is one pass per grouped sample row. The colour and size rows for that
                    ' sample are written straight after its main row.
                    For Fn = 0 To Ds.Tables(0).Rows.Count - 1
                        DRProg = Ds.Tables(0).Rows(Fn)


                        sqlstring = sqlstring & "<TR bordercolordark=White  bordercolorlight=Gray>"
                        ' Val reads only the leading number, so a sample number such as 0012
                        ' prints as 12.
                        sqlstring = sqlstring & "<TD><Font size=1 color=Blue>" & Val(DRProg.Item("Sampno")) & "&nbsp;</font></TD>"
                        If Len(txtCompany.Text) = 0 Then sqlstring = sqlstring & "<TD><Font size=1 Color=Blue>" & Trim(DRProg.Item("ProgramRef")) & "&nbsp;</font></TD>"
                        If Len(txtMerchandiser.Text) = 0 Then sqlstring = sqlstring & "<TD><Font size=1 color=Blue>" & Trim(DRProg.Item("Merchandiser")) & "&nbsp;</font></TD>"
                        If Len(txtBuyer.Text) = 0 Then sqlstring = sqlstring & "<TD><Font size=1 color=blue>" & Trim(DRProg.Item("Buyer")) & "&nbsp;</font></TD>"
                        sqlstring = sqlstring & "<TD><Font size=1 color=blue>" & Trim(DRProg.Item("Style")) & "&nbsp;</font></TD>"
                        If Len(txtGarment.Text) = 0 Then sqlstring = sqlstring & "<TD><Font size=1 color=Blue>" & Trim(DRProg.Item("Description")) & "&nbsp;</font></TD>"
                        sqlstring = sqlstring & "<TD><Font size=1 color=Blue>" & Trim(DRProg.Item("OrderNo")) & "&nbsp;</font></TD>"
                        sqlstring = sqlstring & "<TD><Font size=1 color=blue>" & Val(DRProg.Item("OrdQty")) & "&nbsp;</font></TD>"
                        ' For example, two samples with OrdQty 10 and 5 and FinQty 4 and 0 give
                        ' totals of 15 and 4.
                        OrdSum = OrdSum + Val(DRProg.Item("OrdQty"))
                        sqlstring = sqlstring & "<TD><Font size=1 Color=Blue>" & Val(DRProg.Item("FinQty")) & "&nbsp;</font></TD>"
                        FinSum = FinSum + Val(DRProg.Item("FinQty"))
                        sqlstring = sqlstring & "<TD><Font size=1 color=blue>" & Trim(DRProg.Item("ReqIssueDate")) & "&nbsp;</font></TD>"
                        sqlstring = sqlstring & "<TD><Font size=1 color=blue>" & Trim(DRProg.Item("DelReqDate")) & "&nbsp;</font></TD>"

                        ' The value 01/01/1900 prints as an empty black cell. Any other accepted
                        ' date prints as returned, in blue.
                        If Trim(DRProg.Item("AcceptedOn")) = "01/01/1900" Then
                            sqlstring = sqlstring & "<TD><Font size=1>" & Trim("") & "&nbsp;</font></TD>"
                        Else
                            sqlstring = sqlstring & "<TD><Font size=1 color=blue>" & Trim(DRProg.Item("AcceptedOn")) & "&nbsp;</font></TD>"
                        End If
                        sqlstring = sqlstring & "<TD><Font size=1 Color=Blue>" & Trim(DRProg.Item("Purpose")) & "&nbsp;</font></TD></TR>"

                        ' When ChkColor is checked, each sample gets a sub-header and then one row
                        ' per colour and size. These rows come from a separate service query for
                        ' each sample, so the number of calls grows with the number of samples.
                        If ChkColor.Checked Then

                            ' The query selects by the internal number SNO, not the displayed
                            ' SampNo, and orders the rows by Progid, colour and size.
                            ' StrCompCond() appends its own condition to the WHERE clause.
                            strResult = " Select Sd.Color,Sd.Asize,S.OrdQty,Sd.FinQty, convert(varchar(10),CompleteOn,103) as CompDate, Convert(Varchar(10),completeTime,108) as CompTime  from tblSampleSizeDtl SD,tblSampleAssort S  where S.SampNo =" & Val(DRProg.Item("SNO")) & " And S.SampNo = Sd.SampNo " & StrCompCond() & " And S.ColorslNo=SD.colorSlNo And S.Sizeslno=Sd.SizeslNo Order by Progid,Sd.colorslNO,Sd.SizeSlno"
                            strResult = ws.ExecuteQuery(strResult).OuterXml


                            DsFab1 = modCommon.GetDataSet(strResult, "")


                            ' A result with no tables adds no sub-header and no detail rows for
                            ' this sample.
                            If DsFab1.Tables.Count > 0 Then
                                Try

                                    ' The blank cells pad the sub-header so it has the same cell
                                    ' count as the main rows under the current filters.
                                    sqlstring = sqlstring & "<TR><TD><Font size=1>" & Trim("") & "&nbsp;</font></TD>"
                                    If Len(txtCompany.Text) = 0 Then sqlstring = sqlstring & "<TD><Font size=1>" & Trim("") & "&nbsp;</font></TD>"
                                    If Len(txtMerchandiser.Text) = 0 Then sqlstring = sqlstring & "<TD><Font size=1>" & Trim("") & "&nbsp;</font></TD>"
                                    If Len(txtBuyer.Text) = 0 Then sqlstring = sqlstring & "<TD><Font size=1>" & Trim("") & "&nbsp;</font></TD>"

                                    If Len(txtGarment.Text) = 0 Then sqlstring = sqlstring & "<TD><Font size=1>" & Trim("") & "&nbsp;</font></TD>"
                                    sqlstring = sqlstring & "<TD><Font size=1>Color</font></TD>"
                                    sqlstring = sqlstring & "<TD><Font size=1>Style</font></TD>"
                                    sqlstring = sqlstring & "<TD><Font size=1>OrdQty</font></TD>"
                                    sqlstring = sqlstring & "<TD><Font size=1>FinQty</font></TD>"
                                    sqlstring = sqlstring & "<TD><Font size=1>completedON/Time</font></TD>"
                                    sqlstring = sqlstring & "<TD><Font size=1>" & Trim("") & "&nbsp;</font></TD>"
                                    sqlstring = sqlstring & "<TD><Font size=1>" & Trim("") & "&nbsp;</font></TD>"
                                    sqlstring = sqlstring & "<TD><Font size=1>" & Trim("") & "&nbsp;</font></TD></TR>"

                                    ' The detail rows are printed in black, while the main rows
                                    ' use blue, which sets them apart in the page.
                                    For Fn1 = 0 To DsFab1.Tables(0).Rows.Count - 1
                                        sqlstring = sqlstring & "<TR><TD><Font size=1>" & Trim("") & "&nbsp;</font></TD>"
                                        If Len(txtCompany.Text) = 0 Then sqlstring = sqlstring & "<TD><Font size=1>" & Trim("") & "&nbsp;</font></TD>"
                                        If Len(txtMerchandiser.Text) = 0 Then sqlstring = sqlstring & "<TD><Font size=1>" & Trim("") & "&nbsp;</font></TD>"
                                        If Len(txtBuyer.Text) = 0 Then sqlstring = sqlstring & "<TD><Font size=1>" & Trim("") & "&nbsp;</font></TD>"
                                        If Len(txtGarment.Text) = 0 Then sqlstring = sqlstring & "<TD><Font size=1>" & Trim("") & "&nbsp;</font></TD>"
                                        sqlstring = sqlstring & "<TD><Font size=1>" & Trim(DsFab1.Tables(0).Rows(Fn1).Item("Color")) & "&nbsp;</font></TD>"
                                        sqlstring = sqlstring & "<TD><Font size=1>" & Trim(DsFab1.Tables(0).Rows(Fn1).Item("ASize")) & "&nbsp;</font></TD>"


                                        sqlstring = sqlstring & "<TD><Font size=1>" & Val(DsFab1.Tables(0).Rows(Fn1).Item("OrdQty")) & "&nbsp;</font></TD>"


                                        sqlstring = sqlstring & "<TD><Font size=1>" & Val(DsFab1.Tables(0).Rows(Fn1).Item("FinQty")) & "&nbsp;</font></TD>"


                                        ' The completion date and time are joined by a slash,
                                        ' giving text in the form dd/mm/yyyy/hh:mi:ss.
                                        sqlstring = sqlstring & "<TD><Font size=1>" & Trim(DsFab1.Tables(0).Rows(Fn1).Item("compDate")) & "/" & Trim(DsFab1.Tables(0).Rows(Fn1).Item("CompTime")) & "&nbsp;</font></TD>"


                                        sqlstring = sqlstring & "<TD><Font size=1>" & Trim("") & "&nbsp;</font></TD>"
                                        sqlstring = sqlstring & "<TD><Font size=1>" & Trim("") & "&nbsp;</font></TD>"
                                        sqlstring = sqlstring & "<TD><Font size=1>" & Trim("") & "&nbsp;</font></TD></TR>"
                                    Next


                                Catch ex As Exception
                                    ' Rethrowing sends the error to the Catch around the page
                                    ' build. There the whole report stops, so no file is written
                                    ' and no window opens.
                                    Throw
                                End Try



                            End If
                            '*********************************************************************
                        End If
                        ' DRProg is cleared after each row and then reassigned at the top of the
                        ' next pass.
                        DRProg = Nothing
                    Next
                    ' The totals row uses the same optional-cell tests and places the OrdQty and
                    ' FinQty sums after the Total label.
                    sqlstring = sqlstring & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    sqlstring = sqlstring & "<TD><Font size=1>" & Trim("") & "&nbsp;</font></TD>"
                    If Len(txtCompany.Text) = 0 Then sqlstring = sqlstring + "<TD><Font size=1>" & Trim("") & "&nbsp;</font></TD>"
                    If Len(txtMerchandiser.Text) = 0 Then sqlstring = sqlstring + "<TD><Font size=1>" & Trim("") & "&nbsp;</font></TD>"
                    If Len(txtBuyer.Text) = 0 Then sqlstring = sqlstring + "<TD><Font size=1>" & Trim("") & "&nbsp;</font></TD>"
                    If Len(txtGarment.Text) = 0 Then sqlstring = sqlstring + "<TD><Font size=1>" & Trim("") & "&nbsp;</font></TD>"
                    sqlstring = sqlstring + "<TD><Font size=1>" & Trim("") & "&nbsp;</font></TD>"
                    sqlstring = sqlstring + "<TD><Font size=1><B>Total</B></font></TD>"
                    sqlstring = sqlstring + "<TD><Font size=1><B>" & Val(OrdSum) & "</B></font></TD>"
                    sqlstring = sqlstring + "<TD><Font size=1><B>" & Val(FinSum) & "</B></font></TD>"
                    sqlstring = sqlstring + "<TD><Font size=1>" & Trim("") & "&nbsp;</font></TD>"
                    sqlstring = sqlstring + "<TD><Font size=1>" & Trim("") & "&nbsp;</font></TD>"
                    sqlstring = sqlstring + "<TD><Font size=1>" & Trim("") & "&nbsp;</font></TD>"
                    sqlstring = sqlstring + "<TD><Font size=1>" & Trim("") & "&nbsp;</font></TD></TR>"


                    ' FileMode.Create overwrites Report.html on every run, so each print replaces
                    ' the previous report. The writer and the stream are closed before the page is
                    ' loaded, which flushes the full text to disk first.
                    filestm = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
                    strOut = New StreamWriter(filestm)

                    strOut.Write(sqlstring)
                    strOut.Close()
                    filestm.Close()

                    ' A new report window is created on each print, so earlier report windows stay
                    ' open.
                    Dim FrmReps As New frmReports

                    ' The report window loads the saved file by its full path.
                    FrmReps.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
                    FrmReps.Show()
                    FrmReps.BringToFront()
                End If
            Catch ex As Exception
                ' This catch handles errors from building, saving or showing the page and displays
                ' the full exception text.
                MsgBox(ex.ToString, MsgBoxStyle.Critical, Text)
            End Try

        Catch ex As Exception
            ' This catch handles errors from the main query or the service call and also shows the
            ' full exception text.
            MsgBox(ex.ToString, MsgBoxStyle.Critical, Text)
        End Try

    End Function
    ''' <summary>
    ''' All three job-assignment radio buttons share the same refresh through Panena. If they sit in
    ''' one container, changing the choice raises CheckedChanged on both the button being cleared
    ''' and the one being set, so Panena runs twice.
    ''' </summary>
    Private Sub RadJobassignYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadJobassignYes.CheckedChanged
        Panena()
    End Sub
    Private Sub RadJobAssignNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadJobAssignNone.CheckedChanged
        Panena()
    End Sub
    Private Sub radJobAssignNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radJobAssignNo.CheckedChanged
        Panena()
    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblSeason.LinkClicked
        ' A made-up F2 key event lets the Season link open the same lookup as pressing F2 in the
        ' box.
        Dim ea As New KeyEventArgs(Keys.F2)
        Me.txtSeason_KeyDown(sender, ea)
    End Sub
    Private Sub txtSeason_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyDown
        ' Both F2 and Enter open the season lookup.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            SeasonHelp()
        End If
    End Sub
    Private Sub txtSeason_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyUp
        ' Emptying the box also clears the Tag, so Val(Tag) falls to 0. The season then stops
        ' filtering both the report and the style lookup.
        If Len(txtSeason.Text) = 0 Then
            txtSeason.Tag = "" : Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Opens a multi-select list of distinct styles from tblSampleHdr, narrowed by the company,
    ''' buyer, season and program refs already chosen. The selection is written back into txtStyle
    ''' in the form the report's IN filter expects.
    ''' </summary>
    Public Sub StyleHelp()
        Dim SOBJ As New clsGblSearch
        Dim StrCond As String
        Dim K As Integer
        Dim Gdh As clsGblSearch.GeneralDistinctHlpMulti
        Dim StrTab As String = "tblSampleHdr"
        Gdh = New clsGblSearch.GeneralDistinctHlpMulti

        ' len(Style)>0 leaves out samples with no style. Each later condition is added only when
        ' its filter is set.
        StrCond = "len(Style)>0"
        If Val(txtCompany.Tag) > 0 Then
            StrCond = StrCond & " and CompId=" & Val(txtCompany.Tag)
        End If
        If Val(txtBuyer.Tag) > 0 Then
            StrCond = StrCond & " and BuyerId=" & Val(txtBuyer.Tag)
        End If
        If Val(txtSeason.Tag) > 0 Then
            StrCond = StrCond & " and SeasonId=" & Val(txtSeason.Tag)
        End If

        If Len(txtProgramRef.Tag) > 0 Then
            StrCond = StrCond & " and  Purpose in(" & Trim(txtProgramRef.Tag) & ")"
        End If
        ' The box's current text is passed as the starting search. When Gdh.Ret is false, txtStyle
        ' is left as it was.
        Gdh = SOBJ.GeneralDistinctHelpMulti("Style", "Style", StrTab, StrCond, Trim(txtStyle.Text))
        If Gdh.Ret = True Then

            txtStyle.Text = Gdh.RetVal(0)
            ' Text gets the plain names joined by commas. Tag gets each name in quotes with any
            ' inner quote doubled, ready for an IN list. For example, picking A and O'B gives Text
            ' A,O'B and Tag 'A','O''B'.
            txtStyle.Tag = "'" & Replace(Gdh.RetVal(0), "'", "''") & "'"

            ' RetVal starts at index 0, which is handled above. The loop adds the remaining picks
            ' in the order they were returned.
            For K = 1 To UBound(Gdh.RetVal)
                txtStyle.Text = txtStyle.Text & "," & Gdh.RetVal(K)
                txtStyle.Tag = txtStyle.Tag & ",'" & Replace(Gdh.RetVal(K), "'", "''") & "'"
            Next
            ' After a pick, focus moves to the garment box.
            txtGarment.Focus()
        End If
        Gdh = Nothing
    End Sub

End Class
