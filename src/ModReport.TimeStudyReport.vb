' Builds an HTML time-and-study report for one time study and opens it in a report window. A
' multi-table DataSet comes from the Woven web service, and the current company's name and address
' come from tblcompanymst. HTML is then appended to one string in a fixed order: timestamp,
' company header, order details, the per-operation table (table 0), a summary (row 0 of table 1),
' operation counts (table 2), a machine-type wage table with totals (table 3), a cone table (table
' 4) and a signature row. The finished string is written to Report.html under the common
' application data folder and loaded into a new frmReports. Option Strict Off lets DataRow items,
' which are Object, be compared, trimmed and concatenated without explicit conversions.
Option Strict Off
Option Explicit On
Imports Microsoft.Reporting.WinForms
Partial Module ModReport
    ''' <summary>
    ''' Only lngtimestudyid drives the data fetch. The other parameters are printed into the header
    ''' as display text, and order, garment and timedate are the only ones replaced when empty.
    ''' </summary>
    Public Sub TimeAndStudyRpt(ByVal lngtimestudyid As Integer, ByVal order As String, ByVal style As String, ByVal garment As String, ByVal timedate As String, ByVal username As String, ByVal orderno As Integer, ByVal Buyer As String, ByVal ipo As String, ByVal Qty As Integer, ByVal Hrs As Integer, ByVal Orderdt As String, ByVal unit As String, ByVal fabgsm As String)
        Dim varDjnos As String
        Dim mac_type As String
        Dim filepath As String
        Dim strReport As String
        ' The same service proxy handles both the time study fetch and the company query below.
        Dim ObjRaltevanServ As New WovenServ.WovenService
        ' ds starts as an empty DataSet rather than Nothing. If the fetch fails, ds.Tables.Count
        ' is 0 and the whole report body is skipped instead of failing on a Nothing reference.
        Dim ds As New DataSet
        Dim ds1 As DataSet
        Dim fs As System.IO.FileStream
        Dim now_date As String
        Dim stitchnos As String
        Dim stprYrid As Long
        Dim i As Integer
        Dim ordno As String
        Dim timedt As String
        Dim strGarment As String
        Dim ipono As String
        Dim j As Integer
        Dim styleCode1 As String
        Dim strStyleCode As String
        Dim cellWidth As Integer
        Dim cellWidth1 As Integer
        Dim usernm As String
        Dim grd_tot1 As Decimal
        Dim grd_tot2 As Decimal
        Dim grd_tot3 As Decimal
        Dim grd_tot As Decimal = 0
        ' grd_tot_adm and grd_tot_oth are reused further down as the helper and checker wage
        ' totals of the machine-type table. They start at zero here so the sums are correct.
        Dim grd_tot_adm As Decimal = 0
        Dim grd_tot_oth As Decimal = 0
        Dim grd_tot_adm1 As Decimal = 0.0
        Dim grd_tot_oth1 As Decimal = 0.0
        Dim grd_adonos As Decimal = 0.0
        Dim grd_otnos As Decimal = 0.0
        Dim filename1 As String = "OpOrdered"
        Dim nRows As Integer
        Dim grd_threadnos As Decimal = 0
        Dim attpart As String = ""
        Dim mcno As String
        Dim finalreport As String
        Dim now_date1 As String
        Dim s As String
        Dim strCas As String
        Dim drcmp As DataRow
        Dim pageend As String
        Dim pageend1 As String
        Dim pagelength As Integer
        Dim pg As Integer
        Dim remqty As Integer
        Dim stNos As Integer
        Dim realusernm As String
        Dim Reports As frmReports
        Dim xmldocument As Xml.XmlDocument
        Try
            xmldocument = New Xml.XmlDocument
            ' The service result's OuterXml is reparsed into a fresh XmlDocument, so cnvtToDs
            ' always receives a standalone document to turn into tables.
            xmldocument.LoadXml(ObjRaltevanServ.TimeStudyRet_Rpt(lngtimestudyid).OuterXml)
            ds = cnvtToDs(xmldocument)
        Catch ex As Exception
            ' Execution continues after this message with the empty ds. The check at the end then
            ' finds no report text, so the user also sees "No Records Found" as a second message.
            MsgBox(ex.Message, MsgBoxStyle.Information, "Timestudy")
        End Try
        Dim grdoperations As Integer = 0

        Dim rowss As Integer = 0
        Dim k As Integer

        Dim maxwagesqty As Decimal
        Dim SlNo As Integer
        Dim OpName As String
        Dim lf, drv As Integer
        Dim strqty, strwages As String
        Dim DQty As String
        Dim JQty As String
        Dim DRate As String
        Dim JRate As String
        Dim strWRate As String
        Dim strJWRate As String
        Dim blnPicGiven As Boolean
        Dim strTime As Byte
        Dim strProdId As String
        Dim expdate, todate As Date
        Dim blnfulldata As Boolean = True
        Dim reccount As Integer
        Dim wmwagesRate As Decimal
        Dim row As DataRow
        Dim ordcolorwages As Decimal = 0
        Dim actordwages As Decimal
        Dim actslno As Integer
        Dim intSlno As Integer
        Dim mf_qty As Integer
        Dim expqty As Integer
        Dim showfib As Boolean
        Dim notmatchwgs As Boolean = False
        Dim confqty As Integer = 0
        Dim ItemWiseQty As Integer
        Dim confipo As String
        Dim grd_empwages As Decimal
        Dim grdt_empwages As Decimal = 0
        Dim ds_tmp As DataSet
        Dim tmpempid As Long
        ' totagwages has no initializer, but a Decimal local defaults to 0 in VB, so the tailor
        ' wage total starts from zero.
        Dim totagwages As Decimal
        Dim minutes As Decimal = 0
        Dim Hrs1 As Decimal = 0

        ' A blank order, garment or date becomes "-" so those header cells never render empty. An
        ' order of "" prints as "- / " followed by the order date.
        If order = "" Then
            ordno = "-"
        Else
            ordno = order
        End If
        If garment = "" Then
            strGarment = "-"
        Else
            strGarment = garment
        End If
        If timedate = "" Then
            timedt = "-"
        Else
            timedt = timedate
        End If

        ' A table count of zero means the fetch above failed or returned nothing convertible. In
        ' that case strReport stays Nothing and control falls to the final check.
        If ds.Tables.Count > 0 Then
            ' The service signals a missing time study with the single value "NoRecords" in the
            ' first cell of the first table. Leaving here means no HTML is built, no file is
            ' written and no window opens.
            If ds.Tables(0).Rows(0).Item(0) = "NoRecords" Then
                MsgBox("Record Not Found!", MsgBoxStyle.Information, "Time Study")
                Exit Sub
            End If

            ' strReport is Nothing until this point. VB string concatenation treats Nothing as an
            ' empty string, so this first append starts the document.
            strReport = strReport & "<Html><Body>"
            strReport = strReport & "<TABLE border=0   cellspacing = 0.5 height =5 width=100%  bordercolordark=white bordercolorlight=gray>"
            strReport = strReport & "<TR bordercolordark=White  bordercolorlight=Gray>"
            ' Now is rendered with the current culture's date and time format, so the stamp's
            ' layout depends on the machine's regional settings.
            strReport = strReport & "<td Width = 100% align  = Right><Font size = 2>Date & Time : " & Now & "  </font></td>"
            strReport = strReport & "</TR>"
            strReport = strReport & "</TABLE>"

            ' Any error while fetching or printing the company header is swallowed. Whatever HTML
            ' was appended before the error stays, and the report continues without the rest of
            ' the header.
            Try
                Dim strCompany, strSQL As String
                Dim xmlobj As Xml.XmlDocument
                ' isnull turns missing address columns into empty strings, so the Trim and Length
                ' checks below never meet DBNull. gblCompId is concatenated straight into the SQL
                ' text.
                strSQL = " select Company,ShCode,isnull(Addr1,'') as addr1,isnull(Addr2,'') as addr2" & _
                        ",isnull(Addr3,'') as addr3,isnull(Area,'') as Area" & _
                        " ,isnull(City,'') as City,isnull(State,'') as state,isnull(Country,'') as country" & _
                        ",isnull(pincode,'') as pincode,isnull(tel,'') as tel,isnull(cell,'') as cell" & _
                        ",isnull(Fax,'') as Fax,isnull(Mailid,'') as Mailid,isnull(Website,'') as Website " & _
                          "  from tblcompanymst where companyid=" & gblCompId & " "


                strCompany = ObjRaltevanServ.ExecuteQuery(strSQL).OuterXml
                xmlobj = New Xml.XmlDocument
                xmlobj.LoadXml(strCompany)
                ds1 = cnvtToDs(xmlobj)

                Dim dr As DataRow
                ' Only the first row is used. If the company id matches no row, this throws, and
                ' the catch below drops the header.
                dr = ds1.Tables(0).Rows(0)
                strReport = strReport & "<Table  Border = 0 cellspacing=0 width=675>"
                ' DataTable column lookup by name is case-insensitive when unambiguous, so "Addr1"
                ' or "PinCode" finds the aliased addr1 or pincode columns.
                strReport = strReport & "<TR bordercolordark=White  bordercolorlight=Gray><TD>" & "<font size = 4><b>" & dr.Item("Company") & "</b></TD></TR>"
                strReport = strReport & "<TR bordercolordark=White  bordercolorlight=Gray><TD>" & "<font size =2 >"
                ' Empty address parts are skipped, but every part after Addr1 carries its own
                ' leading comma. For example, Addr1 "12 Main", empty Addr2 and Addr3, and Area
                ' "East" give "12 Main,East".
                If Trim(dr.Item("Addr1")).Length > 0 Then strReport = strReport & Trim(dr.Item("Addr1"))
                If Trim(dr.Item("Addr2")).Length > 0 Then strReport = strReport & "," & Trim(dr.Item("Addr2"))
                If Trim(dr.Item("Addr3")).Length > 0 Then strReport = strReport & "," & Trim(dr.Item("Addr3"))
                If Trim(dr.Item("Area")).Length > 0 Then strReport = strReport & "," & Trim(dr.Item("Area"))
                ' The pincode is printed only together with a non-empty city, joined by a dash. A
                ' city of "A" with an empty pincode gives ",A-".
                If Trim(dr.Item("City")).Length > 0 Then strReport = strReport & "," & Trim(dr.Item("City")) & "-" & Trim(dr.Item("PinCode"))
                If Trim(dr.Item("State")).Length > 0 Then strReport = strReport & "," & Trim(dr.Item("State"))
                strReport = strReport & "</font></Td></Tr>"
                strReport = strReport & "</tr></table>"
                dr = Nothing
            Catch ex As Exception

            End Try
            ' Report title, followed by the order detail grid, which has two label/value pairs per
            ' row.
            strReport = strReport & "<center><Font Face='Courier New' size=4><u><b>Time And Study</b></u></font></Center>"
            strReport = strReport & "<BR><TABLE border=1   cellspacing = 0.5 height =5 width=100%  bordercolordark=white bordercolorlight=gray>"
            strReport = strReport & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strReport = strReport & "<td Width = 60 align  = left><Font size = 2> <B>TimeStudyNo</b> </font></td>"
            ' The id shown is the parameter the caller passed, not a value read back from the
            ' service data.
            strReport = strReport & "<td Width = 125 align  = left><Font size = 2> " & lngtimestudyid & " </font></td>"
            strReport = strReport & "<td Width = 40 align  = left><Font size = 2><b> User</b></font></td>"
            strReport = strReport & "<td Width = 125 align  = left><Font size = 2> " & username & "&nbsp;</font></td>"
            strReport = strReport & "</TR>"
            strReport = strReport & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strReport = strReport & "<td Width = 20 align  = left><Font size = 2> <b>OrderNo/Dt</b> </font></td>"
            strReport = strReport & "<td Width = 165 align  = left><Font size = 2> " & ordno & " / " & Orderdt & " </font></td>"
            strReport = strReport & "<td Width = 40 align  = left><Font size = 2><b>Qty/Unit</b></font></td>"
            strReport = strReport & "<td Width = 150 align  = left><Font size = 2> " & Qty & " / " & unit & "</font></td>"
            strReport = strReport & "</TR>"
            strReport = strReport & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strReport = strReport & "<td Width = 40 align  = left><Font size = 2><b> Garment </b></font></td>"
            strReport = strReport & "<td Width = 160 align  = left><Font size = 2> " & Trim(strGarment) & "  </font></td>"
            strReport = strReport & "<td Width = 20 align  = left><Font size = 2> <b>Style</b> </font></td>"
            strReport = strReport & "<td Width = 125 align  = left><Font size = 2> " & style & "  </font></td>"
            strReport = strReport & "</TR>"
            strReport = strReport & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strReport = strReport & "<td Width = 40 align  = left><Font size = 2><b> Buyer</b></font></td>"
            strReport = strReport & "<td Width = 150 align  = left><Font size = 2> " & Buyer & "&nbsp;</font></td>"
            strReport = strReport & "<td Width = 40 align  = left><Font size = 2><b> IPONo/JobNo </b></font></td>"
            strReport = strReport & "<td Width = 165 align  = left><Font size = 2> " & ipo & " &nbsp;</font></td>"
            strReport = strReport & "</TR>"
            strReport = strReport & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strReport = strReport & "<td Width = 40 align  = left><Font size = 2><b> SPI </b></font></td>"
            ' SPI is read only from the first row of table 0, the same table that lists the
            ' operations below. Any other rows' SPI values are not shown.
            strReport = strReport & "<td Width = 165 align  = left><Font size = 2> " & Trim(ds.Tables(0).Rows(0)("SPI")) & " </font></td>"
            strReport = strReport & "<td Width = 20 align  = left><Font size = 2><b> Date </b></font></td>"
            strReport = strReport & "<td Width = 165 align  = left><Font size = 2> " & timedt & " </font></td>"
            strReport = strReport & "</TR>"
            ' The FabGSM row is added only when fabgsm has text. Len of Nothing is also 0, so a
            ' Nothing argument skips the row too.
            If Not Len(fabgsm) = 0 Then
                strReport = strReport & "<TR bordercolordark=White  bordercolorlight=Gray>"
                strReport = strReport & "<td Width = 40 align  = left><Font size = 2><b> FabGSM </b></font></td>"
                ' Colspan=3 lets this single value span the remaining three columns of the
                ' four-column detail grid.
                strReport = strReport & "<td Width = 500  Colspan=3 align  = left><Font size = 2> " & fabgsm & " </font></td>"
                strReport = strReport & "</TR>"
            End If
            strReport = strReport & "</TABLE>"
            ' These 19 headings must stay in the same order as the 19 cells written per row in the
            ' loop below, because cells map to headings purely by position.
            strReport = strReport & "<BR><TABLE border=1   cellspacing = 0.5 height =5 width=100%  bordercolordark=white bordercolorlight=gray>"
            strReport = strReport & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strReport = strReport & "<th Width = 10 align  = Center><Font size = 2> SN </font></th>"
            strReport = strReport & "<th Width = 185 align  = Center><Font size = 2> Operation </font></th>"
            strReport = strReport & "<th Width = 50 align  = Center><Font size = 2> MachName </font></th>"
            strReport = strReport & "<th Width = 50 align  = Center><Font size = 2> Machtype </font></th>"
            strReport = strReport & "<th Width = 40 align  = Center><Font size = 2> Mach Count </font></th>"
            strReport = strReport & "<th Width = 40 align  = Center><Font size = 2> Target </font></th>"
            strReport = strReport & "<th Width = 40 align  = Center><Font size = 2> Minits </font></th>"
            strReport = strReport & "<th Width = 40 align  = Center><Font size = 2> Sec</font></th>"
            strReport = strReport & "<th Width = 30 align  = Center><Font size = 2> Stitch length</font></th>"
            strReport = strReport & "<th Width = 30 align  = Center><Font size = 2> Needle Factor </font></th>"
            strReport = strReport & "<th Width = 30 align  = Center><Font size = 2> Thread </font></th>"
            strReport = strReport & "<th Width = 40 align  = Center><Font size = 2> T.Consum 1 Mtr </font></th>"
            strReport = strReport & "<th Width = 60 align  = Center><Font size = 2> Cone Len Mtrs </font></th>"
            strReport = strReport & "<th Width = 40 align  = Center><Font size = 2> Type </font></th>"
            strReport = strReport & "<th Width = 40 align  = Center><Font size = 2> Tot Mtrs  </font></th>"
            strReport = strReport & "<th Width = 30 align  = Center><Font size = 2> Grade  </font></th>"
            strReport = strReport & "<th Width = 40 align  = Center><Font size = 2> Tot Wages  </font></th>"
            strReport = strReport & "<th Width = 40 align  = Center><Font size = 2> Rate/Pcs Rs</font></th>"
            strReport = strReport & "<th Width = 40 align  = Center><Font size = 2> CostPer Hr Rs</font></th>"
            ' The closing </TR> of the heading row sits inside this Try. If any row fails, for
            ' example on a missing column, the catch closes the open row and the table so the
            ' later sections still render. Rows already appended remain.
            Try

                strReport = strReport & "</TR>"
                Dim dr As DataRow
                For i = 0 To ds.Tables(0).Rows.Count - 1
                    strReport = strReport & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    dr = ds.Tables(0).Rows(i)
                    ' The serial number is the loop position plus one, not a stored value, so it
                    ' always runs 1, 2, 3 in table order.
                    strReport = strReport & "<td Width = 10 align  = Center><Font size = 2> " & i + 1 & " </font></td>"
                    strReport = strReport & "<td Width = 185 ><Font size = 2> " & Trim(dr.Item("operation")) & " </font></td>"
                    strReport = strReport & "<td Width = 50><Font size = 2> " & Trim(dr.Item("machinename")) & " </font></td>"
                    strReport = strReport & "<td Width = 50><Font size = 2> " & Trim(dr.Item("machinetype")) & " </font></td>"
                    ' By position, the Mach Count heading receives needledesc and the Minits
                    ' heading receives pcsPerhr.
                    strReport = strReport & "<td Width = 40 align  = Right><Font size = 2> " & Trim(dr.Item("needledesc")) & " </font></td>"
                    strReport = strReport & "<td Width = 40 align  = Right ><Font size = 2> " & Trim(dr.Item("target")) & " </font></td>"
                    strReport = strReport & "<td Width = 40 align  = Right ><Font size = 2> " & Trim(dr.Item("pcsPerhr")) & " </font></td>"
                    strReport = strReport & "<td Width = 40 align  = Right ><Font size = 2> " & Trim(dr.Item("sec")) & " </font></td>"
                    strReport = strReport & "<td Width = 30 align  = Right ><Font size = 2> " & Trim(dr.Item("stitchlength")) & " </font></td>"
                    strReport = strReport & "<td Width = 30 align  = Right ><Font size = 2> " & Trim(dr.Item("needleFactor")) & " </font></td>"
                    ' &nbsp; keeps the cell from collapsing when the thread name is empty, so its
                    ' border still draws.
                    strReport = strReport & "<td Width = 30 align  = Right ><Font size = 2> " & Trim(dr.Item("threadname")) & " &nbsp;</font></td>"
                    strReport = strReport & "<td Width = 40 align  = Right ><Font size = 2> " & Trim(dr.Item("threadConsum")) & " </font></td>"
                    strReport = strReport & "<td Width = 40 align  = Right ><Font size = 2> " & Trim(dr.Item("ConeLen")) & " </font></td>"
                    ' The one-letter type code is shown as a word: C gives "Cone", T gives "Tupe"
                    ' and O gives "Other". Any other code, including an empty one, is printed as
                    ' stored.
                    If Trim(dr.Item("Type")) = "C" Then
                        mac_type = "Cone"
                    ElseIf Trim(dr.Item("Type")) = "T" Then
                        mac_type = "Tupe"
                    ElseIf Trim(dr.Item("Type")) = "O" Then
                        mac_type = "Other"
                    Else
                        mac_type = Trim(dr.Item("Type"))
                    End If
                    strReport = strReport & "<td Width = 46 align  = left ><Font size = 2> " & mac_type & " </font></td>"
                    strReport = strReport & "<td Width = 40 align  = Right ><Font size = 2> " & Trim(dr.Item("TotNos")) & " </font></td>"
                    strReport = strReport & "<td Width = 30 align  = center ><Font size = 2> " & Trim(dr.Item("Grade")) & " &nbsp;</font></td>"
                    strReport = strReport & "<td Width = 46 align  = Right ><Font size = 2> " & Trim(dr.Item("Wages")) & " </font></td>"
                    strReport = strReport & "<td Width = 40 align  = Right ><Font size = 2> " & Trim(dr.Item("Rate")) & " </font></td>"
                    strReport = strReport & "<td Width = 40 align  = Right ><Font size = 2> " & Trim(dr.Item("Costperhr")) & " </font></td>"
                    dr = Nothing

                    strReport = strReport & "</TR>"
                Next
                strReport = strReport & "</TABLE>"
            Catch ex As Exception
                ' Closing the row and table here keeps the HTML structure intact when the loop
                ' aborts partway. An extra </TR> after a completed row is tolerated by the
                ' browser.
                strReport = strReport & "</TR></TABLE>"

            End Try

            Dim drdet As DataRow
            ' Summary figures come from the first row of table 1. This code is outside any Try, so
            ' a missing table or row raises the error to the caller, and no file is written.
            drdet = ds.Tables(1).Rows(0)
            strReport = strReport & "<BR><TABLE border=1   cellspacing = 0.5 height =5 width=100%  bordercolordark=white bordercolorlight=gray>"
            strReport = strReport & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strReport = strReport & "<td Width = 30% align  = left><Font size = 2><b> Time for Completing One Piece</b></font></td>"
            strReport = strReport & "<td Width = 20% align  = left><Font size = 2>: " & Trim(drdet.Item("ComOnePices")) & "</font></td>"
            strReport = strReport & "<td Width = 25% align  = left><Font size = 2><b>Working Hrs</b></font></td>"
            ' Working hours come from the Hrs parameter, unlike the other summary values, which
            ' are read from table 1.
            strReport = strReport & "<td Width = 20% align  = left><Font size = 2>: " & Hrs & "   </font></td>"
            strReport = strReport & "</TR>"
            strReport = strReport & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strReport = strReport & "<td Width = 30% align  = left><Font size = 2><b>Per Day Production</b></font></td>"
            strReport = strReport & "<td Width = 20% align  = left><Font size = 2>: " & Trim(drdet.Item("DayProd")) & " Pcs  </font></td>"
            strReport = strReport & "<td Width =25% align  = left><Font size = 2><b> Day Required</b> </font></td>"
            strReport = strReport & "<td Width = 20% align  = left><Font size = 2>: " & Trim(drdet.Item("DayRequired")) & "  </font></td>"
            strReport = strReport & "</TR>"
            strReport = strReport & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strReport = strReport & "<td Width =30%  align  = left><Font size = 2><b> Consumption of Thread per piece </b></font></td>"
            strReport = strReport & "<td Width =20% align  = left><Font size = 2>: " & Trim(drdet.Item("ConThreadPices")) & "  Meter  </font></td>"
            strReport = strReport & "<td Width = 25% align  = left><Font size = 2> <b>Total Consumption of thread</b></font></td>"
            strReport = strReport & "<td Width = 20% align  = left><Font size = 2>:  " & Trim(drdet.Item("TotConThread")) & "  Meter  </font></td>"
            strReport = strReport & "</TR>"
            strReport = strReport & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strReport = strReport & "<td Width = 30% align  = left><Font size = 2> <b>Pc/Mc</b></font></td>"
            strReport = strReport & "<td Width = 20% align  = left><Font size = 2>:  " & Trim(drdet.Item("pcmc")) & "  </font></td>"
            strReport = strReport & "<td Width = 25% align  = left><Font size = 2> <b>Efficiency</b></font></td>"
            strReport = strReport & "<td Width = 20% align  = left><Font size = 2>:  " & Trim(drdet.Item("Efficiency")) & "  </font></td>"
            strReport = strReport & "</TR>"
            strReport = strReport & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strReport = strReport & "<td Width = 30% align  = left><Font size = 2> <b>No of Operations</b></font></td>"
            ' The "No of Operations" cell shows the OneSetReqMach column.
            strReport = strReport & "<td Width = 20% align  = left><Font size = 2>:  " & Trim(drdet.Item("OneSetReqMach")) & "  </font></td>"
            strReport = strReport & "<td Width = 25% align  = left><Font size = 2> <b>Machines Utilized</b></font></td>"
            strReport = strReport & "<td Width = 20% align  = left><Font size = 2>:  " & Trim(drdet.Item("Utilised")) & "  </font></td>"
            strReport = strReport & "</TR>"
            strReport = strReport & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strReport = strReport & "<td Width = 30% align  = left ><Font size = 2> <b>Cost / Pcs </b></font></td>"
            strReport = strReport & "<td Width = 20% align  = left ><Font size = 2>: Rs " & Trim(drdet.Item("Costperpcs")) & "  </font></td>"
            strReport = strReport & "<td Width = 25% align  = left ><Font size = 2> <b>Cost / Hr </b></font></td>"
            strReport = strReport & "<td Width = 30% align  = left ><Font size = 2>: Rs " & Trim(drdet.Item("totCostperHr")) & "  </font></td>"
            strReport = strReport & "</TR>"
            strReport = strReport & "</TABLE>"
            drdet = Nothing

            Dim drrow As DataRow
            ' The operation count table is built from table 2, with serial numbers again taken
            ' from the loop position.
            strReport = strReport & "<BR><TABLE border=1   cellspacing = 0.5 height =5 width=50%  bordercolordark=white bordercolorlight=gray>"
            strReport = strReport & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strReport = strReport & "<th Width = 5 align  = Center><Font size = 2> Sl.No </font></th>"
            strReport = strReport & "<th Width = 185 align  = Center><Font size = 2> Operation </font></th>"
            strReport = strReport & "<th Width = 50 align  = Center><Font size = 2> Count</font></th>"
            strReport = strReport & "</TR>"
            For i = 0 To ds.Tables(2).Rows.Count - 1
                strReport = strReport & "<TR bordercolordark=White  bordercolorlight=Gray>"
                drrow = ds.Tables(2).Rows(i)
                strReport = strReport & "<td Width = 5 align  = Center><Font size = 2> " & i + 1 & " </font></td>"
                strReport = strReport & "<td Width = 185 ><Font size = 2> " & Trim(drrow.Item("operation")) & " </font></td>"
                strReport = strReport & "<td Width = 50 align  = Center><Font size = 2> " & Trim(drrow.Item("count")) & " </font></td>"
                drrow = Nothing
                strReport = strReport & "</TR>"
            Next
            strReport = strReport & "</TABLE>"


            strReport = strReport & "<BR><TABLE border=1   cellspacing = 0.5 height =5 width=50%  bordercolordark=white bordercolorlight=gray>"
            strReport = strReport & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strReport = strReport & "<th Width = 5 align  = Center><Font size = 2> Sl.No </font></th>"
            strReport = strReport & "<th Width = 185 align  = Center><Font size = 2> Machine Type </font></th>"
            strReport = strReport & "<th Width = 50 align  = Center><Font size = 2> Count</font></th>"
            strReport = strReport & "<th Width = 50 align  = Center><Font size = 2> Tailor Wages</font></th>"
            strReport = strReport & "<th Width = 50 align  = Center><Font size = 2> Helper Wages</font></th>"
            strReport = strReport & "<th Width = 50 align  = Center><Font size = 2> Checker Wages</font></th>"
            strReport = strReport & "</TR>"
            ' In the machine-type table from table 3, each wage cell prints the trimmed stored
            ' text, while the totals use Val. Val reads the leading numeric part and yields 0 for
            ' text that does not start with a number. For example, twages "120.50" and "80" add to
            ' 200.50.
            For i = 0 To ds.Tables(3).Rows.Count - 1
                strReport = strReport & "<TR bordercolordark=White  bordercolorlight=Gray>"
                drrow = ds.Tables(3).Rows(i)
                strReport = strReport & "<td Width = 5 align  = Center><Font size = 2> " & i + 1 & " </font></td>"
                strReport = strReport & "<td Width = 185><Font size = 2> " & Trim(drrow.Item("Machinetype")) & " </font></td>"
                strReport = strReport & "<td Width = 50 align  = Center><Font size = 2> " & Trim(drrow.Item("MC")) & " </font></td>"
                strReport = strReport & "<td Width = 50 align  = right><Font size = 2> " & Trim(drrow.Item("twages")) & " &nbsp;</font></td>"
                ' Val's result is a Double, which is added into the Decimal total under Option
                ' Strict Off's implicit conversion.
                totagwages = totagwages + Val(drrow.Item("twages"))

                strReport = strReport & "<td Width = 50 align  = right><Font size = 2> " & Trim(drrow.Item("Hwages")) & "  &nbsp;</font></td>"
                grd_tot_adm = grd_tot_adm + Val(drrow.Item("Hwages"))
                strReport = strReport & "<td Width = 50 align  = right><Font size = 2> " & Trim(drrow.Item("Cwages")) & "  &nbsp;</font></td>"
                grd_tot_oth = grd_tot_oth + Val(drrow.Item("Cwages"))
                drrow = Nothing
                strReport = strReport & "</TR>"
            Next
            ' The totals cells follow the last data row directly. Colspan=3 covers the Sl.No,
            ' Machine Type and Count columns, so each total lines up under its own wage column.
            strReport = strReport & "<td Width = 50 align  = right colspan=3><Font size = 2><b> Total </b></font></td>"
            ' "#0.00" always shows at least one integer digit and exactly two decimals: 200.5
            ' prints as "200.50" and 0.5 as "0.50".
            strReport = strReport & "<td Width = 50 align  = right><Font size = 2><b> " & Format(totagwages, "#0.00") & " &nbsp;</b></font></td>"
            strReport = strReport & "<td Width = 50 align  = right><Font size = 2><b> " & Format(grd_tot_adm, "#0.00") & " &nbsp;</b></font></td>"
            strReport = strReport & "<td Width = 50 align  = right><Font size = 2><b> " & Format(grd_tot_oth, "#0.00") & " &nbsp;</b></font></td>"
            strReport = strReport & "</TABLE>"

            strReport = strReport & "<BR><TABLE border=1   cellspacing = 0.5 height =5 width=50%  bordercolordark=white bordercolorlight=gray>"
            strReport = strReport & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strReport = strReport & "<th Width = 5 align  = Center><Font size = 2> Sl.No </font></th>"
            strReport = strReport & "<th Width = 80 align  = Center><Font size = 2> Tot Cone Mtrs </font></th>"
            strReport = strReport & "<th Width = 60 align  = Center><Font size = 2> Cone Len</font></th>"
            strReport = strReport & "<th Width = 60 align  = Center><Font size = 2> Cone Nos </font></th>"
            strReport = strReport & "</TR>"
            ' The cone table from table 4 lists total metres, cone length and cone count per row
            ' as stored, with no totals.
            For i = 0 To ds.Tables(4).Rows.Count - 1
                strReport = strReport & "<TR bordercolordark=White  bordercolorlight=Gray>"
                drrow = ds.Tables(4).Rows(i)
                strReport = strReport & "<td Width = 5 align  = Center><Font size = 2> " & i + 1 & " </font></td>"
                strReport = strReport & "<td Width = 60><Font size = 2> " & Trim(drrow.Item("ConeMeter")) & " </font></td>"
                strReport = strReport & "<td Width = 60 align  = Center><Font size = 2> " & Trim(drrow.Item("ConeLen")) & " </font></td>"
                strReport = strReport & "<td Width = 60 align  = Center><Font size = 2> " & Trim(drrow.Item("ConeNo")) & " </font></td>"
                drrow = Nothing
                strReport = strReport & "</TR>"
            Next
            strReport = strReport & "</TABLE>"
            ' A borderless signature row ends the report body before the document is closed.
            strReport = strReport & "<BR><BR><TABLE border=0   cellspacing = 0.5 height =5 width=100%  bordercolordark=white bordercolorlight=gray>"
            strReport = strReport & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strReport = strReport & "<td Width = 35% align  = left><Font size = 2>Prepared By </font></td>"
            strReport = strReport & "<td Width = 35% align  = left><Font size = 2> Authorised By </font></td>"
            strReport = strReport & "<td Width = 30% align  = left><Font size = 2> Manager </font></td>"
            strReport = strReport & "</TR>"
            strReport = strReport & "</TABLE>"
            strReport = strReport & "</Body></Html>"

        End If
        ' When ds had no tables, strReport is still Nothing. Trim(Nothing) returns "" in VB, so
        ' this branch also covers a failed fetch.
        If Trim(strReport) = "" Then
            MsgBox("No Records Found", MsgBoxStyle.Information, "Time Study")
        Else
            ' FileMode.Create creates or overwrites the file. Every call writes to the same
            ' Report.html, so each new report replaces the previous file's content.
            fs = New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)
            Dim sw As New System.IO.StreamWriter(fs)
            sw.Write(strReport)
            ' Closing the writer flushes its buffered text into the stream before the file is
            ' closed and loaded. StreamWriter's default encoding is UTF-8.
            sw.Close()
            fs.Close()
            ' A new frmReports is created on each call, so several reports can be open at once,
            ' each loaded from the shared file at the moment it navigated.
            Reports = New frmReports
            ' The window loads the file just written, so the file must be fully written and closed
            ' before this call.
            Reports.WebControl.Navigate2(Application.CommonAppDataPath + "\Report.html")
            Reports.Show()
        End If

    End Sub

End Module
