Option Strict Off
Option Explicit On

Imports Microsoft.Win32
Imports VB = Microsoft.VisualBasic
Imports System.Web.Mail
Imports System.IO

Partial Friend Module ModReport

    Public Sub Win_TAReport(ByVal StrCond As String, ByVal blnCompleted As Boolean, Optional ByVal RepType As String = "Name")
        Dim strXml As System.Xml.XmlDocument
        Dim sHTML, tblHeader As String
        Dim n As Integer
        Dim Ds As DataSet
        Dim clsDs As WovenServ.WovenService
        Dim intRowCount, i As Integer
        Dim StrRes As String
        Dim p_procName As String
        Dim strSearch, strPurchased, strStock, strTransId, argstrStyle, strGRNNo As String
        Dim sqlAdap As System.Data.SqlClient.SqlDataAdapter
        Dim sqlComm As System.Data.SqlClient.SqlCommand
        Dim b As Boolean
        Dim ParamList() As WovenServ.SqlParameter
        strXml = New Xml.XmlDocument
        Ds = New DataSet
        ' The fixed "where 1=1" lets StrCond be empty or be appended as further "and ..." clauses
        ' without special cases for the first condition.
        p_procName = "select * from RptUpdateTAReport where 1=1 " & Trim(StrCond)
        clsDs = New WovenServ.WovenService
        Ds = New DataSet
        Try
            ' The query runs on the remote service, and the whole result comes back as XML before
            ' it is parsed into a DataSet; a failure here is caught below and only its message is
            ' shown.
            StrRes = clsDs.ExecuteQuery(Trim(p_procName)).OuterXml
            Ds = GetDataSet(StrRes)

            sHTML = "<HTML> <Boby>"
            sHTML = sHTML & "<center><Font face ='Courier New' size=4><b>Critical Path Status Report</b></font></center><BR>"
            ' Only a missing table reaches the "No Records" message. A table with no rows fails at
            ' Rows(0) just below and ends in the Catch instead, so no file is written.
            If Ds.Tables.Count <> 0 Then
                With Ds.Tables(0).Rows(0)
                    ' When blnCompleted is True, Status is shown once in a small box taken from
                    ' the first row. The per-row Status column and cell below are then left out.
                    If blnCompleted = True Then
                        sHTML = sHTML & "<table Border = 1 cellspacing=0 width = 250 bordercolordark=white bordercolorlight=gray>"
                        sHTML = sHTML & "<TR bordercolordark=White  bordercolorlight=Gray>"
                        sHTML = sHTML & "<Td width=100 align  = Left><Font size = 2>Status</Font></td>"
                        sHTML = sHTML & "<Td width= 150><Font size = 2>" & Trim(.Item("Status")) & "</Font> </td>"
                        sHTML = sHTML & "</tr>"
                        sHTML = sHTML & "</table><br>"
                    End If
                    ' RepType picks which of Responsible (N), Style (S) and Status Name (T) appear
                    ' as centred headings from the first row only. n becomes the width of the
                    ' Remarks column: the more letters, the more columns are dropped below and the
                    ' wider Remarks gets. For example, "NTS" gives 225.
                    Select Case RepType
                        Case "N", "Name"
                            n = 100
                            sHTML = sHTML + "<center><Font face ='Courier New' size=2><b>Responsible :  </b> " + Ds.Tables(0).Rows(0).Item("ResPerson") + "</font></center><BR>"
                        Case "S"
                            n = 100
                            sHTML = sHTML + "<center><Font face ='Courier New' size=2><b>Style :  </b> " + Ds.Tables(0).Rows(0).Item("Style") + "</font></center><BR>"
                        Case "T"
                            n = 150
                            sHTML = sHTML + "<center><Font face ='Courier New' size=2><b>Status Name :  </b> " + Ds.Tables(0).Rows(0).Item("TrackName") + "</font></center><BR>"
                        Case "NS"
                            n = 180
                            sHTML = sHTML + "<center><Font face ='Courier New' size=2><b>Responsible :  </b> " + Ds.Tables(0).Rows(0).Item("ResPerson") + "</font></center><BR>"
                            sHTML = sHTML + "<center><Font face ='Courier New' size=2><b>Style :  </b> " + Ds.Tables(0).Rows(0).Item("Style") + "</font></center><BR>"
                        Case "NT"
                            n = 200
                            sHTML = sHTML + "<center><Font face ='Courier New' size=2><b>Responsible :  </b> " + Ds.Tables(0).Rows(0).Item("ResPerson") + "</font></center><BR>"
                            sHTML = sHTML + "<center><Font face ='Courier New' size=2><b>Status Name :  </b> " + Ds.Tables(0).Rows(0).Item("TrackName") + "</font></center><BR>"
                        Case "TS"
                            n = 200
                            sHTML = sHTML + "<center><Font face ='Courier New' size=2><b>Status Name :  </b> " + Ds.Tables(0).Rows(0).Item("TrackName") + "</font></center><BR>"
                            sHTML = sHTML + "<center><Font face ='Courier New' size=2><b>Style :  </b> " + Ds.Tables(0).Rows(0).Item("Style") + "</font></center><BR>"
                        Case "NTS"
                            n = 225
                            sHTML = sHTML + "<center><Font face ='Courier New' size=2><b>Responsible :  </b> " + Ds.Tables(0).Rows(0).Item("ResPerson") + "</font></center><BR>"
                            sHTML = sHTML + "<center><Font face ='Courier New' size=2><b>Status Name :  </b> " + Ds.Tables(0).Rows(0).Item("TrackName") + "</font></center><BR>"
                            sHTML = sHTML + "<center><Font face ='Courier New' size=2><b>Style :  </b> " + Ds.Tables(0).Rows(0).Item("Style") + "</font></center><BR>"
                        ' Any other RepType adds no heading and leaves n at 0, so the Remarks
                        ' heading gets width 0. The column tests below still look for each letter
                        ' anywhere in RepType, so "SN" drops the Style and Res Pers columns yet
                        ' shows neither heading.
                        Case Else
                    End Select

                    sHTML = sHTML & "<table Border = 1 cellspacing=0 width = 650 bordercolordark=white bordercolorlight=gray>"
                    sHTML = sHTML & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    sHTML = sHTML & "<td  width=80><Font size = 2>Order No</Font></td>"
                    ' The IndexOf tests are case-sensitive and look for the letter anywhere in
                    ' RepType. The default "Name" therefore contains "N" but neither "S" nor "T",
                    ' so it keeps Style and Status Name and drops only Res Pers, exactly as "N"
                    ' does.
                    If RepType.IndexOf("S") = -1 Then sHTML = sHTML & "<td width= 80><Font size = 2>Style</Font> </td>"
                    If RepType.IndexOf("T") = -1 Then sHTML = sHTML & "<td width=100><Font size = 2>Status Name</Font> </td>"
                    sHTML = sHTML & "<td width=60><Font size = 2>Plann Dt</Font></td>"
                    sHTML = sHTML & "<td width=60><Font size = 2>Act Dt</Font> </td>"
                    sHTML = sHTML & "<td width=30><Font size = 2 >Days</Font> </td>"
                    If blnCompleted = False Then
                        sHTML = sHTML & "<td width=20><Font size = 2>Status</Font> </td>"
                    End If
                    If RepType.IndexOf("N") = -1 Then sHTML = sHTML & "<td width=80><Font size = 2>Res Pers</Font> </td>"

                    sHTML = sHTML & "<td width=" & n.ToString & "><Font size = 2>Remarks</Font> </td>"

                    strSearch = Ds.Tables(0).Rows(0).Item("OrderNo")
                    ' Each row's cells must follow the same order and the same RepType and
                    ' blnCompleted tests as the heading row above; otherwise values land under the
                    ' wrong headings.
                    For intRowCount = 0 To Ds.Tables(0).Rows.Count - 1
                        With Ds.Tables(0).Rows(intRowCount)
                            sHTML = sHTML & "<TR bordercolordark=White  bordercolorlight=Gray>"
                            sHTML = sHTML & "<td><font size=2>" & Trim(.Item("OrderNo")) & "&nbsp;</font></Td>"
                            If RepType.IndexOf("S") = -1 Then sHTML = sHTML & "<td><font size=2>" & Trim(.Item("Style")) & "&nbsp;</font></Td>"
                            ' Status names are cut to their first 20 characters.
                            If RepType.IndexOf("T") = -1 Then sHTML = sHTML & "<td><font size=2>" & VB.Left(Trim(.Item("TrackName")), 20) & "&nbsp;</font></Td>"
                            sHTML = sHTML & "<td><font size=2>" & Trim(.Item("PlannedDt")) & "&nbsp;</font></Td>"
                            ' An actual date of "01/01/1900" is treated as not yet done and shown
                            ' blank.
                            sHTML = sHTML & "<td><font size=2>" & IIf(Trim(.Item("ActualDt")) = "01/01/1900", "", Trim(.Item("ActualDt"))) & "&nbsp;</font></td>"
                            ' Days is tested against ActualDt rather than its own value, so a step
                            ' with no actual date also shows no day count even if ActPlanDays
                            ' holds a number.
                            sHTML = sHTML & "<td><font size=2>" & IIf(Trim(.Item("ActualDt")) = "01/01/1900", "", Trim(.Item("ActPlanDays"))) & "&nbsp;</font></td>"
                            If blnCompleted = False Then
                                sHTML = sHTML & "<td><font size=2>" & Trim(.Item("Status")) & "&nbsp;</font></td>"
                            End If
                            If RepType.IndexOf("N") = -1 Then sHTML = sHTML & "<td><font size=2>" & Trim(.Item("ResPerson")) & "&nbsp;</font></td>"
                            sHTML = sHTML & "<td><font size=2>" & Trim(.Item("Remarks")) & "&nbsp;</font></td>"
                        End With
                    Next
                    sHTML = sHTML & " </Table> "
                End With
                sHTML = sHTML & "</Body></Html>"

                ' FileMode.Create replaces any earlier Report.html. The writer is closed before
                ' navigating so that all the text is on disk before the browser reads it.
                Dim fs As New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
                Dim sw As New StreamWriter(fs)
                sw.Write(sHTML)
                sw.Close()
                fs.Close()
                Dim oRpt As New frmReports

                oRpt.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
                oRpt.Show()
                ' Leaves straight after the window is shown; the message branch below runs only
                ' when the result has no table.
                Exit Sub
            Else
                MsgBox("No Records founds ", MsgBoxStyle.Information, "Time and Action Reports")
            End If

        Catch ex As Exception
            ' Any failure, including a result with no rows, shows only the exception message.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Raw Material Report")
        End Try
        Exit Sub
    End Sub


    ''' <summary>
    ''' Builds one critical path sheet for intTano as HTML and shows it in a report window. When
    ''' intuserid is 0 it lists every user's entries; otherwise it lists only that user's. The
    ''' procedure's result is read as three tables: header fields, one row per step, and per-user
    ''' entries keyed by TaSlno.
    ''' </summary>
    Public Sub Win_TracknowiseRpt(ByVal intTano As Integer, ByVal intuserid As Integer)
        Dim strXml As System.Xml.XmlDocument
        Dim strsql, strres, strused, strrec As String
        Dim strResponse As String
        Dim intRowCount As Integer
        Dim objclsDs As New WovenServ.WovenService
        Dim objDs As New DataSet
        Dim tblHeader, type As String
        Dim ParamList(0), param As WovenServ.SqlParameter
        Dim userarr(), Tarr() As DataRow
        Dim firstrow As Boolean
        Dim strdate, strusername As String
        strXml = New Xml.XmlDocument
        param = New WovenServ.SqlParameter
        param.ParameterName = "@TANO"
        param.DbType = WovenServ.DbType.Int32
        param.Value = Val(intTano)
        ParamList(0) = param
        objclsDs = New WovenServ.WovenService
        ' The procedure call and the DataSet conversion run before the Try, so a failure in either
        ' is not caught here and goes to the caller.
        strXml.LoadXml(objclsDs.FillDatasetFromProcedure("vGetSheduleTARpt", ParamList).OuterXml)
        objDs = cnvtToDs(strXml)
        Try
            ' Three or more tables are needed. With fewer, tblHeader is never set and the check
            ' further down reports no records.
            If objDs.Tables.Count > 2 Then
                ' A first cell of "Empty" in the header table is treated as "no such record" and
                ' ends the method before any HTML is built.
                If Trim(objDs.Tables(0).Rows(0).Item(0)) = "Empty" Then
                    MsgBox("Record Not Found !", MsgBoxStyle.Information, Nothing)
                    Exit Sub
                End If
                tblHeader = "<Html><Body>"
                tblHeader = tblHeader & "<TABLE border=0   cellspacing = 0.5 height =5 width=100%  bordercolordark=white bordercolorlight=gray>"
                tblHeader = tblHeader & "<TR bordercolordark=White  bordercolorlight=Gray>"
                ' Now is the local time of printing, formatted by the current culture; it is not
                ' the record's own date.
                tblHeader = tblHeader & "<td Width = 100% align  = Right><Font size = 2>Date & Time : " & Now & "  </font></td>"
                tblHeader = tblHeader & "</TR>"
                tblHeader = tblHeader & "</TABLE>"
                tblHeader = tblHeader & "<Center><Font Face='Courier New' size=4><u><b>Critical Path </b></u></font></Center>"
                tblHeader = tblHeader & "<Br><TABLE border=1 cellspacing = 0.5 height =5 width=100%  bordercolordark=white bordercolorlight=gray>"
                tblHeader = tblHeader & "<TR bordercolordark=White  bordercolorlight=Gray>"
                tblHeader = tblHeader & "<td Width = 60 align  = left ><Font size = 2><b> CP. No: </b></font></td>"
                tblHeader = tblHeader & "<td Width = 60 align  = left  ><Font size = 2  > " & objDs.Tables(0).Rows(0).Item("TANO") & " </font></td>"
                tblHeader = tblHeader & "<td Width = 60 align  = left ><Font size = 2 ><b> Date: </b></font></td>"
                tblHeader = tblHeader & "<td Width = 100 align  = left ><Font size = 2 > " & objDs.Tables(0).Rows(0).Item("TaDt") & " &nbsp; </font></td>"
                tblHeader = tblHeader & "</TR>"
                tblHeader = tblHeader & "<TR bordercolordark=White  bordercolorlight=Gray>"
                tblHeader = tblHeader & "<td Width = 40 align  = left ><Font size = 2><b> Orderno: </b></font></td>"
                tblHeader = tblHeader & "<td Width = 60 align  = left><Font size = 2> " & objDs.Tables(0).Rows(0).Item("Orderno") & "  </font></td>"
                tblHeader = tblHeader & "<td Width = 40 align  = left ><b><Font size = 2> Type:  </font></b></td>"
                ' Maps the one-letter type code to a word. An unknown code leaves type as Nothing,
                ' so the cell shows only the non-breaking space.
                Select Case objDs.Tables(0).Rows(0).Item("type")
                    Case "E"
                        type = "Enquiry"
                    Case "S"
                        type = "Sample"
                    Case "O"
                        type = "Others"
                    Case "R"
                        type = "Regular"
                End Select
                tblHeader = tblHeader & "<td Width = 140 align  = left><Font size = 2> " & type & "&nbsp;</font></td>"
                tblHeader = tblHeader & "</TR>"
                tblHeader = tblHeader & "<TR bordercolordark=White  bordercolorlight=Gray>"
                tblHeader = tblHeader & "<td Width = 40 align  = left ><Font size = 2><b> Garment: </b></font></td>"
                tblHeader = tblHeader & "<td Width = 150 align  = left><Font size = 2> " & objDs.Tables(0).Rows(0).Item("Garment") & " </font></td>"
                tblHeader = tblHeader & "<td Width = 80 align  = left ><Font size = 2><b> Style: </b></font></td>"
                tblHeader = tblHeader & "<td Width = 100 align  = left><Font size = 2> " & objDs.Tables(0).Rows(0).Item("style") & "&nbsp; </font></td>"
                tblHeader = tblHeader & "</TR>"
                tblHeader = tblHeader & "<TR bordercolordark=White  bordercolorlight=Gray>"
                tblHeader = tblHeader & "<td Width = 60 align  = left ><Font size = 2><b> Jop No: </b></font></td>"
                tblHeader = tblHeader & "<td Width = 100 align  = left colspan=3><Font size = 2> " & objDs.Tables(0).Rows(0).Item("Refid") & " </font></td>"
                tblHeader = tblHeader & "</TR>"
                tblHeader = tblHeader & "</TR>"
                tblHeader = tblHeader & "</TABLE>"
                tblHeader = tblHeader & "<BR><TABLE border=1 cellspacing = 0.5 height =5 width=100%  bordercolordark=white bordercolorlight=gray>"
                tblHeader = tblHeader & "<TR bordercolordark=White  bordercolorlight=Gray>"
                tblHeader = tblHeader & "<th Width = 20 align  = Center ><Font size = 2> Sl.No </font></th>"
                tblHeader = tblHeader & "<th Width = 150 align  = Center ><Font size = 2> Status Name </font></th>"
                tblHeader = tblHeader & "<th Width = 60 align  = Center ><Font size = 2> Plan Date </font></th>"
                tblHeader = tblHeader & "<th Width = 80 align  = Center ><Font size = 2> Actual Date </font></th>"
                tblHeader = tblHeader & "<th Width = 200 align  = Center ><Font size = 2> User Name </font></th>"
                tblHeader = tblHeader & "</TR>"
                ' One row per step in the second table; Sl.No is simply the 1-based loop position,
                ' not a stored number.
                For intRowCount = 0 To objDs.Tables(1).Rows.Count - 1
                    tblHeader = tblHeader & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    With objDs.Tables(1).Rows(intRowCount)
                        tblHeader = tblHeader & "<td Width = 20><Font size = 2> " & intRowCount + 1 & "</font></td>"
                        tblHeader = tblHeader & "<td Width = 150><Font size = 2> " & Trim(.Item("trackname")) & " </font></td>"
                        tblHeader = tblHeader & "<td Width = 60 ><Font size = 2 > " & Trim(.Item("Planneddt")) & " </font></td>"
                        ' Both filters match on this step's TaSlno. Tarr keeps only entries with
                        ' status 'Y', while userarr keeps all entries, so Tarr is always a subset
                        ' of userarr for the same step and user filter.
                        If intuserid = 0 Then
                            userarr = objDs.Tables(2).Select("TaSlno = '" & .Item("taslno").ToString & "'")
                            Tarr = objDs.Tables(2).Select("TaSlno = '" & .Item("taslno").ToString & "' and status='Y' ")
                        Else
                            userarr = objDs.Tables(2).Select("TaSlno = '" & .Item("taslno").ToString & "' and Userid='" & intuserid.ToString & "'")
                            Tarr = objDs.Tables(2).Select("TaSlno = '" & .Item("taslno").ToString & "' and Userid='" & intuserid.ToString & "' and status='Y' ")
                        End If
                        ' Actual dates are joined with 1-based numbers and the leading comma is
                        ' then cut by Mid. For example, two finished entries with dates d1 and d2
                        ' give "1-d1,2-d2".
                        If Tarr.Length <> 0 Then
                            strdate = ""
                            For i As Integer = 0 To Tarr.Length - 1
                                strdate = strdate + "," & i + 1 & "-" & Tarr(i).Item("Actualdt")
                            Next
                            tblHeader = tblHeader & "<td Width = 200 ><Font size = 2> " & Mid(strdate, 2, Len(strdate)) & "  </font></td>"
                        Else
                            tblHeader = tblHeader & "<td Width = 200 ><Font size = 2>  &nbsp;</font></td>"
                        End If
                        ' Each user is tagged with the number of their matching entry in Tarr, so
                        ' names line up with the numbered dates in the previous cell. For example,
                        ' userarr [A, B] with Tarr [B] builds ",A,1- B", shown as "A,1- B". A user
                        ' with no finished entry appears without a number.
                        If userarr.Length <> 0 Then
                            strusername = ""
                            firstrow = True
                            For i As Integer = 0 To userarr.Length - 1
                                For j As Integer = 0 To Tarr.Length - 1
                                    If userarr(i).Item("userid") = Tarr(j).Item("userid") Then
                                        strusername = strusername + "," & j + 1 & "-" & " " & userarr(i).Item("UserNAme")
                                        firstrow = False
                                    End If
                                Next
                                If firstrow = True Then
                                    strusername = strusername & "," & userarr(i).Item("UserNAme")
                                End If
                                ' The flag is reset for every user, so one user's match never
                                ' hides the next user's plain name.
                                firstrow = True
                            Next
                            tblHeader = tblHeader & "<td Width = 200 ><Font size = 2> " & Mid(strusername, 2, Len(strusername)) & " &nbsp; </font></td>"
                        Else
                            tblHeader = tblHeader & "<td Width = 200 ><Font size = 2>  &nbsp;</font></td>"
                        End If
                    End With
                    tblHeader = tblHeader & "</TR>"
                Next
                tblHeader = tblHeader & "</TABLE>"
                tblHeader = tblHeader & "</Body></Html>"
            End If
            ' Trim of an unset string gives "", so this catches the case where too few tables came
            ' back.
            If Trim(tblHeader) = "" Then
                MsgBox("No Records Found", MsgBoxStyle.Information, "Time& Action Reports")
                Exit Sub
            End If
            ' Writes the same fixed Report.html that the other reports use, replacing the previous
            ' report, and closes the writer before navigating.
            Dim fs As New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            Dim sw As New StreamWriter(fs)
            sw.Write(tblHeader)
            sw.Close()
            fs.Close()
            Dim oRpt As New frmReports
            oRpt.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            oRpt.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "Time & Action")
        End Try
    End Sub

    ''' <summary>
    ''' Prints the same time-and-action rows as Win_TAReport as a fixed-width text report through
    ''' DosPrint, on 70-column, 72-line pages. Blncompleted is not read in this method.
    ''' </summary>
    Public Sub Dos_TAReport(ByVal StrCond As String, ByVal Blncompleted As Boolean)
        Dim objDosPrint As DosPrint
        Dim strsql, strres As String
        Dim ObjclsDS As New WovenServ.WovenService
        Dim strXml As System.Xml.XmlDocument
        Dim Ds As DataSet
        Dim intReportLen As Integer
        strXml = New Xml.XmlDocument
        Ds = New DataSet
        objDosPrint = New DosPrint

        Try
            objDosPrint.LeftMargin = 2
            objDosPrint.TopMargin = 1
            objDosPrint.BottomMargin = 1
            objDosPrint.PageHeight = 72
            objDosPrint.AllowPageNo = True
            objDosPrint.PageWidth = 70
            strsql = "select * from RptUpdateTAReport where 1=1 " & Trim(StrCond)
            strres = Nothing
            strres = ObjclsDS.ExecuteQuery(Trim(strsql)).OuterXml
            Ds = GetDataSet(strres)
            objDosPrint.PageWidth = 70
            objDosPrint.PrintHeader("Time and Action Reports ", objDosPrint.PageWidth, DosPrint.Align.Centre, " ")
            objDosPrint.NewLine(1)
            ' With no table, the title is still printed, and the page is ended and displayed
            ' below, giving a report with a header only.
            If Ds.Tables.Count > 0 Then
                objDosPrint.AllColumnAlignment = DosPrint.Align.Left
                ' DataColumnCollection.Remove throws if a named column is missing, so the result
                ' must contain every column listed here. If one is missing, the Catch shows the
                ' message and nothing is displayed.
                Ds.Tables(0).Columns.Remove("companyId")
                Ds.Tables(0).Columns.Remove("BuyerId")
                Ds.Tables(0).Columns.Remove("CountryId")
                Ds.Tables(0).Columns.Remove("GarmentId")
                Ds.Tables(0).Columns.Remove("SeasonID")
                Ds.Tables(0).Columns.Remove("TrackId")
                Ds.Tables(0).Columns.Remove("TaDt")
                Ds.Tables(0).Columns.Remove("Type")
                Ds.Tables(0).Columns.Remove("TaNo")
                Ds.Tables(0).Columns.Remove("Orderid")
                Ds.Tables(0).Columns.Remove("Userid")
                Ds.Tables(0).Columns.Remove("Purpose")

                objDosPrint.Table = Ds.Tables(0)

                ' The indexes count over the columns left after the removals above, so changing
                ' the removal list shifts which columns get width 20 and right alignment.
                objDosPrint.ColumnWidth(4) = 20
                objDosPrint.ColumnWidth(3) = 20
                objDosPrint.ColumnAlignment(6) = DosPrint.Align.Right
                objDosPrint.PrintTable(Nothing, -1)
            End If
            ' The page is closed and shown whether or not a table was printed.
            objDosPrint.EndPage()
            objDosPrint.DisplayReport(1)

        Catch ex As Exception
            ' Any failure, including a missing column above, shows only the exception message.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Order Review Report")
        End Try
    End Sub

End Module
