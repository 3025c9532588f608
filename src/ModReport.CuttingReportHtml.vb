' Builds a printable HTML job work report for one production number and opens it in a browser
' form. Html_CuttingReport gets header data from the WovenService web service and assembles four
' HTML strings: the page header, the job details table, the size-by-color grid from AssortDet, and
' the terms with signatures. It writes them in that order to Report.html under the common
' application data folder, then shows that file in frmReports. AssortDet turns the stored
' procedure's two tables into the grid with per-size, per-color and money totals. Results come
' back from the service as XML and modCommon helpers turn them into DataSets before any row is
' read.
Option Strict Off
Option Explicit On
Imports Target.WovenServ
Imports System.IO
Imports System.Net
Imports System.Xml
Partial Module ModReport
    
    
    ''' <summary>
    ''' lngPoNo selects the production record, StrFormTag decides whose address fills the Supplier
    ''' block, and Process is printed, encoded, under the title. Most errors surface as a message
    ''' box titled JOB WORK, and a failing stored procedure call ends the method before anything is
    ''' written.
    ''' </summary>
    Public Sub Html_CuttingReport(ByVal lngPoNo As Long, ByVal StrFormTag As String, ByVal Process As String)
        Dim ds As New DataSet
        Dim wsSetting As New WovenServ.WovenService
        Dim objPP As New DosPrint
        Dim strFind As String
        Dim bolHdr As Boolean
        Dim lngitmCtr As Integer
        Dim lngColCtr As Integer
        Dim lngorderno As Long
        Dim strSizes As String
        Dim lngLoopCnt As Long
        Dim lngSlNo As Long
        Dim ds1 As DataSet
        Dim dtOrderDet As DataTable
        Dim StyleDesc As String
        Dim StartSlNo As String
        Dim strRemarks As String
        Dim strFabupdtl As String
        Dim strSpuldtl As String
        Dim strPCdtl As String
        Dim StrSql As String
        Dim UnitAdrs As String
        Dim strOrderNo As String
        Dim strStyleArt As String
        Dim varIpoNo As String
        Dim strFabup As String
        Dim strSpull As String
        Dim StrPC As String
        Dim VendorAdrs As String
        Dim Vendor As String
        Dim PcRemark As String
        Dim MailId As String
        Dim PrdDtl As String
        Dim HtmlHdr As String
        Dim Html As String
        Dim strDtl As String
        Dim CompanyName As String
        ' With "PP" the vendor comes from the production header, through H.VendorId joined to a
        ' second tblGenMst alias V. With any other tag the work order's unit is returned as
        ' VendorId, so the Supplier block shows the unit. Style 103 returns dates as dd/mm/yyyy
        ' text.
        If StrFormTag = "PP" Then
            ' The production number goes into the SQL text as the number Val yields. Only the
            ' first row of this result is read below; the per-color grid comes from the stored
            ' procedure instead.
            StrSql = "Select D.ProdNo,Convert(Varchar(10),H.ProdDt,103) as ProdDt,H.WoNo,OD.OrderId, " & _
                " Co.company,Co.Addr1 as CAddr1,Co.Addr2 as CAddr2,Co.Addr3 as CAddr3,Co.Area as CArea,Co.City as CCity,Co.State as CState,Co.Country as CCountry,Co.PinCode as CPinCode,Co.Tel as CTel, " & _
                " G.Garment,OD.OrderNo, " & _
                " GM.AccName,Gm.Addr1 as BAddr1,Gm.Addr2 as BAddr2,GM.Addr3 as BAddr3,GM.Area as BArea,Gm.City as BCity,GM.State as BState,Gm.country as BCountry,Gm.Pincode as BPinCode,GM.Tel as BTel, " & _
                " V.AccId as VendorId,V.AccName as Vendor,V.Addr1 as VAddr1,V.Addr2 as VAddr2,V.Addr3 as VAddr3,V.Area as VArea,V.City as VCity,V.State as VState,V.country as VCountry,V.Pincode as VPinCode,V.Tel as VTel, " & _
                " OD.Ipono, convert(Varchar(20),OD.Style) + '/' + Convert(Varchar(20),OD.ArtNo) as StyleArt, " & _
                " H.Remarks,WH.WoNo as WoNo, convert(Varchar(10),Wh.WoDt ,103) as WoDt, " & _
                " D.color,D.ColorSlNo,D.TotQty,D.NRate,D.Amount,Co.CompanyId " & _
                " from " & _
                " tblDlyProdHdr H,tblDlyProdColorDtl D,tblWoHdr WH,tblOrderDtl OD, " & _
                " tblCompanyMst Co,tblGarmentMst G,tblGenMst GM,tblGenMst V  " & _
                " where  " & _
                " H.ProdNo = D.ProdNo and H.woNo = WH.WoNo and  " & _
                " OD.OrderId  = WH.OrderID and Co.CompanyId  = OD.companyId and H.VendorId = V.AccId And G.GarmentId = Od.GarmentId And WH.UnitId = GM.AccId and H.ProdNo = " & Val(lngPoNo) & " Order by H.ProdNo,D.ColorSlNo "
        Else
            StrSql = "Select D.ProdNo,Convert(Varchar(10),H.ProdDt,103) as ProdDt,H.WoNo,OD.OrderId, " & _
                " Co.company,Co.Addr1 as CAddr1,Co.Addr2 as CAddr2,Co.Addr3 as CAddr3,Co.Area as CArea,Co.City as CCity,Co.State as CState,Co.Country as CCountry,Co.PinCode as CPinCode,Co.Tel as CTel, " & _
                " G.Garment,OD.OrderNo, " & _
                " GM.AccId as VendorId,GM.AccName,Gm.Addr1 as BAddr1,Gm.Addr2 as BAddr2,GM.Addr3 as BAddr3,GM.Area as BArea,Gm.City as BCity,GM.State as BState,Gm.country as BCountry,Gm.Pincode as BPinCode,GM.Tel as BTel, " & _
                " OD.Ipono, convert(Varchar(20),OD.Style) + '/' + Convert(Varchar(20),OD.ArtNo) as StyleArt, " & _
                " H.Remarks,WH.WoNo as WoNo, convert(Varchar(10),Wh.WoDt ,103) as WoDt, " & _
                " D.color,D.ColorSlNo,D.TotQty,D.NRate,D.Amount,Co.CompanyId " & _
                " from " & _
                " tblDlyProdHdr H,tblDlyProdColorDtl D,tblWoHdr WH,tblOrderDtl OD, " & _
                " tblCompanyMst Co,tblGarmentMst G,tblGenMst GM " & _
                " where  " & _
                " H.ProdNo = D.ProdNo and H.woNo = WH.WoNo and  " & _
                " OD.OrderId  = WH.OrderID and Co.CompanyId  = OD.companyId and  G.GarmentId = Od.GarmentId And WH.UnitId = GM.AccId and H.ProdNo = " & Val(lngPoNo) & " Order by H.ProdNo,D.ColorSlNo "
        End If
        ' ExecuteQuery returns XML, and GetDataSet turns its OuterXml into the DataSet whose first
        ' table holds the header row used throughout.
        ds = modCommon.GetDataSet(wsSetting.ExecuteQuery(StrSql).OuterXml, "")


        dtOrderDet = New DataTable
        ds1 = New DataSet

        ' Removes a report left by an earlier run; FileMode.Create below would also truncate it.
        If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then
            Kill(Application.CommonAppDataPath & "\Report.html")
        End If

        ' Any failure not caught by an inner Try ends up in the outer Catch, which shows its
        ' message. In that case no page is shown.
        Dim fs As FileStream = Nothing
        Dim sw As StreamWriter = Nothing
        Try
            ' The file stays open while the strings are built and is written only at the end, so
            ' an early failure leaves it empty while the Finally block releases the handles.
            fs = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            sw = New StreamWriter(fs)
            HtmlHdr = ""
            HtmlHdr = HtmlHdr & " <Html><Body>"
            Dim f As New System.IO.FileInfo(Application.StartupPath & "\logo.bmp")
            If (f.Exists) Then
                HtmlHdr = HtmlHdr & "<IMG style=""Z-INDEX: 106; LEFT: 16px; POSITION: absolute; TOP: 16px"" height=45   isMap src = ""file:///" & Application.StartupPath & "\logo.bmp"" width=46>"
            End If
            HtmlHdr = HtmlHdr & "<br><H4 Align=Center > <Font Face=Verdana> JOB WORK</Font></H4>"
            HtmlHdr = HtmlHdr & "<br><H4 Align=Center > <Font Face=Verdana> ( " & WebUtility.HtmlEncode(Process) & " )</Font></H4><br>"

            Dim ctr As Integer = 1
            ' Any exception in this block is caught and ignored, so the report goes on with the
            ' steps below.
            Try
                If ds.Tables.Count <> 0 Then
                    With ds.Tables(0).Rows(0)
                        strOrderNo = strOrderNo & Trim(!Ipono) & " /" & Trim(!OrderNo)
                        ctr = ctr + 1
                        StyleDesc = StyleDesc & Trim(!Style) & "&nbsp;"
                        StyleDesc = StyleDesc & " , "
                        varIpoNo = varIpoNo & Trim(!IPONO)
                        varIpoNo = varIpoNo & " ,"
                    End With
                End If
            Catch ex As Exception
            End Try
            Dim ds2 As New DataSet
            ' Looks up the mail id of the current user (gblUserId) so it can be printed under the
            ' company address.
            strFind = wsSetting.ExecuteQuery("select mailid from tblusermst where userid = " & gblUserId).OuterXml
            ds2 = modCommon.GetDataSet(strFind, "")
            Dim str As String
            If ds2.Tables.Count > 0 Then
                ds2.Tables(0).TableName = "Email"
                ' A copy is added because a DataTable owned by ds2 cannot join a second DataSet.
                ' Renaming it Email keeps it apart from the header table, which stays at index 0.
                ds.Tables.Add(ds2.Tables(0).Copy)
            End If
            If ds.Tables.Count <> 0 Then
                Dim drTemp As DataRow
                drTemp = ds.Tables(0).Rows(0)
                Dim strAdd() As String
                ' ReadAddress returns the company's address lines; element 0 is printed bold and
                ' the rest follow, separated by commas.
                strAdd = modCommon.ReadAddress("company", Val(ds.Tables(0).Rows(0).Item("CompanyId")))
                If strAdd.Length > 0 Then
                    UnitAdrs = UnitAdrs & "<B>" & WebUtility.HtmlEncode(strAdd(0)) & "</B><BR>"
                End If
                ' The first address line is kept for the "For ..." signature cell. An empty array
                ' makes this index throw, which lands in the outer Catch, and no page is shown.
                Vendor = strAdd(0)
                If strAdd.Length > 1 Then
                    For I As Integer = 1 To strAdd.Length - 1
                        UnitAdrs = UnitAdrs & WebUtility.HtmlEncode(strAdd(I))
                        If I <> strAdd.Length - 1 Then UnitAdrs = UnitAdrs & ","
                        ' Adds a break after every second address line. For I=1 the test is 0.5 =
                        ' 1 (false), for I=2 it is 1 = 1 (true), for I=3 1.5 = 2 (false), and for
                        ' I=4 2 = 2 (true). Five lines therefore render as the bold first line,
                        ' then "a,b," then "c,d".
                        If I / 2 = Math.Floor((I + 1) / 2) Then UnitAdrs = UnitAdrs & "<BR>"
                    Next
                End If
                str = UnitAdrs
                If ds2.Tables.Count > 0 Then
                    ' Reads the first row of the Email table; if that table has no rows this
                    ' throws and ends in the outer Catch.
                    UnitAdrs = UnitAdrs & " EmailId : " & WebUtility.HtmlEncode(Convert.ToString(ds2.Tables(0).Rows(0).Item("MailId")))
                End If
                drTemp = Nothing
            End If
            If ds.Tables.Count <> 0 Then
                Dim drTemp As DataRow
                drTemp = ds.Tables(0).Rows(0)

                strFabup = strFabup & " Supplier : <BR>"

                Dim strAdd() As String
                ' VendorId is the production vendor or the unit, depending on StrFormTag. This
                ' block is laid out like the company address above, with the same two-per-line
                ' breaks.
                strAdd = modCommon.ReadAddress("agent", Val(ds.Tables(0).Rows(0).Item("VendorId")))
                If strAdd.Length > 0 Then
                    strFabup = strFabup & "<B>" & WebUtility.HtmlEncode(strAdd(0)) & "</B><BR>"
                End If
                If strAdd.Length > 1 Then
                    For I As Integer = 1 To strAdd.Length - 1
                        strFabup = strFabup & WebUtility.HtmlEncode(strAdd(I))
                        If I <> strAdd.Length - 1 Then
                            strFabup = strFabup & ","
                        End If
                        If I / 2 = Math.Floor((I + 1) / 2) Then strFabup = strFabup & "<BR>"
                    Next
                End If

                drTemp = Nothing
            End If

            If ds.Tables.Count <> 0 Then
                Dim Dr As DataRow
                Dr = ds.Tables(0).Rows(0)

                StrPC = StrPC & " Remarks :  <BR>"
                ' The header remarks are encoded here, so StrPC can later be inserted into the
                ' table as it stands.
                StrPC = StrPC & "" & WebUtility.HtmlEncode(Trim(Dr!Remarks)) & "<BR>"
                Dr = Nothing
            End If
            ''create html to show Process Card Details
            Try
                
                ' The company address cell spans five rows on the left. The right side holds
                ' number, type, dates, order and work order, and the last row pairs the supplier
                ' block with the remarks. UnitAdrs, strFabup and StrPC go in without encoding
                ' because they already hold markup whose data parts were encoded when built.
                If ds.Tables.Count <> 0 Then
                    With ds.Tables(0).Rows(0)
                        Dim ProcessType As String
                        ' The Type column shows the fixed text Regular.
                        ProcessType = "Regular"

                        PrdDtl = PrdDtl & "<TABLE border=1 bordercolorlight=gray bordercolordark=white cellspacing = 0 height =5 Width=700 bordercolordark=white bordercolorlight=gray>"
                        PrdDtl = PrdDtl & "<TR bordercolordark=White  bordercolorlight=Gray><TD Width=400 Rowspan=5 Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(UnitAdrs) & " </FONT> </TD> "
                        PrdDtl = PrdDtl & "<TD Width=75><Font Face=Verdana size=1 color=Black>JobWorkNo</FONT> </TD> "

                        PrdDtl = PrdDtl & "<TD Width=75><Font Face=Verdana size=1 color=Black>Type</FONT> </TD> "
                        PrdDtl = PrdDtl & "<TD Width=150><Font Face=Verdana size=1 color=Black>Dated</FONT> </TD></TR> "
                        PrdDtl = PrdDtl & "<TR bordercolordark=White  bordercolorlight=Gray>"
                        PrdDtl = PrdDtl & "<TD Width=75><Font Face=Verdana size=1 color=Black><B>" & WebUtility.HtmlEncode(Trim(!ProdNo)) & " </B></FONT> </TD> "


                        PrdDtl = PrdDtl & "<TD Width=75><Font Face=Verdana size=1 color=Black>" & Trim(ProcessType) & " &nbsp; </FONT> </TD> "
                        ' CDate reads the style 103 text by the current culture's date order, and
                        ' the value is then written out in that culture's format.
                        PrdDtl = PrdDtl & "<TD Width=150> <Font Fce=Verdana size=1 Color=Black>" & CDate(Trim(!ProdDT)) & " </FONT> </TD></TR>"
                        PrdDtl = PrdDtl & "<TR bordercolordark=White  bordercolorlight=Gray><TD Width=150 ColsPan=2 rowspan = 2><Font Face=Verdana size=1 color=Black >Del. Date : " & CDate(Trim(!WoDt)) & "&nbsp;</FONT> </TD> "
                        PrdDtl = PrdDtl & "<TD Width=150><Font Face=Verdana size=1 color=Black>Ipo/OrderNo :" & WebUtility.HtmlEncode(Trim(!IpoNo)) & "/" & WebUtility.HtmlEncode(Trim(!OrderNo)) & "&nbsp;</FONT> </TD></TR> "
                        PrdDtl = PrdDtl & "<TR bordercolordark=White  bordercolorlight=Gray><TD Width=150><Font Face=Verdana size=1 color=Black>WoNo: " & WebUtility.HtmlEncode(Trim(!WoNo)) & "&nbsp;</FONT> </TD></TR> "

                        PrdDtl = PrdDtl & "<TR bordercolordark=White  bordercolorlight=Gray><TD Width=150 ColsPan=2><Font Face=Verdana size=1 color=Black Colspan=2> Style / ArtNo </FONT> </TD> "
                        PrdDtl = PrdDtl & "<TD Width=150><Font Face=Verdana size=1 color=Black>" & WebUtility.HtmlEncode(Trim(!StyleArt)) & "</FONT> </TD></TR> "
                        PrdDtl = PrdDtl & "<TR bordercolordark=White  bordercolorlight=Gray> <TD Width=400> <Font Face=Verdana size=1 color=Black>" & Trim(strFabup) & " &nbsp;</FONT> </TD> "
                        PrdDtl = PrdDtl & "<TD ColsPan=3 Width=300><Font Face=Verdana size=1 color=Black >" & Trim(StrPC) & "&nbsp;</FONT> </TD></TR> "
                        PrdDtl = PrdDtl & " </Table><BR>"
                    End With
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "JOB WORK")
            End Try
            Dim ds3 As New DataSet
            Dim sqlParam(0) As Target.WovenServ.SqlParameter
            Dim sqlParams As Target.WovenServ.SqlParameter
            Try


                ' The production number goes to the procedure as a single Int64 parameter named
                ' @pOnO.
                sqlParams = New Target.WovenServ.SqlParameter()
                sqlParams.ParameterName = "@pOnO"
                sqlParams.DbType = Target.WovenServ.DbType.Int64
                sqlParams.Value = Val(lngPoNo)


                sqlParam(0) = sqlParams

                ' StrSql is reused to hold the procedure's XML result.
                StrSql = wsSetting.FillDatasetFromProcedure("HProdPurchaseHTML", sqlParam).OuterXml

            Catch ex As Exception
                ' After this message the method leaves, and the Finally block still runs. The file
                ' was created but nothing has been written, so it stays empty and no browser
                ' opens.
                MsgBox(ex.Message, MsgBoxStyle.Critical, "JOB WORK")
                Exit Sub
            End Try

            Dim xmlTable As XmlDocument = New XmlDocument
            xmlTable.LoadXml(StrSql)
            ' cnvtToDs yields the two tables AssortDet expects: the size count in table 0 and the
            ' size rows in table 1.
            ds3 = modCommon.cnvtToDs(xmlTable)

            Html = Html & "<br>"
            Html = Html & AssortDet(ds3)
            Dim strTermscon As String
            wsSetting = New Target.WovenServ.WovenService
            ' Terms with Ind = 'FP' are listed and numbered from 1 in row order; with no rows the
            ' whole terms table is left out.
            strTermscon = wsSetting.ExecuteQuery("Select * from TBLTermsandConditions where Ind ='FP'").OuterXml
            ds = New DataSet
            ds = modCommon.GetDataSet(strTermscon, "")
            If ds.Tables.Count <> 0 Then
                If ds.Tables(0).Rows.Count <> 0 Then
                    strDtl = strDtl & "<TABLE border=0 cellspacing = 0 width=700 bordercolordark=white bordercolorlight=gray>"
                    strDtl = strDtl & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black><B>Terms and Conditions :</B></FONT> </TD></TR>"
                    strDtl = strDtl & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black> &nbsp;</FONT> </TD></TR>"
                    For I As Integer = 0 To ds.Tables(0).Rows.Count - 1
                        strDtl = strDtl & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black>" & I + 1 & ". " & WebUtility.HtmlEncode(Trim(ds.Tables(0).Rows(I).Item("Conditions"))) & "&nbsp;</FONT> </TD></TR>"
                    Next
                    strDtl = strDtl & " </Table><BR>"
                End If
            End If
            ' The signature table is always added, and its right cell names the company by its
            ' first address line.
            strDtl = strDtl & "<TABLE border=0 cellspacing = 0 width=700 bordercolordark=white bordercolorlight=gray>"
            strDtl = strDtl & "<TR bordercolordark=White  bordercolorlight=Gray><TD width=50% align=Left><Font Face=Verdana size=1 color=Black><B>Signature of Production In-Charge</B></FONT> </TD>"
            strDtl = strDtl & "<TD width=50% align=right><Font Face=Verdana size=1 color=Black><B>For&nbsp;" & WebUtility.HtmlEncode(Vendor) & "</B></FONT> </TD></TR>"
            strDtl = strDtl & "<TR bordercolordark=White  bordercolorlight=Gray><TD width=50% align=Left><Font Face=Verdana size=1 color=Black><B>&nbsp;</B></FONT> </TD>"
            strDtl = strDtl & "<TR bordercolordark=White  bordercolorlight=Gray><TD width=50% align=Left><Font Face=Verdana size=1 color=Black><B>" & WebUtility.HtmlEncode(gblUserName) & "</B></FONT> </TD>"
            strDtl = strDtl & "<TD width=50% align=right><Font Face=Verdana size=1 color=Black><B>Authorized Signatory</B></FONT> </TD></TR>"
            strDtl = strDtl & " </Table><P></P>"

            ' Parts are written in page order: header, details table, size grid, then terms and
            ' signatures.
            sw.Write(HtmlHdr)
            sw.Write(PrdDtl)
            sw.Write(Html)
            sw.Write(strDtl)
            ' Closing flushes the writer, so the browser reads the full page. The Finally block
            ' closes both again, which has no further effect on streams already closed.
            sw.Close()
            fs.Close()


            Dim frmBrowser As New frmReports
            ' The form's browser control loads the written file from disk.
            frmBrowser.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            frmBrowser.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "JOB WORK")
        Finally
            If sw IsNot Nothing Then sw.Close()
            If fs IsNot Nothing Then fs.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Table 0 of DS must hold the size count in its first cell. Table 1 needs one row per color
    ''' and size with Asize, Color, SizeQty and Rate, grouped by color, with sizes in the same order
    ''' for every color. For example, 3 sizes and 6 rows give 2 color lines.
    ''' </summary>
    Private Function AssortDet(ByVal DS As DataSet) As String
        Dim CmpQty() As Long
        Dim NRate As Double
        Dim Amount As Double
        Dim TotAmt As Double
        Dim strHSalDtl As String
        Dim NItem As Integer
        Dim Maxsize As Integer
        Dim ctr As Integer
        Dim ctr1 As Integer
        Dim ctr2 As Integer
        Dim ctr3 As Integer
        Dim NSize As Integer
        Dim KK As Integer
        Maxsize = Val(DS.Tables(0).Rows(0).Item(0))
        ' CmpQty starts with one slot and gains one per size below, ending with N+1 slots: one
        ' column total per size plus the overall quantity.
        ReDim CmpQty(0)
        strHSalDtl = strHSalDtl & "<TABLE border=1 cellspacing = 0 height =5 width=700 bordercolordark=white bordercolorlight=gray>"
        strHSalDtl = strHSalDtl & "<TR bordercolordark=White  bordercolorlight=Gray> <TD width=15%> <Font Face=Verdana size=1 color=Black> Color </FONT> </TD> "
        ' Size headings come from the first N rows of table 1, so the first color's rows set the
        ' column order. Each size column gets 45/N percent of the width, e.g. 9% for 5 sizes.
        For KK = 0 To Val(DS.Tables(0).Rows(0).Item(0)) - 1

            strHSalDtl = strHSalDtl & "<TD Align=Center width=" & 45 / Maxsize & "%><Font Face=Verdana size=1 color=Black>" & WebUtility.HtmlEncode(Trim(DS.Tables(1).Rows(KK).Item("Asize"))) & "</Font></TD>"

            ReDim Preserve CmpQty(UBound(CmpQty) + 1)

        Next

        strHSalDtl = strHSalDtl & "<TD width=15% align=center><Font Face=Verdana size=1 color=Black>Total</font></TD>"

        strHSalDtl = strHSalDtl & "<TD width=10% align=center> <Font Face=Verdana size=1 color=Black> Rate </FONT> </TD> "
        strHSalDtl = strHSalDtl & "<TD width=15% align=center> <Font Face=Verdana size=1 color=Black> Amount </FONT> </TD>"
        strHSalDtl = strHSalDtl & "<TR bordercolordark=White  bordercolorlight=Gray> "
        ' One line per color, the row count divided by the size count: 15 rows and 5 sizes give 3
        ' lines.
        For ctr = 1 To Val(DS.Tables(1).Rows.Count / DS.Tables(0).Rows(0).Item(0))
            strHSalDtl = strHSalDtl & "<TR bordercolordark=White  bordercolorlight=Gray>"
            ' ctr1 is the index of the current color's first row; it is never reset, so it walks
            ' through table 1 across all colors.
            strHSalDtl = strHSalDtl & "<TD align=left ><Font Face=Verdana size=1 color=Black>" & WebUtility.HtmlEncode(Trim(DS.Tables(1).Rows(ctr1).Item("Color"))) & "</font></TD> "
            NSize = 0
            NItem = -1

            ' The bounds are fixed when the loop starts, so raising ctr1 inside does not change
            ' the iteration count; afterwards ctr1 points at the next color's first row.
            For ctr2 = ctr1 To (ctr1 + Val(DS.Tables(0).Rows(0).Item(0)) - 1)

                NItem = NItem + 1
                strHSalDtl = strHSalDtl & "<TD Align=Center><Font Face=Verdana size=1 color=Black>" & Val(DS.Tables(1).Rows(ctr2).Item("SizeQty")) & "</font></TD>"

                NSize = NSize + Val(DS.Tables(1).Rows(ctr2).Item("SizeQty"))
                ' NItem is the size position 0..N-1, so each quantity is also added to its column
                ' total.
                CmpQty(NItem) = CmpQty(NItem) + Val(DS.Tables(1).Rows(ctr2).Item("SizeQty"))
                ctr1 = ctr1 + 1
            Next

            ' The rate comes from the color's last size row; rates on its other rows are not read.
            NRate = Val(DS.Tables(1).Rows(ctr1 - 1).Item("Rate"))
            NItem = NItem + 1
            strHSalDtl = strHSalDtl & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(NSize) & "</font></TD>"
            ' Slot N gathers the color totals into the grand quantity.
            CmpQty(NItem) = CmpQty(NItem) + Val(NSize)
            strHSalDtl = strHSalDtl & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Format(NRate, "#0.00") & "</Font></TD>"
            ' Amount is quantity times rate with two decimals: sizes 10, 20 and 30 at rate 2.5
            ' give 60 and 150.00.
            strHSalDtl = strHSalDtl & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Format(NSize * NRate, "#0.00") & "</Font></TD></TR>"
            TotAmt = TotAmt + (NSize * NRate)
            NSize = 0
        Next
        Maxsize = Maxsize + 3
        strHSalDtl = strHSalDtl & "<TR bordercolordark=White  bordercolorlight=Gray><TD Align=Center><Font Face=Verdana size=1 color=Black><B> Total </B></FONT> </TD>"
        ' The totals row prints the N size totals and the grand quantity. One cell spanning the
        ' Rate and Amount columns then holds the summed amount, so the row matches the N+4 header
        ' cells.
        For ctr3 = 0 To UBound(CmpQty)
            strHSalDtl = strHSalDtl & "<TD align=Center><Font Face=Verdana size=1 color=Black><B>" & CmpQty(ctr3) & "</B></font></TD>"
        Next
        strHSalDtl = strHSalDtl & "<TD align=Right colspan=2><Font Face=Verdana size=1 color=Black><B>" & Format(TotAmt, "#0.00") & "</B></font></TD></TR>"
        strHSalDtl = strHSalDtl & " </Table><P></P>"
        strHSalDtl = strHSalDtl & "<TABLE border=1 bordercolorlight=gray bordercolordark=white cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
        ' The grand amount is passed to RupeeInWord with the word Rupees, and the returned text is
        ' inserted without encoding.
        strHSalDtl = strHSalDtl & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black>" & RupeeInWord(Val(TotAmt), "Rupees") & " </FONT> </TD></TR>"
        strHSalDtl = strHSalDtl & " </Table><P></P>"
        Return strHSalDtl
    End Function
    
End Module
