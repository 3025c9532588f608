' Builds and shows a printable HTML purchase order, or job-work order, for one fabric purchase
' order. FabPurchasePrint first checks approval against the company parameters. It then loads a
' multi-table dataset from the rFabPurchasePrint stored procedure through the WovenService, adds
' the user's mail id and a joined IPO/style table, and saves the whole dataset as
' XmlData\FabPurchase.xml. Next it builds HTML sections in a fixed order (title, company/supplier
' header, shipment terms, item grid with totals and taxes, amount in words, terms, delivery and
' signatures) into Report.html and opens that file in a frmReports window. Tables are read by
' position: 0 is the header row, 1 the items, 2 the conditions, 3 the IPO/order links and 4 the
' prepared/approved users.
Imports System
Imports System.Data.SqlClient
Imports System.Math
Imports System.Xml
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.IO
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports System.Web.Mail
Imports System.Net.Mail

Partial Public Module modCommon


    ''' <summary>
    ''' Returns no value; every outcome reaches the user as a message box or the report window.
    ''' lngPoNo picks the order, lngCompID the company whose parameters and address are used, and
    ''' SuppId the supplier address. InsType filters the terms rows. DispIpoNo controls whether the
    ''' IPO/style rows appear in the header and is forced off for General orders. PurType "P" prints
    ''' the text Process as the order type.
    ''' </summary>
    Public Function FabPurchasePrint(ByVal lngPoNo As Long, ByVal lngCompID As Integer, ByVal SuppId As Integer, ByVal InsType As String, Optional ByVal DispIpoNo As Boolean = True, Optional ByVal PurType As String = "")
        ' A zero order number means there is nothing to print, so the function returns before any
        ' service call.
        If lngPoNo = 0 Then
            Exit Function
        End If
        Dim doc As New XmlDocument
        Dim itmp As String
        Dim isExchangePoNo As Boolean
        Dim objWoven As New WovenServ.WovenService
        Dim Popup As New Target.WovenServ.SqlParameter
        Dim QpTemp As New WovenServ.SqlParameter
        Dim PoParam(1) As Target.WovenServ.SqlParameter
        Dim ErrDs As New DataSet
        Dim dsParameters, dstrPoAdd As New DataSet
        Dim tmpChk As Boolean
        Dim iLen As Long
        Dim cUpdString As String
        Dim QueryPoNo As String
        Try

            ' The first column comes from the company's TblParameters row and the second from this
            ' order's header. The order is blocked only when the first is "Y" and the second is
            ' "N". If the join returns no row, Rows(0) throws and the Catch below reports it.
            QueryPoNo = objWoven.ExecuteQuery("select FabApp,Approved from TblParameters P,TblfabPurHdr H where H.CompanyId=P.CompanyId and P.CompanyId=" & lngCompID & " and PoNo=" & lngPoNo).OuterXml
            Dim xdTmp As New XmlDocument
            ErrDs = GetDataSet(QueryPoNo, "")
            If ErrDs.Tables(0).Rows(0)(0) = "Y" Then
                If ErrDs.Tables(0).Rows(0)(1) = "N" Then
                    MsgBox("Purchase Order is Not Approved", MsgBoxStyle.Critical, "Fabric Purchase Print")
                    Exit Function
                End If
            End If

            ' Both procedure parameters are typed Int64; the company id widens from Integer
            ' without loss.
            Popup.ParameterName = "@PoNo"
            Popup.DbType = WovenServ.DbType.Int64
            Popup.Value = lngPoNo
            QpTemp.ParameterName = "@CompanyID"
            QpTemp.DbType = WovenServ.DbType.Int64
            QpTemp.Value = lngCompID
            PoParam(0) = Popup
            PoParam(1) = QpTemp

            Dim dtTemp As DataTable

            'Fill the dataset with all details
            QueryPoNo = objWoven.FillDatasetFromProcedure("rFabPurchasePrint", PoParam).OuterXml

            ' Parsing here makes malformed service XML fail early into the Catch below rather than
            ' later during rendering.
            xdTmp = New XmlDocument
            xdTmp.LoadXml(QueryPoNo)

            '... lets store it in a temporary object.
            ErrDs = GetDataSet(QueryPoNo, "")
            ' Service-side failures come back as a table named Error instead of an exception. Its
            ' first Message is shown and nothing is printed.
            If ErrDs.Tables.Contains("Error") Then
                MsgBox(ErrDs.Tables("Error").Rows(0)("Message"), MsgBoxStyle.Critical, "Fabric Purchase Print")
                Exit Function
            End If
            ' XmlData is created on demand so the WriteXml below always has a target folder.
            If Not Directory.Exists(Application.StartupPath & "\XmlData") Then
                Directory.CreateDirectory(Application.StartupPath & "\XmlData")
            End If

            ' The current user's mail id is printed in the company block. The result table is
            ' renamed Email and a copy is appended to ErrDs; appending at the end leaves the
            ' earlier tables at the indexes used below. The original stays in dstrPoAdd, which is
            ' read again when the company block is built.
            QueryPoNo = objWoven.ExecuteQuery("select mailid from tblusermst where userid = " & gblUserId).OuterXml
            dstrPoAdd = GetDataSet(QueryPoNo, "")
            If dstrPoAdd.Tables.Count > 0 Then
                dstrPoAdd.Tables(0).TableName = "Email"
                ErrDs.Tables.Add(dstrPoAdd.Tables(0).Copy)
            End If

            Dim dtTemp1 As New DataTable("IpoNO")
            ' General orders have no IPO links, so clearing DispIpoNo suppresses the IPO/style
            ' header rows. Otherwise the table 3 rows are joined into one row of a new IpoNO
            ' table. For example, rows (101, A1, S1) and (102, A2, S2) give StrIpoNo "101/A1,
            ' 102/A2" and StrStyle "S1, S2".
            If Trim(ErrDs.Tables(0).Rows(0)("PoType")) <> "General" Then
                Dim iCt As Int32
                Dim StrIpoNo As String
                Dim StrStyle As String
                Dim NewRow As DataRow
                For iCt = 0 To ErrDs.Tables(3).Rows.Count - 1
                    If iCt > 0 Then
                        StrIpoNo = StrIpoNo & ", "
                    End If
                    StrIpoNo = StrIpoNo & ErrDs.Tables(3).Rows(iCt)("Ipono") & "/" & ErrDs.Tables(3).Rows(iCt)("Orderno")
                Next
                For iCt = 0 To ErrDs.Tables(3).Rows.Count - 1
                    If iCt > 0 Then
                        StrStyle = StrStyle & ", "
                    End If
                    StrStyle = StrStyle & ErrDs.Tables(3).Rows(iCt)("Style")
                Next
                dtTemp1.Columns.Add("StrIpoNo")
                dtTemp1.Columns.Add("StrStyle")
                NewRow = dtTemp1.NewRow
                NewRow("StrIpoNo") = StrIpoNo
                NewRow("StrStyle") = StrStyle
                dtTemp1.Rows.Add(NewRow)
                ErrDs.Tables.Add(dtTemp1)
            Else
                DispIpoNo = False
            End If

            ' The saved XML holds every table ErrDs has at this point, including Email and, for
            ' non-General orders, IpoNO. It is overwritten on each print.
            ErrDs.WriteXml(Application.StartupPath & "\XmlData\FabPurchase.xml")

            'Check Po Prefix
            QueryPoNo = objWoven.ExecuteQuery("Select FabPoNoPrefix,TrimPoNoPrefix,FabPoCode,TrimPoCode from TBLPARAMETERS where Companyid=" & lngCompID).OuterXml
            dsParameters = GetDataSet(QueryPoNo, "")

            ' When the company's FabPoNoPrefix is "Y", the header shows the order number with
            ' FabPoCode in front of it.
            If Trim(dsParameters.Tables(0).Rows(0)("FabPoNoPrefix")) = "Y" Then
                isExchangePoNo = True
            Else
                isExchangePoNo = False
            End If

        Catch ex As Exception
            ' A failure while loading data resets the cursor, reports the message and ends the
            ' function before Report.html is touched.
            Form.ActiveForm.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Form.ActiveForm.Text)
            Exit Function
        End Try
        Dim ColDtTot As New DataTable
        Dim dsPoTax As New DataSet
        ' Any previous report is deleted first; FileMode.Create below would also truncate it.
        If Len(Dir(Application.CommonAppDataPath & "\Report.html")) Then Kill(Application.CommonAppDataPath & "\Report.html")
        Dim sw As StreamWriter
        Dim fs As FileStream
        ' The HTML is built section by section in these strings and written in order at the end.
        ' strPageHead holds the title, strPoHdr everything below it, and strComp, strSup and
        ' strItm the three header cells.
        Dim strPageHead, strPageHead1, strPoHdr, strComp, strSup, strSpl, strUnitName, strItm, strTerms, strPoInd As String
        Dim PrntLocmp As String
        Dim PrntSupp As String
        Dim ipSpr As String
        Dim FName As String
        Dim iInd As Integer
        Dim ipono As String
        Dim ipolen As Integer
        Dim BuyName As String
        Dim CurrUnit As String
        Dim ColItem1 As String
        Dim ColItem2 As String
        Dim ColItem3 As String
        Dim strCollen As Double
        Dim strAmt As Double
        Try
            fs = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            sw = New StreamWriter(fs)
            strPageHead = ""
            strPageHead = strPageHead & " <Html><Body>"
            Dim FileExist As System.IO.FileInfo
            ' The logo is optional. When logo.bmp sits in the startup folder it is drawn
            ' absolutely positioned at the top left; otherwise the page starts with the title.
            FileExist = New FileInfo(Application.StartupPath & "\logo.bmp")
            If FileExist.Exists Then
                strPageHead = strPageHead & "<IMG style=""Z-INDEX: 106; LEFT: 16px; POSITION: absolute; TOP: 16px"" height=45   isMap src = ""file:///" & Application.StartupPath & "\logo.bmp"" width=46>"
            End If
            ' When ProcessPoNo is zero or non-numeric (Val gives 0) the title is PURCHASE ORDER.
            ' Any other value prints JOB WORK, with the Process name beneath it when that name is
            ' not empty.
            If Val(ErrDs.Tables(0).Rows(0)("ProcessPoNo")) = 0 Then
                strPageHead = strPageHead & "<br><H4 Align=Center > <Font Face=Verdana> PURCHASE ORDER</Font></H4><br>"
            Else
                strPageHead = strPageHead & "<H4 Align=Center > <Font Face=Verdana> JOB WORK</Font></H4>"
                If Len(ErrDs.Tables(0).Rows(0)("Process")) <> 0 Then
                    strPageHead = strPageHead & "<Table border = 0 width = 760><tr><td align = center><font face = verdana size = 2><b>(" & System.Net.WebUtility.HtmlEncode(Trim(ErrDs.Tables(0).Rows(0)("Process"))) & ")</B></TD></TR></Table>"
                End If
            End If
            Dim iRowCnt As Integer = 1
            ' Errors in this loop are swallowed. The header is then built from whatever was
            ' collected; with no table 3 the strings stay Nothing and print as empty.
            Try
                If ErrDs.Tables.Count <> 0 Then
                    ' strPoInd lists "Ipono /OrderNo" entries two per line. iRowCnt starts at 1
                    ' and entries 1 and 2 raise it to 3, so entry 3 first emits <Br> and resets
                    ' it; the same happens before entries 5, 7 and so on. strSpl joins the styles
                    ' with " , ", and ipSpr starts with " / " before collecting the buyers.
                    For kin As Integer = 0 To ErrDs.Tables(3).Rows.Count - 1
                        With ErrDs.Tables(3).Rows(kin)
                            If iRowCnt > 2 Then
                                strPoInd = strPoInd & "<Br>"
                                iRowCnt = 1
                            End If
                            strPoInd = strPoInd & System.Net.WebUtility.HtmlEncode(Trim(.Item("Ipono"))) & " /" & System.Net.WebUtility.HtmlEncode(Trim(.Item("OrderNo")))
                            iRowCnt = iRowCnt + 1
                            If Not kin = 0 Then strSpl = strSpl & " , "
                            strSpl = strSpl & System.Net.WebUtility.HtmlEncode(Trim(.Item("Style")))
                            If kin = 0 Then
                                ipSpr = ipSpr & " / "
                            Else
                                ipSpr = ipSpr & ","
                            End If
                            ' A buyer is added only when its encoded name does not already occur
                            ' in ipSpr as a substring, so a repeated buyer is not listed again.
                            If InStr(ipSpr, System.Net.WebUtility.HtmlEncode(Trim(.Item("Buyer")))) = 0 Then ipSpr = ipSpr & " " & System.Net.WebUtility.HtmlEncode(Trim(.Item("Buyer")))
                            ipono = ipono & Trim(.Item("IPONO"))
                            ipono = ipono & " ,"
                        End With
                    Next
                    ipSpr.Replace(", ", " ")
                End If
            Catch ex As Exception
            End Try
            If ErrDs.Tables.Count <> 0 Then
                With ErrDs.Tables(0).Rows(0)
                    Dim ComAdd As String()
                    'Company
                    ComAdd = ReadAddress("company", lngCompID)
                    ' ReadAddress returns the address as an array of parts. Part 0 is the name: it
                    ' is printed bold and kept in PrntLocmp for the "For ..." signature line.
                    If ComAdd.Length > 0 Then
                        strComp = strComp & "<B>" & System.Net.WebUtility.HtmlEncode(ComAdd(0)) & "</B><BR>"
                        PrntLocmp = ComAdd(0)
                    End If
                    If ComAdd.Length > 1 Then
                        For iInd = 1 To ComAdd.Length - 1
                            strComp = strComp & System.Net.WebUtility.HtmlEncode(ComAdd(iInd))
                            If Not iInd = ComAdd.Length - 1 Then strComp = strComp & ","
                            ' The remaining parts are separated by commas, with a <BR> after each
                            ' even index. iInd/2 equals Floor((iInd+1)/2) only for 2, 4, 6 and so
                            ' on: 1 gives 0.5 against 1, while 2 gives 1 against 1. Two parts
                            ' therefore share each line.
                            If iInd / 2 = Math.Floor((iInd + 1) / 2) Then strComp = strComp & "<BR>"
                        Next
                    End If

                    PrntSupp = strComp

                    ' The label is added in front only after the address is built, and the tax
                    ' registration lines follow. PanNo appears only when it is not empty.
                    strComp = "Company :  <BR>" & strComp
                    strComp = strComp & "Fax : " & System.Net.WebUtility.HtmlEncode(Trim(ErrDs.Tables(0).Rows(0)("Fax"))) & "<br>"
                    strComp = strComp & " TNGST : " & System.Net.WebUtility.HtmlEncode(Trim(.Item("STAXNO"))) & ",CST : " & System.Net.WebUtility.HtmlEncode(Trim(.Item("CTAXNO"))) & ",AreaCode : " & System.Net.WebUtility.HtmlEncode(Trim(.Item("AreaCode"))) & " <BR> "
                    strComp = strComp & IIf(Trim(.Item("PanNo")).Length > 0, " PanNo :" & System.Net.WebUtility.HtmlEncode(Trim(.Item("PanNo"))) & " <BR> ", " ") & "TIN No:" & System.Net.WebUtility.HtmlEncode(Trim(.Item("STINNO"))) & " <BR> "
                    ' The mail id is read from the first row of the user query. An empty result
                    ' table would throw here and end the print through the outermost Catch.
                    If dstrPoAdd.Tables.Count > 0 Then
                        strComp = strComp & " EmailId : " & System.Net.WebUtility.HtmlEncode(CStr(dstrPoAdd.Tables(0).Rows(0)("MailId")))
                    End If
                End With
            End If

            If ErrDs.Tables.Count <> 0 Then
                With ErrDs.Tables(0).Rows(0)
                    strSup = strSup & " Supplier : <BR>"
                    Dim SupADD As String()
                    ' The supplier block uses the same layout as the company block but looks up
                    ' the "agent" address by SuppId. Its name is not kept for later use.
                    SupADD = ReadAddress("agent", SuppId)
                    If SupADD.Length > 0 Then
                        strSup = strSup & "<B>" & System.Net.WebUtility.HtmlEncode(SupADD(0)) & "</B><BR>"
                    End If
                    If SupADD.Length > 1 Then
                        For iInd = 1 To SupADD.Length - 1
                            strSup = strSup & System.Net.WebUtility.HtmlEncode(SupADD(iInd))
                            If Not iInd = SupADD.Length - 1 Then strSup = strSup & ","
                            If iInd / 2 = Math.Floor((iInd + 1) / 2) Then strSup = strSup & "<BR>"
                        Next
                    End If
                End With
            End If
            If ErrDs.Tables.Count <> 0 Then
                With ErrDs.Tables(0).Rows(0)
                    strItm = strItm & " Special Instructions :  <BR>"
                    ' Local orders print BDetails as special instructions; every other Source
                    ' prints MDetails.
                    If Trim(.Item("Source")) = "Local" Then
                        strItm = strItm & "" & System.Net.WebUtility.HtmlEncode(Trim(.Item("BDetails"))) & "<BR>"
                    Else
                        strItm = strItm & "" & System.Net.WebUtility.HtmlEncode(Trim(.Item("MDetails"))) & "<BR>"
                    End If
                End With
            End If

            Try
                If ErrDs.Tables.Count <> 0 Then
                    Dim ipoTd As String
                    With ErrDs.Tables(0).Rows(0)
                        ' PurType "P" puts the literal text Process in the Type cell instead of
                        ' the order's PoType.
                        If PurType = "P" Then
                            ipoTd = Trim("Process")
                        Else
                            ipoTd = Trim(.Item("PoType"))
                        End If

                        ' The company block sits in a left cell spanning five rows, with order
                        ' number, type and dates to its right; supplier and special instructions
                        ' follow side by side. strComp, strSup and strItm are inserted unencoded
                        ' because their field values were already encoded and they carry their own
                        ' <BR> markup.
                        strPoHdr = strPoHdr & "<Table border=1 bordercolorlight=gray bordercolordark=white cellspacing = 0 height =5 Width=700 bordercolordark=white bordercolorlight=gray>"
                        strPoHdr = strPoHdr & "<TR><TD Width=400 Rowspan=5 Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(strComp) & " </FONT> </TD> "
                        strPoHdr = strPoHdr & "<TD Width=75><Font Face=Verdana size=1 color=Black>OrderNo</FONT> </TD> "
                        strPoHdr = strPoHdr & "<TD Width=75><Font Face=Verdana size=1 color=Black>Type</FONT> </TD> "
                        strPoHdr = strPoHdr & "<TD Width=150><Font Face=Verdana size=1 color=Black>Dated</FONT> </TD></TR> "
                        ' With the prefix on, order 42 of type Local with FabPoCode FP prints as
                        ' FP/Local-42; without it, as Local-42. Val reduces PONO to a plain
                        ' number.
                        If isExchangePoNo Then
                            strPoHdr = strPoHdr & "<TR><TD Width=75><Font Face=Verdana size=1 color=Black><B>" & System.Net.WebUtility.HtmlEncode(Trim(dsParameters.Tables(0).Rows(0)("FabPoCode"))) & "/" & System.Net.WebUtility.HtmlEncode(Trim(.Item("POTYPE"))) & "-" & Val(.Item("PONO")) & " </B></FONT> </TD> "
                        Else
                            strPoHdr = strPoHdr & "<TR><TD Width=75><Font Face=Verdana size=1 color=Black><B>" & System.Net.WebUtility.HtmlEncode(Trim(.Item("POTYPE"))) & "-" & Val(.Item("PONO")) & " </B></FONT> </TD> "
                        End If
                        strPoHdr = strPoHdr & "<TD Width=75><Font Face=Verdana size=1 color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(ipoTd)) & " </FONT> </TD> "
                        ' CDate parses the stored text, and the date is rendered in the current
                        ' culture's format when concatenated. An unparsable value throws, and
                        ' through the Catch below the header table is left unfinished.
                        strPoHdr = strPoHdr & "<TD Width=150> <Font Fce=Verdana size=1 Color=Black>" & CDate(Trim(.Item("POdt"))) & " </FONT> </TD></TR>"
                        strPoHdr = strPoHdr & "<TR><TD Width=150 ColsPan=2 rowspan = 2><Font Face=Verdana size=1 color=Black >Del. Date : " & CDate(Trim(.Item("Deldt"))) & "</FONT> </TD> "
                        strPoHdr = strPoHdr & "<TD Width=150><Font Face=Verdana size=1 color=Black>Price Terms : " & System.Net.WebUtility.HtmlEncode(Trim(.Item("FShip2"))) & "</FONT> </TD></TR> "
                        strPoHdr = strPoHdr & "<TR><TD Width=150><Font Face=Verdana size=1 color=Black>Payment Terms : " & System.Net.WebUtility.HtmlEncode(Trim(.Item("FTerms"))) & "</FONT> </TD></TR> "
                        strPoHdr = strPoHdr & "<TR><TD Width=150 ColsPan=2><Font Face=Verdana size=1 color=Black Colspan=2>Despatch through : " & System.Net.WebUtility.HtmlEncode(Trim(.Item("FMode"))) & "</FONT> </TD> "
                        strPoHdr = strPoHdr & "<TD Width=150><Font Face=Verdana size=1 color=Black>Mode of Payment : " & System.Net.WebUtility.HtmlEncode(Trim(.Item("FPMTBy"))) & "</FONT> </TD></TR> "
                        strPoHdr = strPoHdr & "<TR> <TD Width=400> <Font Face=Verdana size=1 color=Black>" & Trim(strSup) & " </FONT> </TD> "
                        strPoHdr = strPoHdr & "<TD ColsPan=3 Width=300><Font Face=Verdana size=1 color=Black >" & Trim(strItm) & "</FONT> </TD></TR> "
                        ' This block is shown only while DispIpoNo is still true, that is, for
                        ' non-General orders where the caller did not turn it off.
                        If DispIpoNo Then
                            strPoHdr = strPoHdr & "<TR><TD Width=400><Font Face=Verdana size=1 color=Black>IpoNo/Order No </FONT> </TD>"
                            strPoHdr = strPoHdr & "<TD Width=300 Colspan=3><Font Face=Verdana size=1 color=Black>Style / Buyer </FONT></TD>"
                            strPoHdr = strPoHdr & "</TR> "
                            strPoHdr = strPoHdr & "<TR><TD Width=400><Font Face=Verdana size=1 color=Black>&nbsp;" & Trim(strPoInd) & " </FONT> </TD>"
                            strPoHdr = strPoHdr & "<TD Width=300 colspan=3><Font Face=Verdana size=1 color=Black>&nbsp;" & Trim(strSpl) & " " & Trim(ipSpr) & "</FONT></TD></TR> """
                        End If
                        strPoHdr = strPoHdr & " </Table><P></P>"

                    End With
                End If
            Catch ex As Exception
            End Try

            Try
                strPoHdr = strPoHdr & "<Table  border=0 bordercolorlight=gray bordercolordark=white cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                strPoHdr = strPoHdr & "<TR><TD colspan = 8><Font Face=Verdana size=1 color=Black>Dear Sir/Madam, </FONT> </TD></TR>"
                strPoHdr = strPoHdr & "<TR><TD colspan = 8><Font Face=Verdana size=1 color=Black>Please arrange to supply the following materials as per details given below: </FONT> </TD></TR>"
                strPoHdr = strPoHdr & "<tr><td colspan = 8> &nbsp;</td></tr>"
                ' Imported orders get one extra row of shipment terms. The ETD and ETA cells are
                ' left out when the stored text is exactly 01/01/1900, which the code treats as no
                ' date.
                If LCase(Trim(ErrDs.Tables(0).Rows(0)("Source"))) = "imported" Then
                    strPoHdr = strPoHdr & "<TR>"
                    strPoHdr = strPoHdr & "<TD nowrap width = 10%><Font Face=Verdana size=1 color=Black><b>Partial Shipment : </b></font></td><TD align = left width = 15%><Font Face=Verdana size=1 color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(ErrDs.Tables(0).Rows(0)("PartShip"))) & " </font></td>"
                    strPoHdr = strPoHdr & "<TD nowrap width = 10%><Font Face=Verdana size=1 color=Black><b>Tran Shipment : </b></font></td><TD align = left width = 15%><Font Face=Verdana size=1 color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(ErrDs.Tables(0).Rows(0)("TranShip"))) & " </font></td>"
                    strPoHdr = strPoHdr & "<TD nowrap width = 10%><Font Face=Verdana size=1 color=Black><b>Test Report : </b></font></td><TD align = left width = 5%><Font Face=Verdana size=1 color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(ErrDs.Tables(0).Rows(0)("TestRpt"))) & " </font></td>"
                    strPoHdr = strPoHdr & IIf(Trim(ErrDs.Tables(0).Rows(0)("ExpTD")) = "01/01/1900", "", "<TD nowrap width = 7% ><Font Face=Verdana size=1 color=Black><b>ETD : </b></td><TD nowrap width = 10% ><Font Face=Verdana size=1 color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(ErrDs.Tables(0).Rows(0)("ExpTD")))) & "</font></td>"
                    strPoHdr = strPoHdr & IIf(Trim(ErrDs.Tables(0).Rows(0)("ExpTA")) = "01/01/1900", "", "<TD nowrap width = 7%><Font Face=Verdana size=1 color=Black><b>ETA : </b></td><TD nowrap width = 10% ><Font Face=Verdana size=1 color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(ErrDs.Tables(0).Rows(0)("ExpTA")))) & "</font></td></tr>"
                End If
                strPoHdr = strPoHdr & " </Table><P></P>"
            Catch ex As Exception
            End Try

            Try
                ' The item grid has one row per table 1 record and eleven columns, from serial
                ' number to required date.
                strPoHdr = strPoHdr & "<Table  border=1 bordercolorlight=gray bordercolordark=white cellspacing = 0 height =5 width=700 bordercolordark=white bordercolorlight=gray>"
                strPoHdr = strPoHdr & "<TR><TD Align=Center><Font Face=Verdana size=1 color=Black><B>SNo</B></FONT> </TD>"
                strPoHdr = strPoHdr & "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>FabType/Weaven</B></FONT></TD>"
                strPoHdr = strPoHdr & "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>Content /Ref</B></FONT></TD>"
                strPoHdr = strPoHdr & "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>Design/Color</B></FONT></TD>"
                strPoHdr = strPoHdr & "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>Counts&Constructions</B></FONT></TD>"
                strPoHdr = strPoHdr & "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>Width</B></FONT></TD>"
                strPoHdr = strPoHdr & "<TD Align=Center Width=150><Font Face=Verdana size=1 color=Black><B>Qty</B></FONT></TD>"
                strPoHdr = strPoHdr & "<TD Align=Center Width=150><Font Face=Verdana size=1 color=Black><B>Rate</B></FONT></TD>"
                strPoHdr = strPoHdr & "<TD Align=Center Width=120><Font Face=Verdana size=1 color=Black><B>Unit</B></FONT></TD>"
                strPoHdr = strPoHdr & "<TD Align=Center Width=150><Font Face=Verdana size=1 color=Black><B>Amount</B></FONT></TD>"
                strPoHdr = strPoHdr & "<TD Align=Center Width=150><Font Face=VerDana Size=1 Color=Black><B>ReqDt</B></Font></TD>"
                Dim dngtot As Decimal
                Dim strUnit As String
                Dim chkUnit As Boolean
                For lngCt1 As Long = 0 To ErrDs.Tables(1).Rows.Count - 1
                    With ErrDs.Tables(1).Rows(lngCt1)
                        ' strUnit is always the first item's unit and serves as the reference for
                        ' detecting mixed units.
                        strUnit = Trim(ErrDs.Tables(1).Rows(0)("Unit"))
                        strPoHdr = strPoHdr & "<TR> <TD><Font Face=Verdana size=1 Color=Black>" & Val(lngCt1 + 1) & "&nbsp;</FONT> </TD>"
                        ' FabType is blanked when it equals the previous row's value, and
                        ' Content/Reference when both equal the previous row's values, so a run of
                        ' identical values prints once. ColItem1 to ColItem3 carry the previous
                        ' row's values between iterations.
                        If ColItem1 = Trim(.Item("FabType")) Then
                            strPoHdr = strPoHdr & " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & Trim("") & "&nbsp;</FONT> </TD>"
                        Else
                            strPoHdr = strPoHdr & " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(.Item("FabType"))) & "&nbsp;</FONT> </TD>"
                        End If
                        ColItem1 = Trim(.Item("FabType"))
                        If ColItem2 = Trim(.Item("Content")) And ColItem3 = Trim(.Item("Reference")) Then
                            strPoHdr = strPoHdr & " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & Trim("") & " " & Trim("") & "&nbsp;</FONT> </TD>"
                        Else
                            strPoHdr = strPoHdr & " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(.Item("Content"))) & " " & System.Net.WebUtility.HtmlEncode(Trim(.Item("Reference"))) & "&nbsp;</FONT> </TD>"
                        End If
                        ColItem2 = Trim(.Item("Content"))
                        ColItem3 = Trim(.Item("Reference"))
                        strPoHdr = strPoHdr & " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(.Item("Color"))) & "&nbsp;</FONT> </TD>"
                        strPoHdr = strPoHdr & " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(.Item("CntCns"))) & "&nbsp;</FONT> </TD>"
                        strPoHdr = strPoHdr & " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(.Item("Width"))) & "&nbsp;</FONT> </TD>"
                        strPoHdr = strPoHdr & " <TD Align=Right width=50><Font Face=Verdana size=1 Color=Black>" & Format((Val(.Item("Qty"))), "#0.00") & "&nbsp;</FONT> </TD>"
                        ' Quantities are summed through Val, so a non-numeric Qty adds 0.
                        dngtot = dngtot + (Val(.Item("Qty")))
                        strPoHdr = strPoHdr & " <TD Align=Right width =50><Font Face=Verdana size=1 Color=Black>" & Format((Val(.Item("Rate"))), "#0.000") & "&nbsp;</FONT> </TD>"
                        strPoHdr = strPoHdr & " <TD Width=50><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(.Item("Unit"))) & "&nbsp;</FONT> </TD>"
                        ' A unit that differs from the first row's sets chkUnit. For example, MTR,
                        ' MTR, KG leaves the quantity total blank, since that sum would mix units.
                        If Not strUnit = Trim(.Item("Unit")) Then chkUnit = True
                        strPoHdr = strPoHdr & " <TD Align=Right width=100><Font Face=Verdana size=1 Color=Black>" & Format((Val(.Item("Amt"))), "#0.00") & "&nbsp;</FONT> </TD>"
                        strPoHdr = strPoHdr & " <TD Align=Right Width=100><Font Face=Vendana Size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(.Item("SDelDt"))) & "&nbsp;</Font></TD></TR>"

                    End With
                Next
                ' In the totals row the amount comes from the header's Totamt, not from re-adding
                ' the row amounts. The currency is shown under the Unit column.
                strPoHdr = strPoHdr & " <TD Colspan=5><Font Face=Verdana size=1 Color=Black>" & Trim("") & "&nbsp;</FONT> </TD>"
                strPoHdr = strPoHdr & " <TD><Font Face=Verdana size=1 Color=Black><B>Total</B></FONT> </TD>"
                If Not chkUnit Then
                    strPoHdr = strPoHdr & " <TD Align=Right><Font Face=Verdana size=1 Color=Black><B>" & Format((dngtot), "#0.00") & " </B></FONT> </TD>"
                Else
                    strPoHdr = strPoHdr & " <TD><Font Face=Verdana size=1 Color=Black><B>" & Trim("") & "&nbsp;</B></FONT> </TD>"
                End If
                strPoHdr = strPoHdr & " <TD><Font Face=Verdana size=1 Color=Black><B>" & Trim("") & "&nbsp;</B></FONT> </TD>"
                strPoHdr = strPoHdr & " <TD><Font Face=Verdana size=1 Color=Black><B>" & System.Net.WebUtility.HtmlEncode(Trim(ErrDs.Tables(0).Rows(0)("Curr"))) & "&nbsp;</B></FONT> </TD>"
                strPoHdr = strPoHdr & " <TD Align=Right><Font Face=Verdana size=1 Color=Black><B> " & Format(Val(ErrDs.Tables(0).Rows(0)("Totamt")), "#0.00") & " </B></FONT> </TD></TR>"
                Try
                    ' Taxes come from a separate service call. If it fails, the writer and file
                    ' are closed and the function ends without showing a report.
                    Dim objWWTax As New WovenServ.WovenService
                    QueryPoNo = objWWTax.PoTaxFabricRet(lngPoNo).OuterXml
                    Dim xdTemp As New XmlDocument
                    dsPoTax = GetDataSet(QueryPoNo, "")
                Catch ex As Exception
                    sw.Close()
                    fs.Close()
                    Form.ActiveForm.Cursor = Cursors.Default
                    MsgBox(ex.Message, MsgBoxStyle.Critical, Form.ActiveForm.Text)
                    Exit Function
                End Try
                Try
                    ' Each tax record always prints its first tax line and prints the second only
                    ' when TaxAmt2 is non-zero. Errors while reading tax fields are swallowed,
                    ' keeping the lines already written.
                    If dsPoTax.Tables(0).Rows.Count > 0 Then
                        For lngCt1 As Integer = 0 To dsPoTax.Tables(0).Rows.Count - 1
                            With dsPoTax.Tables(0).Rows(lngCt1)
                                'Taxes
                                strPoHdr = strPoHdr & " <TR><TD Colspan=8 Align=Right><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(.Item("TaxName1"))) & "&nbsp;</FONT> </TD>"
                                strPoHdr = strPoHdr & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format((Val(.Item("TaxPer1"))), "#0.00") & "&nbsp;</FONT> </TD>"
                                strPoHdr = strPoHdr & " <TD  Align=Right><Font Face=Verdana size=1 Color=Black>" & Format((Val(.Item("TaxAmt1"))), "#0.00") & "&nbsp;</FONT> </TD></TR>"
                                If Not (Val(.Item("TaxAmt2"))) = 0 Then
                                    strPoHdr = strPoHdr & " <TR><TD Colspan=8 Align=Right><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(.Item("TaxName2"))) & "&nbsp;</FONT> </TD>"
                                    strPoHdr = strPoHdr & " <TD  Align=Right><Font Face=Verdana size=1 Color=Black>" & Format((Val(.Item("TaxPer2"))), "#0.00") & "&nbsp;</FONT> </TD>"
                                    strPoHdr = strPoHdr & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format((Val(.Item("TaxAmt2"))), "#0.00") & "&nbsp;</FONT> </TD></TR>"
                                End If
                            End With
                        Next
                    End If
                Catch ex As Exception
                End Try

                strPoHdr = strPoHdr & " <TR><TD Colspan=8><Font Face=Verdana size=1 Color=Black>&nbsp;</FONT> </TD>"
                strPoHdr = strPoHdr & " <TD><Font Face=Verdana size=1 Color=Black><B>NetAmt.</B></FONT> </TD>"
                ' NetAmt comes from the header row; it is not computed from the total and taxes
                ' above.
                strPoHdr = strPoHdr & " <TD Align=Right><Font Face=Verdana size=1 Color=Black><B>" & Format((Val(ErrDs.Tables(0).Rows(0)("Netamt"))), "#0.00") & " </B></FONT> </TD></TR>"
                strPoHdr = strPoHdr & " </Table><P></P>"
            Catch ex As Exception
            End Try
            ' Format rounds Netamt to two decimals as text, and assigning that to a Double
            ' converts it back. For example, 1234.567 becomes 1234.57 before it is spelled out.
            strAmt = Format((Val(ErrDs.Tables(0).Rows(0)("Netamt"))), "#0.00")
            Try

                strPoHdr = strPoHdr & "<Table  border=1 bordercolorlight=gray bordercolordark=white cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                ' For INR the amount is spelled out with the Rupees unit word. Other currencies
                ' pass an empty unit word and have Paise replaced by Cents in the text.
                If UCase(Trim(ErrDs.Tables(0).Rows(0)("Curr"))) <> "INR" Then
                    strPoHdr = strPoHdr & "<TR><TD><Font Face=Verdana size=1 color=Black>" & RupeeInWord(Val(strAmt), "").Replace("Paise", "Cents") & " </FONT> </TD></TR>"
                Else
                    strPoHdr = strPoHdr & "<TR><TD><Font Face=Verdana size=1 color=Black>" & RupeeInWord(Val(strAmt), "Rupees") & " </FONT> </TD></TR>"
                End If
                strPoHdr = strPoHdr & "<TD><Font Face=Verdana size=1 color=Black>Remarks : " & System.Net.WebUtility.HtmlEncode(Trim(ErrDs.Tables(0).Rows(0)("Remarks"))) & "</FONT> </TD></TR>"
                strPoHdr = strPoHdr & " </Table><P></P>"
            Catch ex As Exception
            End Try
            Try
                strPoHdr = strPoHdr & "<Table  border=0 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                strPoHdr = strPoHdr & "<TR><TD><Font Face=Verdana size=1 color=Black>Terms and Conditions:</FONT> </TD></TR>"
                strPoHdr = strPoHdr & "<TR><TD><Font Face=Verdana size=1 color=Black>" & Trim("") & "</FONT> </TD></TR>"
                ' Terms are printed only when table 2 exists, has rows and has a first column
                ' named CONDITIONS (case ignored).
                If ErrDs.Tables.Count > 2 Then
                    If ErrDs.Tables(2).Rows.Count <> 0 Then
                        If UCase(ErrDs.Tables(2).Columns(0).ColumnName) = "CONDITIONS" Then
                            Dim rowSel() As DataRow
                            ' InsType goes unquoted into the DataTable.Select filter, so the
                            ' caller must pass a complete Like operand such as a quoted pattern.
                            ' Matching rows are numbered from 1.
                            rowSel = ErrDs.Tables(2).Select(" Ind Like " & InsType)
                            If rowSel.Length <> 0 Then
                                For lngCt2 As Integer = 0 To rowSel.Length - 1
                                    strPoHdr = strPoHdr & "<TR><TD><Font Face=Verdana size=1 color=Black>" & Val(lngCt2 + 1) & "." & System.Net.WebUtility.HtmlEncode(Trim(rowSel(lngCt2)("Conditions"))) & "&nbsp;</FONT> </TD></TR>"
                                Next
                            End If
                        End If
                    End If
                End If
                strPoHdr = strPoHdr & " </Table><P></P>"
            Catch ex As Exception
            End Try
            Try
                Dim DetAdd(2) As String
                DetAdd(0) = Trim(ErrDs.Tables(0).Rows(0)("UnitName"))
                DetAdd(1) = Trim(ErrDs.Tables(0).Rows(0)("DAddr1"))
                If DetAdd(1).Length = 0 Then
                    DetAdd(1) = Trim(ErrDs.Tables(0).Rows(0)("DAddr2"))
                Else
                    DetAdd(1) = DetAdd(1) & "," & Trim(ErrDs.Tables(0).Rows(0)("DAddr2"))
                End If
                If DetAdd(1).Length = 0 Then
                    DetAdd(1) = Trim(ErrDs.Tables(0).Rows(0)("DArea"))
                Else
                    DetAdd(1) = DetAdd(1) & "," & Trim(ErrDs.Tables(0).Rows(0)("DArea"))
                End If
                DetAdd(2) = Trim(ErrDs.Tables(0).Rows(0)("DCity"))
                If DetAdd(2).Length = 0 Then
                    DetAdd(2) = Trim(ErrDs.Tables(0).Rows(0)("DState"))
                Else
                    DetAdd(2) = DetAdd(2) & "," & Trim(ErrDs.Tables(0).Rows(0)("DState"))
                End If
                If DetAdd(2).Length = 0 Then
                    DetAdd(2) = Trim(ErrDs.Tables(0).Rows(0)("DCountry"))
                Else
                    DetAdd(2) = DetAdd(2) & "," & Trim(ErrDs.Tables(0).Rows(0)("DCountry"))
                End If
                If DetAdd(1).Length = 0 Then
                    DetAdd(1) = DetAdd(2)
                    DetAdd(2) = " "
                End If
                strPoHdr = strPoHdr & "<TABLE border=0  cellspacing = 0  Width=400 bordercolordark=white bordercolorlight=gray>"
                strPoHdr = strPoHdr & "<TR><TD><Font Face=Verdana size=1 color=Black>Goods to be Delivered : </FONT> </TD></TR>"
                ' The delivery block prints only the header row's DeliveryTo text.
                strPoHdr = strPoHdr & "<TR><TD><Font Face=Verdana size=1 color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(ErrDs.Tables(0).Rows(0)("DeliveryTo"))) & "</FONT> </TD></TR>"
                strPoHdr = strPoHdr & " </Table><P></P>"
            Catch ex As Exception
            End Try
            Try
                strPoHdr = strPoHdr & "<Table border=0 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                strPoHdr = strPoHdr & "<TR>"
                Try
                    ' Table 4 supplies the signatories: row 0 is Prepared By, and row 1, when
                    ' present, is Approved By; otherwise that cell is blank. A missing table 4 is
                    ' swallowed, and the labels below still print.
                    If ErrDs.Tables(4).Rows.Count > 0 Then
                        strPoHdr = strPoHdr & "<TD Align=Left><Font Face=Verdana size=1 color=Black>Prepared By      : " & System.Net.WebUtility.HtmlEncode(Trim(ErrDs.Tables(4).Rows(0)("UserName"))) & " </FONT> </TD>"
                        If ErrDs.Tables(4).Rows.Count > 1 Then
                            strPoHdr = strPoHdr & "<TD Align=Right Colspan=2 ><Font Face=Verdana size=1 color=Black>Approved By   : " & System.Net.WebUtility.HtmlEncode(Trim(ErrDs.Tables(4).Rows(1)("UserName"))) & " </FONT> </TD>"
                        Else
                            strPoHdr = strPoHdr & "<TD Align=Right Colspan=2 ><Font Face=Verdana size=1 color=Black> &nbsp; </FONT> </TD>"
                        End If
                    End If
                Catch ex As Exception
                End Try
                strPoHdr = strPoHdr & "<TR>"
                strPoHdr = strPoHdr & "<TD Align=Left><Font Face=Verdana size=1 color=Black>Fabric Manager </FONT> </TD>"
                strPoHdr = strPoHdr & "<TD Align=Center><Font Face=Verdana size=1 color=Black>Suppliers Confirmation</FONT> </TD>"
                ' PrntLocmp holds the company name from the first address part; if ReadAddress
                ' returned no parts it stays empty.
                strPoHdr = strPoHdr & "<TD Align=Right><Font Face=Verdana size=1 color=Black><B> For " & System.Net.WebUtility.HtmlEncode(Trim(PrntLocmp)) & "</B></FONT> </TD></TR>"
                strPoHdr = strPoHdr & "<TR><TD Colspan=3><Font Face=Verdana size=1 Color=Black>&nbsp;</FONT> </TD></TR>"
                strPoHdr = strPoHdr & "<TR><TD Colspan=3 Align=Right><Font Face=Verdana size=1 Color=Black>Authorized Signatory</FONT> </TD>"
                strPoHdr = strPoHdr & " </Table><P></P>"
            Catch ex As Exception

            End Try


            ' The title goes first because it opens the Html and Body tags; the body sections
            ' follow.
            sw.Write(strPageHead)

            sw.Write(strPoHdr)

            sw.Write(strPageHead1)

            sw.Write(strTerms)

            ' Closing both before navigating flushes the HTML to disk, so the browser control
            ' reads the complete file.
            sw.Close()
            fs.Close()
            ' The report opens in a non-modal frmReports window, so the function returns while the
            ' window stays open.
            Dim frm As New frmReports
            frm.WebControl.Navigate2((Application.CommonAppDataPath & "\Report.html"))
            frm.Show()
            frm.BringToFront()
        Catch ex As Exception
            ' Either object may be Nothing if the failure came before it was created, which is why
            ' each is checked before closing.
            If sw IsNot Nothing Then sw.Close()
            If fs IsNot Nothing Then fs.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, Form.ActiveForm.Text)
        End Try

    End Function


End Module
