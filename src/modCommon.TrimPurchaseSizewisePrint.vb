' Builds a printable HTML purchase order for one trim purchase order and opens it in a report
' window. It first uses a parameters query to check whether approval is required and whether the
' order is approved. It then loads the order's data through the rTrimPurchasePrint procedure and
' reads the PO-number prefix setting. Header and body HTML are built up in strings from that data
' set, with tables picked by index: 0 for the header row, 1 for item lines, 2 for terms, 3 for
' order links, 4 for users, and the last table for the size-wise layout. The text is written to
' Report.html under the common application data folder, and frmReports is then shown pointing at
' that file. Most sections sit in their own empty Try/Catch, so a section that fails is left out
' while the rest still prints.
Option Strict Off
Option Explicit On
Imports System.Web.Mail
Imports System.Web
Imports System.IO
Imports System.Web.Services.Protocols
Imports Microsoft.Office.Interop

Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Partial Public Module modCommon

    ''' <summary>
    ''' Size1 picks the size-wise layout, which is built by SizeWise plus the last table. BuyerId is
    ''' looked up as an "agent" address for the Supplier block. InsType becomes the right-hand side
    ''' of a DataTable filter on the terms table. DispIpoNo hides or shows the IpoNo/Style row. No
    ''' return value is assigned, so the visible result is either the report window or a message
    ''' box.
    ''' </summary>
    Public Function TrimPurchasePrint1(ByVal Size1 As Boolean, _
                                    ByVal lngPoNo As Long, _
                                   ByVal lngCompanyId As Long, _
                                    ByVal BuyerId As Long, _
                                   ByVal InsType As String, Optional ByVal DispIpoNo As Boolean = True)

        ' A PO number of zero is taken to mean "no order", so the function returns before any
        ' service call or file work.
        If lngPoNo = 0 Then
            Exit Function
        End If

        Dim xmlDoc As New Xml.XmlDocument
        Dim Ds As New DataSet
        Dim Dsa As New DataSet
        ' This one service instance serves every query up to the tax lookup, which creates a fresh
        ' instance.
        Dim wservMain As New WovenServ.WovenService
        Dim pono As New WovenServ.SqlParameter
        Dim strSql As String
        Dim StrXml As String
        Dim xmlDocRes As Xml.XmlDocument
        Dim Sm As String
        Dim SBStyle As String
        Dim ArrAddress() As String
        Dim compAddress As String
        Dim Agent As String
        Dim SplIns As String
        Dim Cond As String
        Dim sbBill As String
        Dim terms As String
        Dim SBBody As String
        Dim BodyUnit As Boolean
        Dim chrStyle As String
        Dim chrBuyer As String
        Dim chrOrderNo As String
        Dim chrIPONo As String
        Dim POType As String
        Dim dblNetAmt As Double
        Dim TotQty As Decimal
        Dim sqlParam() As WovenServ.SqlParameter
        Dim TaxDet As DataSet
        Dim CompName As String
        Dim blnTrimPo As Boolean

        Dim ArrStr() As String
        Dim Unit As String
        Dim Tunit As Boolean

        ' The company parameters are joined to the trim purchase header for this company and PO.
        ' The first column is the TrimApp flag and the second is the order's Approved flag, read
        ' by position below.
        strSql = "select TrimApp,Approved from TblParameters P,TblTrimPurHdr H where H.CompanyId=P.CompanyId and P.CompanyId=" & lngCompanyId & _
                 " and PoNo=" & lngPoNo
        Try
            StrXml = wservMain.ExecuteQuery(strSql).OuterXml
            xmlDocRes = New Xml.XmlDocument
            Ds = GetDataSet(StrXml, "")
            ' Approval is enforced only when TrimApp is "Y". In that case an Approved value of "N"
            ' stops the print, and any other value lets it go on. If the query returns no row,
            ' Rows(0) throws and the outer Catch shows the message.
            If Ds.Tables(0).Rows(0)(0) = "Y" Then
                If Ds.Tables(0).Rows(0)(1) = "N" Then
                    MsgBox("Purchase Order is Not Approved", MsgBoxStyle.Critical, "Trim Purchase Print")
                    Exit Function
                End If
            End If
            ' The PO number goes to the procedure as a typed Int64 parameter instead of being
            ' pasted into SQL text.
            pono.ParameterName = "@PoNo"
            pono.DbType = WovenServ.DbType.Int64
            pono.Value = lngPoNo
            sqlParam = New WovenServ.SqlParameter() {pono}
            StrXml = wservMain.FillDatasetFromProcedure("rTrimPurchasePrint", sqlParam).OuterXml
            xmlDocRes = New Xml.XmlDocument
            Ds = GetDataSet(StrXml, "")
            ' The service reports procedure errors as a table named "Error" with a Message column
            ' rather than by throwing, so that table has to be checked before any other table is
            ' read.
            If Ds.Tables.Contains("Error") Then
                MsgBox(Ds.Tables("Error").Rows(0).Item("Message"), MsgBoxStyle.Critical, "Trim Purchase Print")
                Exit Function
            End If
            ' Only TrimPoNoPrefix decides anything here. When it is "Y", the printed order number
            ' is prefixed with TrimPoCode from the same row.
            strSql = "Select FabPoNoPrefix,TrimPoNoPrefix,FabPoCode,TrimPoCode from TBLPARAMETERS where Companyid=" & lngCompanyId
            StrXml = wservMain.ExecuteQuery(strSql).OuterXml
            Dsa = GetDataSet(StrXml, "")
            If Trim(Dsa.Tables(0).Rows(0)("TrimPoNoPrefix")) = "Y" Then
                blnTrimPo = True
            Else
                blnTrimPo = False
            End If
        Catch ex As Exception
            ' Any failure while fetching data resets the active form's cursor, shows the exception
            ' text and ends the print before a file is created.
            Windows.Forms.Form.ActiveForm.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Windows.Forms.Form.ActiveForm.Text)
            Exit Function
        End Try
        Dim IsWoven As String
        IsWoven = Val(gblParameterValue("TrimApp", Val(lngCompanyId)))
        Dim dtTemp As New DataTable

        ' Any earlier Report.html is deleted first. All prints share this one path, so each print
        ' replaces the previous report file.
        If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then
            Kill(Application.CommonAppDataPath & "\Report.html")
        End If

        Dim fStream As FileStream
        Dim Sw As StreamWriter
        Try
            ' FileMode.Create creates the file, or truncates it if it already exists. The writer
            ' wraps this stream and is closed only after all sections have been built.
            fStream = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            Sw = New StreamWriter(fStream)
            Dim headerDetld As String
            headerDetld = ""
            Dim bodyDetld As String
            Dim lastDetld As String
            Dim totDetld As String
            Dim BuyerDetld As String
            Dim SuppliersDetld As String
            Dim SpecialDetld As String
            Dim FooterDetld As String
            headerDetld += " <Html><Body>"
            Dim fInfo As New IO.FileInfo(Application.StartupPath & "\logo.bmp")
            If fInfo.Exists Then
                headerDetld = headerDetld & "<IMG style=""Z-INDEX: 106; LEFT: 16px; POSITION: absolute; TOP: 16px"" height=45   isMap src = ""file:///" & Application.StartupPath & "\logo.bmp"" width=46>"
            End If
            ' A zero PRocPONO prints the "PURCHASE ORDER" title. Any other value prints "JOB
            ' WORK", followed by the Process name in parentheses when that field is not empty.
            If Val(Ds.Tables(0).Rows(0)("PRocPONO")) = 0 Then
                headerDetld += "<br><H4 Align=Center > <Font Face=Verdana> PURCHASE ORDER</Font></H4><br>"
            Else
                headerDetld += "<br><H4 Align=Center > <Font Face=Verdana> JOB WORK</Font></H4><br>"
                If Len(Ds.Tables(0).Rows(0)("Process")) <> 0 Then
                    headerDetld = headerDetld & "<br><H4 Align=Center > <Font Face=Verdana> (" & HttpUtility.HtmlEncode(Trim(Ds.Tables(0).Rows(0)("Process"))) & ")</Font></H4><br>"
                End If
            End If
            Dim nCount As Integer = 1


            ' Reference strings are built from table 3, one row per linked order. For example,
            ' rows (IpoNo 101, Order A1, Style S1, Buyer B) and (102, A2, S2, B) give chrIPONo "
            ' 101 / A1 102 / A2", chrStyle " S1,  S2" and chrBuyer "/ B, ". An error here, such as
            ' fewer than four tables, leaves the strings partly built and the print carries on.
            Try   'for Order Details
                If Ds.Tables.Count <> 0 Then

                    For i As Integer = 0 To Ds.Tables(3).Rows.Count - 1
                        Dim dtr As DataRow = Ds.Tables(3).Rows(i)
                        chrIPONo = chrIPONo & " " & Trim(dtr.Item("IpoNO")) & " / " & dtr.Item("OrderNo")
                        If i <> 0 Then
                            chrStyle += ", "
                        End If
                        chrStyle = chrStyle & " " & Trim(dtr.Item("Style"))

                        If i = 0 Then
                            chrBuyer = chrBuyer & "/"
                        Else
                            chrBuyer = chrBuyer & ", "
                        End If
                        ' Buyers are de-duplicated by substring search. A buyer whose name already
                        ' appears anywhere in chrBuyer, including inside a longer name, is not
                        ' added again.
                        If InStr(chrBuyer, Trim(dtr.Item("Buyer"))) = 0 Then
                            chrBuyer = chrBuyer & " " & Trim(dtr.Item("Buyer"))
                        End If
                        chrOrderNo = chrOrderNo & " " & Val(dtr.Item("IPONO"))
                        chrOrderNo = chrOrderNo & ", "
                    Next
                    chrBuyer.Replace(", ", " ")
                End If
            Catch ex As Exception
            End Try

            Dim DsMail As New DataSet()

            If Ds.Tables.Count <> 0 Then
                Dim dtrA As DataRow = Ds.Tables(0).Rows(0)

                ' ReadAddress returns the company's address parts. Element 0 is printed in bold
                ' and kept in CompName for the "For ..." signature line, and the other parts
                ' follow it.
                ArrStr = ReadAddress("company", lngCompanyId)
                If ArrStr.Length > 0 Then
                    compAddress = compAddress & "<B>" & HttpUtility.HtmlEncode(ArrStr(0)) & "</B><BR>"
                    CompName = ArrStr(0)
                End If
                If ArrStr.Length > 1 Then
                    For Cnt As Integer = 1 To ArrStr.Length - 1
                        compAddress = compAddress & HttpUtility.HtmlEncode(ArrStr(Cnt))
                        If Cnt <> ArrStr.Length - 1 Then compAddress = compAddress & ","
                        ' A <BR> follows every even index, so address parts print two to a line.
                        ' For example, [Name, A, B, C] renders as "A,B,<BR>C". At Cnt=1 the test
                        ' is 0.5 against Floor(1)=1, which is false; at Cnt=2 it is 1 against
                        ' Floor(1.5)=1, which is true.
                        If Cnt / 2 = Math.Floor((Cnt + 1) / 2.0) Then compAddress = compAddress & "<BR>"
                    Next
                End If
                ' Sm keeps the address as it stood before the "Company :" heading and the tax and
                ' contact lines were added.
                Sm = compAddress
                compAddress = "Company :  <BR>" & compAddress
                compAddress = compAddress & "Fax : " & HttpUtility.HtmlEncode(Trim(Ds.Tables(0).Rows(0)("Fax"))) & "<BR>"
                compAddress = compAddress & " TNGST : " & HttpUtility.HtmlEncode(Trim(dtrA.Item("STAXNO"))) & ",CST : " & HttpUtility.HtmlEncode(Trim(dtrA.Item("CTAXNO"))) & ",AreaCode : " & HttpUtility.HtmlEncode(Trim(dtrA.Item("AreaCode"))) & " <BR> "
                ' The PAN line is printed only when PanNo is not empty after trimming. The TIN
                ' line is always printed.
                compAddress = compAddress & IIf(Trim(dtrA.Item("PanNo")).Length > 0, " PanNo :" & HttpUtility.HtmlEncode(Trim(dtrA.Item("PanNo"))) & " <BR> ", " ") & " TIN No:" & HttpUtility.HtmlEncode(Trim(dtrA.Item("STINNO"))) & " <BR> "

                ' The e-mail shown is the current user's, keyed by gblUserId, and not the
                ' company's. When the result has a table, its first row is assumed to exist.
                StrXml = wservMain.ExecuteQuery("select mailid from tblusermst where userid = " & gblUserId).OuterXml
                DsMail = GetDataSet(StrXml, "")
                If DsMail.Tables.Count > 0 Then
                    compAddress = compAddress & " EmailId : " & HttpUtility.HtmlEncode(Convert.ToString(DsMail.Tables(0).Rows(0).Item("MailId")))
                End If

            End If

            If Ds.Tables.Count <> 0 Then
                Dim dtrA As DataRow = Ds.Tables(0).Rows(0)
                ' The Supplier block uses the same layout as the company block: a bold first
                ' element, then the rest two parts to a line.
                BuyerDetld += " Supplier : <BR>"
                ArrStr = ReadAddress("agent", BuyerId)
                If ArrStr.Length > 0 Then
                    BuyerDetld = BuyerDetld & "<B>" & HttpUtility.HtmlEncode(ArrStr(0)) & "</B><BR>"
                End If
                If ArrStr.Length > 1 Then
                    For Cnt As Integer = 1 To ArrStr.Length - 1
                        BuyerDetld += HttpUtility.HtmlEncode(ArrStr(Cnt))
                        If Cnt <> ArrStr.Length - 1 Then BuyerDetld += ","
                        If Cnt / 2 = Math.Floor((Cnt + 1) / 2.0) Then BuyerDetld += "<BR>"
                    Next
                End If
            End If
            If Ds.Tables.Count <> 0 Then
                Dim dtrA As DataRow = Ds.Tables(0).Rows(0)

                SpecialDetld += " Special Instructions : <BR>"
                ' A Source of "Local" prints the BDetails column as special instructions. Any
                ' other source prints MDetails.
                If Trim(dtrA.Item("Source")) = "Local" Then
                    SpecialDetld = SpecialDetld & "" & HttpUtility.HtmlEncode(Trim(dtrA.Item("BDetails"))) & "<BR>"
                Else
                    SpecialDetld = SpecialDetld & "" & HttpUtility.HtmlEncode(Trim(dtrA.Item("MDetails"))) & "<BR>"
                End If

            End If
            Try
                If Ds.Tables.Count <> 0 Then
                    Dim dtrA As DataRow = Ds.Tables(0).Rows(0)
                    ' Single-letter PoType codes are turned into display words. Any other code
                    ' leaves POType empty, so the Type cell prints blank.
                    If Trim(dtrA.Item("PoType")) = "R" Then
                        POType = "Regular"
                    ElseIf Trim(dtrA.Item("PoType")) = "C" Then
                        POType = "Combine"
                    ElseIf Trim(dtrA.Item("PoType")) = "G" Then
                        POType = "General"
                    ElseIf Trim(dtrA.Item("PoType")) = "P" Then
                        POType = "Process"
                    End If


                    ' The first bordered table holds the company block on the left, spanning five
                    ' rows. On the right are the order number, type and date, then the delivery
                    ' date and the price, payment, despatch and payment-mode terms.
                    bodyDetld += "<TABLE border=1 bordercolorlight=gray bordercolordark=white cellspacing = 0 height =5 Width=700 bordercolordark=white bordercolorlight=gray>"
                    bodyDetld = bodyDetld & "<TR><TD Width=400 Rowspan=5 Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(compAddress) & " </FONT> </TD> "
                    bodyDetld = bodyDetld & "<TD Width=75><Font Face=Verdana size=1 color=Black>OrderNo</FONT> </TD> "
                    bodyDetld = bodyDetld & "<TD Width=75><Font Face=Verdana size=1 color=Black>Type</FONT> </TD> "
                    bodyDetld = bodyDetld & "<TD Width=150><Font Face=Verdana size=1 color=Black>Dated</FONT> </TD><TR> "

                    ' With the prefix setting on, the order number reads code/number. For example,
                    ' TrimPoCode "TP" and PurNo "45" print "TP/45".
                    If blnTrimPo Then
                        bodyDetld = bodyDetld & "<TD Width=75><Font Face=Verdana size=1 color=Black><B>" & HttpUtility.HtmlEncode(Trim(Dsa.Tables(0).Rows(0)("TrimPoCode"))) & "/" & HttpUtility.HtmlEncode(Trim(dtrA.Item("PurNo"))) & " </B></FONT> </TD> "
                    Else
                        bodyDetld = bodyDetld & "<TD Width=75><Font Face=Verdana size=1 color=Black><B>" & HttpUtility.HtmlEncode(Trim(dtrA.Item("PurNo"))) & " </B></FONT> </TD> "
                    End If

                    bodyDetld = bodyDetld & "<TD Width=75><Font Face=Verdana size=1 color=Black>" & Trim(POType) & " </FONT> </TD> "
                    ' The PO and delivery dates pass through CDate. They are therefore written in
                    ' the current culture's default date format, and a value that cannot be parsed
                    ' sends control to this section's Catch.
                    bodyDetld = bodyDetld & "<TD Width=150> <Font Fce=Verdana size=1 Color=Black>" & CDate(Trim(dtrA.Item("POdt"))) & " </FONT> </TD></TR>"
                    bodyDetld = bodyDetld & "<TD Width=150 ColsPan=2 rowspan = 2><Font Face=Verdana size=1 color=Black >Del. Date : " & CDate(Trim(dtrA.Item("Deldt"))) & "</FONT> </TD> "
                    bodyDetld = bodyDetld & "<TD Width=150><Font Face=Verdana size=1 color=Black>Price Terms : " & HttpUtility.HtmlEncode(Trim(dtrA.Item("FShip"))) & "</FONT> </TD><TR> "
                    bodyDetld = bodyDetld & "<TD Width=150><Font Face=Verdana size=1 color=Black>Payment Terms : " & HttpUtility.HtmlEncode(Trim(dtrA.Item("FTerms"))) & "</FONT> </TD><TR> "
                    bodyDetld = bodyDetld & "<TD Width=150 ColsPan=2><Font Face=Verdana size=1 color=Black Colspan=2>Despatch through : " & HttpUtility.HtmlEncode(Trim(dtrA.Item("FMode"))) & "</FONT> </TD> "
                    bodyDetld = bodyDetld & "<TD Width=150><Font Face=Verdana size=1 color=Black>Mode of Payment : " & HttpUtility.HtmlEncode(Trim(dtrA.Item("FPMTBy"))) & "</FONT> </TD><TR> "

                    ' The supplier address and the special instructions share one row under the
                    ' company block.
                    bodyDetld = bodyDetld & "<TR Width=400> <TD> <Font Face=Verdana size=1 color=Black>" & Trim(BuyerDetld) & " </FONT> </TD> "

                    bodyDetld = bodyDetld & "<TD ColsPan=3 Width=300><Font Face=Verdana size=1 color=Black >" & Trim(SpecialDetld) & "</FONT> </TD></TR> "

                    ' The IpoNo/OrderNo and Style/Buyer row is left out for General ("G") orders,
                    ' and also when the caller passes DispIpoNo False.
                    If Trim(dtrA.Item("PoType")) <> "G" Then
                        If DispIpoNo = True Then
                            bodyDetld += "<TR><TD Width=400><Font Face=Verdana size=1 color=Black>IpoNo/OrderNo</FONT> </TD>"
                            bodyDetld += "<TD Width=300 Colspan=3><Font Face=Verdana size=1 color=Black>Style / Buyer </FONT></TD></TR> "
                            bodyDetld = bodyDetld & "<TR><TD Width=400><Font Face=Verdana size=1 color=Black>&nbsp;" & HttpUtility.HtmlEncode(Trim(chrIPONo)) & " </FONT> </TD>"
                            bodyDetld = bodyDetld & "<TD Width=300 colspan=3><Font Face=Verdana size=1 color=Black>&nbsp;" & HttpUtility.HtmlEncode(Trim(chrStyle)) & " " & HttpUtility.HtmlEncode(Trim(chrBuyer)) & "</FONT></TD></TR> "
                        End If
                    End If

                    bodyDetld += " </Table><P></P>"
                End If
            Catch ex As Exception
            End Try

            ' Unlike its neighbours, this Process line has no inner Try of its own. An error here
            ' ends the whole print through the outer handler.
            If Len(Ds.Tables(0).Rows(0)("Process")) <> 0 Then
                bodyDetld = bodyDetld & "Process : " & HttpUtility.HtmlEncode(Trim(Ds.Tables(0).Rows(0)("Process"))) & ""
            End If
            Try
                bodyDetld += "<TABLE border=0 bordercolorlight=gray bordercolordark=white cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"

                bodyDetld += "<TR><TD colspan = 8><Font Face=Verdana size=1 color=Black>Dear Sir/Madam, </FONT> </TD></TR>"

                bodyDetld += "<TR><TD colspan = 8><Font Face=Verdana size=1 color=Black>Please arrange to supply the following materials as per details given below: </FONT> </TD></TR>"
                bodyDetld += "<tr><td colspan = 8> &nbsp;</td></tr>"

                ' Imported orders get an extra row for partial shipment, transhipment and test
                ' report. ETD and ETA cells are added only when their text is not "01/01/1900".
                If LCase(Trim(Ds.Tables(0).Rows(0)("Source"))) = "imported" Then
                    bodyDetld += "<TR>"
                    bodyDetld = bodyDetld & "<TD nowrap width = 10%><Font Face=Verdana size=1 color=Black><b>Partial Shipment : </b></font></td><TD align = left width = 15%><Font Face=Verdana size=1 color=Black>" & HttpUtility.HtmlEncode(Trim(Ds.Tables(0).Rows(0)("PartShip"))) & " </font></td>"
                    bodyDetld = bodyDetld & "<TD nowrap width = 10%><Font Face=Verdana size=1 color=Black><b>Tran Shipment : </b></font></td><TD align = left width = 15%><Font Face=Verdana size=1 color=Black>" & HttpUtility.HtmlEncode(Trim(Ds.Tables(0).Rows(0)("TranShip"))) & " </font></td>"
                    bodyDetld = bodyDetld & "<TD nowrap width = 10%><Font Face=Verdana size=1 color=Black><b>Test Report : </b></font></td><TD align = left width = 5%><Font Face=Verdana size=1 color=Black>" & HttpUtility.HtmlEncode(Trim(Ds.Tables(0).Rows(0)("TestRpt"))) & " </font></td>"
                    bodyDetld = bodyDetld & IIf(Trim(Ds.Tables(0).Rows(0)("ExpTD")) = "01/01/1900", "", "<TD nowrap width = 7% ><Font Face=Verdana size=1 color=Black><b>ETD : </b></td><TD nowrap width = 10% ><Font Face=Verdana size=1 color=Black>" & HttpUtility.HtmlEncode(Trim(Ds.Tables(0).Rows(0)("ExpTD")))) & "</font></td>"

                    bodyDetld = bodyDetld & IIf(Trim(Ds.Tables(0).Rows(0)("ExpTA")) = "01/01/1900", "", "<TD nowrap width = 7%><Font Face=Verdana size=1 color=Black><b>ETA : </b></td><TD nowrap width = 10% ><Font Face=Verdana size=1 color=Black>" & HttpUtility.HtmlEncode(Trim(Ds.Tables(0).Rows(0)("ExpTA")))) & "</font></td></tr>"

                End If
                bodyDetld += " </Table><P></P>"
            Catch ex As Exception
            End Try

            ' CurrAmt starts at 0 and is handed to SizeWise, whose HTML goes ahead of the item
            ' tables. Whatever value CurrAmt holds after that call is printed as "Prev Total".
            Dim CurrAmt As Double = 0
            If Size1 Then
                bodyDetld += SizeWise(CurrAmt)
            End If
            Try

                If Size1 Then
                    ' In the size-wise layout, the first cell of the last table decides the form.
                    ' "NoOpts" brings the full item grid from that same table. Any other value
                    ' prints only a compact totals table.
                    If Ds.Tables(Ds.Tables.Count - 1).Rows(0)(0) = "NoOpts" Then
                        bodyDetld += "<TABLE border=1 cellspacing = 0 height =5 width=720 bordercolordark=white bordercolorlight=gray> "
                        bodyDetld = bodyDetld & "<tr><td colspan = 6>&nbsp;</tr><td colspan = 3><Font Face=Verdana size=1 Color=Black><b>Prev Total</b></font></td><td align = right><Font Face=Verdana size=1 Color=Black><b>" & Format(CurrAmt, "#0.00") & "</b></font></td><td>&nbsp;</td></tr>"

                        bodyDetld += "<TR><TD Align=Center><Font Face=Verdana size=1 color=Black><B>SNo</B></FONT> </TD>"
                        bodyDetld += "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>Item Desc</B></FONT></TD>"
                        bodyDetld += "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>Content</B></FONT></TD>"
                        bodyDetld += "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>Color</B></FONT></TD>"
                        bodyDetld += "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>Size</B></FONT></TD>"
                        bodyDetld += "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>ItStyle</B></FONT></TD>"
                        bodyDetld += "<TD Align=Center Width=150><Font Face=Verdana size=1 color=Black><B>Qty</B></FONT></TD>"
                        bodyDetld += "<TD Align=Center Width=150><Font Face=Verdana size=1 color=Black><B>Rate</B></FONT></TD>"
                        bodyDetld += "<TD Align=Center Width=120><Font Face=Verdana size=1 color=Black><B>Unit</B></FONT></TD>"
                        bodyDetld += "<TD Align=Center Width=150><Font Face=Verdana size=1 color=Black><B>Amount</B></FONT></TD>"
                        bodyDetld += "<TD Align=Center Width=150><Font Face=Verdana size=1 color=Black><B>ReqDt</B></FONT></TD>"

                        For i As Long = 0 To Ds.Tables(Ds.Tables.Count - 1).Rows.Count - 1
                            Dim dtr As DataRow = Ds.Tables(Ds.Tables.Count - 1).Rows(i)
                            ' The reference unit always comes from the first row. Tunit turns True
                            ' once any row's unit differs from it, and the quantity total is then
                            ' left blank, because quantities in different units cannot be added.
                            ' For example, Pcs and Pcs show the sum, while Pcs and Mtr show a
                            ' blank cell.
                            Unit = Trim(Ds.Tables(Ds.Tables.Count - 1).Rows(0)("Unit"))

                            bodyDetld = bodyDetld & "<TR> <TD><Font Face=Verdana size=1 Color=Black>" & Val(i + 1) & "&nbsp;</FONT> </TD>"
                            bodyDetld = bodyDetld & " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & HttpUtility.HtmlEncode(Trim(dtr.Item("IDesc"))) & "&nbsp;</FONT> </TD>"
                            bodyDetld = bodyDetld & " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & HttpUtility.HtmlEncode(Trim(dtr.Item("Content"))) & "&nbsp;</FONT> </TD>"
                            bodyDetld = bodyDetld & " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & HttpUtility.HtmlEncode(Trim(dtr.Item("IColor"))) & "&nbsp;</FONT> </TD>"
                            bodyDetld = bodyDetld & " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & HttpUtility.HtmlEncode(Trim(dtr.Item("ItSize"))) & "&nbsp;</FONT> </TD>"
                            bodyDetld = bodyDetld & " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & HttpUtility.HtmlEncode(Trim(dtr.Item("ItStyle"))) & "&nbsp;</FONT> </TD>"
                            bodyDetld = bodyDetld & " <TD Align=Right width=50><Font Face=Verdana size=1 Color=Black>" & Format(Val(dtr.Item("Qty")), "#0.00") & "&nbsp;</FONT> </TD>"
                            TotQty += Val(dtr.Item("Qty"))
                            bodyDetld = bodyDetld & " <TD Align=Right width =50><Font Face=Verdana size=1 Color=Black>" & Format(Val(dtr.Item("nRate")), "#0.000") & "&nbsp;</FONT> </TD>"

                            bodyDetld = bodyDetld & " <TD Width=50><Font Face=Verdana size=1 Color=Black>" & HttpUtility.HtmlEncode(Trim(dtr.Item("Unit"))) & "&nbsp;</FONT> </TD>"

                            If Unit <> Trim(dtr.Item("Unit")) Then Tunit = True
                            ' Each line amount is rate times quantity, rounded to two decimals by
                            ' Format and then stored back into a Double. For example, rate 1.25
                            ' and Qty 4 give 5.00.
                            dblNetAmt = Format(Val(dtr.Item("nRate")) * Val(dtr.Item("Qty")), "#0.00")
                            bodyDetld = bodyDetld & " <TD Align=Right width=100><Font Face=Verdana size=1 Color=Black>" & Format(dblNetAmt, "#0.00") & "&nbsp;</FONT> </TD>"
                            bodyDetld = bodyDetld & " <TD Width=50><Font Face=Verdana size=1 Color=Black>" & HttpUtility.HtmlEncode(Trim(dtr.Item("SDelDt"))) & "&nbsp;</FONT> </TD></TR>"

                        Next
                        bodyDetld += " <TD Colspan=5>"
                        bodyDetld = bodyDetld & " <Font Face=Verdana size=1 Color=Black>" & Trim("") & "&nbsp;</FONT> </TD>"
                        bodyDetld += " <TD><Font Face=Verdana size=1 Color=Black><B>Total</B></FONT> </TD>"
                        If Tunit = False Then bodyDetld = bodyDetld & " <TD Align=Right><Font Face=Verdana size=1 Color=Black><B>" & Format(TotQty, "#0.00") & " </B></FONT> </TD>" Else bodyDetld = bodyDetld & " <TD><Font Face=Verdana size=1 Color=Black><B>" & Trim("") & "&nbsp;</B></FONT> </TD>"
                        bodyDetld = bodyDetld & " <TD><Font Face=Verdana size=1 Color=Black><B>" & Trim("") & "&nbsp;</B></FONT> </TD>"
                        bodyDetld = bodyDetld & " <TD><Font Face=Verdana size=1 Color=Black><B>" & HttpUtility.HtmlEncode(Trim(Ds.Tables(0).Rows(0)("Curr"))) & "&nbsp;</B></FONT> </TD>"
                        ' The amount total comes from the header's Totamt column rather than from
                        ' the sum of the line amounts shown above it.
                        bodyDetld = bodyDetld & " <TD Align=Right><Font Face=Verdana size=1 Color=Black><B> " & Format(Val(Ds.Tables(0).Rows(0)("Totamt")), "#0.00") & " </B></FONT> </TD></TR>"
                    Else
                        ' In the compact form no item rows are looped. TotQty therefore keeps its
                        ' starting value of 0 and Tunit stays False, so the quantity cell prints
                        ' 0.00.
                        bodyDetld += "<TABLE border=1 cellspacing = 0 height =5 width=600 bordercolordark=white bordercolorlight=gray> "
                        bodyDetld = bodyDetld & "<tr><td width = 300>&nbsp;</td><td colspan = 3>Prev Total</td><td align = right>" & Format(CurrAmt, "#0.00") & "</td></tr>"
                        bodyDetld += "<tr><td>&nbsp;</td><TD><Font Face=Verdana size=1 Color=Black><B>Total</B></FONT> </TD>"
                        If Tunit = False Then bodyDetld = bodyDetld & " <TD Align=Right><Font Face=Verdana size=1 Color=Black><B>" & Format(TotQty, "#0.00") & " </B></FONT> </TD>" Else bodyDetld = bodyDetld & " <TD><Font Face=Verdana size=1 Color=Black><B>" & Trim("") & "&nbsp;</B></FONT> </TD>"
                        bodyDetld = bodyDetld & " <TD><Font Face=Verdana size=1 Color=Black><B>" & HttpUtility.HtmlEncode(Trim(Ds.Tables(0).Rows(0)("Curr"))) & "&nbsp;</B></FONT> </TD>"
                        bodyDetld = bodyDetld & " <TD Align=Right><Font Face=Verdana size=1 Color=Black><B> " & Format(Val(Ds.Tables(0).Rows(0)("Totamt")), "#0.00") & " </B></FONT> </TD></TR>"
                    End If
                Else
                    ' Without the size-wise layout, items come from table 1, with the same
                    ' columns, unit check and total rules as the size-wise grid.
                    bodyDetld += "<TABLE border=1 cellspacing = 0 height =5 width=720 bordercolordark=white bordercolorlight=gray> "

                    bodyDetld += "<TR><TD Align=Center><Font Face=Verdana size=1 color=Black><B>SNo</B></FONT> </TD>"
                    bodyDetld += "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>Item Desc</B></FONT></TD>"
                    bodyDetld += "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>Content</B></FONT></TD>"
                    bodyDetld += "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>Color</B></FONT></TD>"
                    bodyDetld += "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>Size</B></FONT></TD>"
                    bodyDetld += "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>ItStyle</B></FONT></TD>"
                    bodyDetld += "<TD Align=Center Width=150><Font Face=Verdana size=1 color=Black><B>Qty</B></FONT></TD>"
                    bodyDetld += "<TD Align=Center Width=150><Font Face=Verdana size=1 color=Black><B>Rate</B></FONT></TD>"
                    bodyDetld += "<TD Align=Center Width=120><Font Face=Verdana size=1 color=Black><B>Unit</B></FONT></TD>"
                    bodyDetld += "<TD Align=Center Width=150><Font Face=Verdana size=1 color=Black><B>Amount</B></FONT></TD>"
                    bodyDetld += "<TD Align=Center Width=150><Font Face=Verdana size=1 color=Black><B>ReqDt</B></FONT></TD>"

                    For i As Long = 0 To Ds.Tables(1).Rows.Count - 1
                        Dim dtr As DataRow = Ds.Tables(1).Rows(i)
                        ' As in the other grid, the unit of the first item row is the reference
                        ' that every row is compared with.
                        Unit = Trim(Ds.Tables(1).Rows(0)("Unit"))

                        bodyDetld = bodyDetld & "<TR> <TD><Font Face=Verdana size=1 Color=Black>" & Val(i + 1) & "&nbsp;</FONT> </TD>"
                        bodyDetld = bodyDetld & " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & HttpUtility.HtmlEncode(Trim(dtr.Item("IDesc"))) & "&nbsp;</FONT> </TD>"
                        bodyDetld = bodyDetld & " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & HttpUtility.HtmlEncode(Trim(dtr.Item("Content"))) & "&nbsp;</FONT> </TD>"
                        bodyDetld = bodyDetld & " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & HttpUtility.HtmlEncode(Trim(dtr.Item("IColor"))) & "&nbsp;</FONT> </TD>"
                        bodyDetld = bodyDetld & " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & HttpUtility.HtmlEncode(Trim(dtr.Item("ItSize"))) & "&nbsp;</FONT> </TD>"
                        bodyDetld = bodyDetld & " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & HttpUtility.HtmlEncode(Trim(dtr.Item("ItStyle"))) & "&nbsp;</FONT> </TD>"
                        bodyDetld = bodyDetld & " <TD Align=Right width=50><Font Face=Verdana size=1 Color=Black>" & Format(Val(dtr.Item("Qty")), "#0.00") & "&nbsp;</FONT> </TD>"
                        TotQty += Val(dtr.Item("Qty"))
                        bodyDetld = bodyDetld & " <TD Align=Right width =50><Font Face=Verdana size=1 Color=Black>" & Format(Val(dtr.Item("nRate")), "#0.000") & "&nbsp;</FONT> </TD>"

                        bodyDetld = bodyDetld & " <TD Width=50><Font Face=Verdana size=1 Color=Black>" & HttpUtility.HtmlEncode(Trim(dtr.Item("Unit"))) & "&nbsp;</FONT> </TD>"

                        If Unit <> Trim(dtr.Item("Unit")) Then Tunit = True
                        dblNetAmt = Format(Val(dtr.Item("nRate")) * Val(dtr.Item("Qty")), "#0.00")
                        bodyDetld = bodyDetld & " <TD Align=Right width=100><Font Face=Verdana size=1 Color=Black>" & Format(dblNetAmt, "#0.00") & "&nbsp;</FONT> </TD>"
                        bodyDetld = bodyDetld & " <TD Width=50><Font Face=Verdana size=1 Color=Black>" & HttpUtility.HtmlEncode(Trim(dtr.Item("SDelDt"))) & "&nbsp;</FONT> </TD></TR>"

                    Next
                    bodyDetld = bodyDetld & " <TD Colspan=5><Font Face=Verdana size=1 Color=Black>" & Trim("") & "&nbsp;</FONT> </TD>"
                    bodyDetld += " <TD><Font Face=Verdana size=1 Color=Black><B>Total</B></FONT> </TD>"
                    If Tunit = False Then bodyDetld = bodyDetld & " <TD Align=Right><Font Face=Verdana size=1 Color=Black><B>" & Format(TotQty, "#0.00") & " </B></FONT> </TD>" Else bodyDetld = bodyDetld & " <TD><Font Face=Verdana size=1 Color=Black><B>" & Trim("") & "&nbsp;</B></FONT> </TD>"
                    bodyDetld = bodyDetld & " <TD><Font Face=Verdana size=1 Color=Black><B>" & Trim("") & "&nbsp;</B></FONT> </TD>"
                    bodyDetld = bodyDetld & " <TD><Font Face=Verdana size=1 Color=Black><B>" & HttpUtility.HtmlEncode(Trim(Ds.Tables(0).Rows(0)("Curr"))) & "&nbsp;</B></FONT> </TD>"
                    ' Here too the amount total is the header's Totamt, printed next to the
                    ' header's currency code.
                    bodyDetld = bodyDetld & " <TD Align=Right><Font Face=Verdana size=1 Color=Black><B> " & Format(Val(Ds.Tables(0).Rows(0)("Totamt")), "#0.00") & " </B></FONT> </TD></TR>"
                End If

                Try
                    ' Tax details are fetched by PO number through a fresh service instance. If
                    ' this fails, a message is shown and the function ends before anything is
                    ' written to the file or shown.
                    wservMain = New WovenServ.WovenService
                    StrXml = wservMain.PoTaxDetRet(lngPoNo).OuterXml
                    xmlDocRes = New Xml.XmlDocument
                    TaxDet = GetDataSet(StrXml, "")
                Catch ex As Exception
                    Windows.Forms.Form.ActiveForm.Cursor = Cursors.Default
                    MsgBox(ex.Message, MsgBoxStyle.Critical, Windows.Forms.Form.ActiveForm.Text)
                    Exit Function
                End Try

                Try
                    ' Each tax row adds one line for tax 1, and a second line only when TaxAmt2 is
                    ' not zero. A blank TaxName2 prints as "-". The leading cells match the table
                    ' above: an eight-column span for full grids and three cells for the compact
                    ' totals table, so the name, percent and amount fall under the right columns.
                    If TaxDet.Tables(0).Rows.Count > 0 Then
                        For i As Integer = 0 To TaxDet.Tables(0).Rows.Count - 1
                            Dim dtr As DataRow = TaxDet.Tables(0).Rows(i)
                            If Size1 = True Then
                                If Ds.Tables(Ds.Tables.Count - 1).Rows(0)(0) = "NoOpts" Then
                                    bodyDetld += " <TR><TD Colspan=8 Align=Right>"
                                Else
                                    bodyDetld += " <TR><td>&nbsp;</td><td>&nbsp;</td><td>"
                                End If
                            Else
                                bodyDetld += " <TR><TD Colspan=8 Align=Right>"
                            End If
                            bodyDetld = bodyDetld & "<Font Face=Verdana size=1 Color=Black>" & HttpUtility.HtmlEncode(Trim(dtr.Item("TaxName1"))) & "</FONT> </TD>"
                            bodyDetld = bodyDetld & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(dtr.Item("TaxPer1")), "#0.00") & "</FONT> </TD>"
                            bodyDetld = bodyDetld & " <TD  Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(dtr.Item("TaxAmt1")), "#0.00") & "</FONT> </TD></TR>"
                            If Val(dtr.Item("TaxAmt2")) <> 0 Then

                                If Size1 = True Then
                                    If Ds.Tables(Ds.Tables.Count - 1).Rows(0)(0) = "NoOpts" Then
                                        bodyDetld += " <TR><TD Colspan=8 Align=Right>"
                                    Else
                                        bodyDetld += " <TR><td>&nbsp;</td><TD>&nbsp;</td><td>"
                                    End If
                                Else
                                    bodyDetld += " <TR><TD Colspan=8 Align=Right>"
                                End If
                                bodyDetld = bodyDetld & " <Font Face=Verdana size=1 Color=Black>" & IIf(Len(Trim(dtr.Item("TaxName2"))) = 0, "-", HttpUtility.HtmlEncode(Trim(dtr.Item("TaxName2")))) & "</FONT> </TD>"
                                bodyDetld = bodyDetld & " <TD  Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(dtr.Item("TaxPer2")), "#0.00") & "</FONT> </TD>"
                                bodyDetld = bodyDetld & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(dtr.Item("TaxAmt2")), "#0.00") & "</FONT> </TD></TR>"
                            End If
                        Next
                    End If
                Catch ex As Exception
                End Try

                ' The net amount row uses the same leading-cell choice as the tax rows, so NetAmt
                ' lines up with the amount column in each layout.
                If Size1 Then
                    If Ds.Tables(Ds.Tables.Count - 1).Rows(0)(0) = "NoOpts" Then
                        bodyDetld += " <TR><TD Colspan=8 >"
                    Else
                        bodyDetld += " <TR><td>&nbsp;</td><TD>&nbsp;</td><td>"
                    End If
                Else
                    bodyDetld += " <TR><TD Colspan=8>"
                End If

                bodyDetld += " <Font Face=Verdana size=1 Color=Black>&nbsp;</FONT> </TD>"
                bodyDetld += " <TD><Font Face=Verdana size=1 Color=Black><B>NetAmt.</B></FONT> </TD>"
                bodyDetld = bodyDetld & " <TD Align=Right><Font Face=Verdana size=1 Color=Black><B>" & Format(Val(Ds.Tables(0).Rows(0)("Netamt")), "#0.00") & " </B></FONT> </TD></TR>"
                bodyDetld += " </Table><P></P>"
            Catch ex As Exception
            End Try

            ' The header NetAmt, rounded to two decimals, is the figure spelled out in words
            ' below.
            dblNetAmt = Format(Val(Ds.Tables(0).Rows(0)("NetAmt")), "#0.00")


            Try

                bodyDetld += "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                ' For currencies other than INR, RupeeInWord is called with an empty unit word and
                ' "Paise" is replaced by "Cents". For INR, the unit word "Rupees" is passed.
                If UCase(Trim(Ds.Tables(0).Rows(0)("Curr"))) <> "INR" Then bodyDetld = bodyDetld & "<TR><TD><Font Face=Verdana size=1 color=Black>" & RupeeInWord(Val(dblNetAmt), "").Replace("Paise", "Cents") & " </FONT> </TD></TR>" Else bodyDetld = bodyDetld & "<TR><TD><Font Face=Verdana size=1 color=Black>" & RupeeInWord(Val(dblNetAmt), "Rupees") & " </FONT> </TD></TR>"

                bodyDetld = bodyDetld & "<TD><Font Face=Verdana size=1 color=Black>Remarks : " & HttpUtility.HtmlEncode(Trim(Ds.Tables(0).Rows(0)("Remarks"))) & "</FONT> </TD></TR>"
                bodyDetld += " </Table><P></P>"
            Catch ex As Exception
            End Try

            Try
                ' The terms block is printed only if table 2 has rows. Conditions are listed only
                ' when that table's first column is named CONDITIONS, ignoring case.
                If Ds.Tables(2).Rows.Count > 0 Then
                    bodyDetld += "<TABLE border=0 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                    bodyDetld += "<TR><TD><Font Face=Verdana size=1 color=Black>Terms and Conditions:</FONT> </TD></TR>"
                    bodyDetld = bodyDetld & "<TR><TD><Font Face=Verdana size=1 color=Black>" & Trim("") & "</FONT> </TD></TR>"
                    If Ds.Tables.Count > 2 Then
                        If Ds.Tables(2).Rows.Count <> 0 Then
                            If UCase(Ds.Tables(2).Columns(0).ColumnName) = "CONDITIONS" Then
                                ' InsType is pasted in as raw filter text after "Ind Like". The
                                ' caller must therefore pass something valid in a DataTable
                                ' expression, with any quotes included. Matching conditions are
                                ' numbered from 1.
                                Dim drExist() As DataRow = Ds.Tables(2).Select(" Ind Like " & InsType)
                                If drExist.Length Then
                                    For i As Integer = 0 To drExist.Length - 1
                                        bodyDetld = bodyDetld & "<TR><TD><Font Face=Verdana size=1 color=Black>" & Val(i + 1) & "." & HttpUtility.HtmlEncode(Trim(drExist(i).Item("Conditions"))) & "&nbsp;</FONT> </TD></TR>"
                                    Next
                                End If
                            End If
                        End If
                    End If
                    bodyDetld += " </Table><P></P>"
                End If

            Catch ex As Exception
            End Try

            Try

                ' Delivery address parts are joined with commas, and a part is left without a
                ' leading comma only when everything before it is empty. For example, DAddr1 "",
                ' DAddr2 "X" and DArea "Y" give "X,Y", while DAddr1 "A" and DAddr2 "" give "A,".
                Dim Delivery() As String
                ReDim Delivery(2)
                Delivery(0) = Trim(Ds.Tables(0).Rows(0)("UnitName"))
                Delivery(1) = Trim(Ds.Tables(0).Rows(0)("DAddr1"))
                If Delivery(1).Length = 0 Then
                    Delivery(1) = Trim(Ds.Tables(0).Rows(0)("DAddr2"))
                Else
                    Delivery(1) = Delivery(1) & "," & Trim(Ds.Tables(0).Rows(0)("DAddr2"))
                End If
                If Delivery(1).Length = 0 Then
                    Delivery(1) = Trim(Ds.Tables(0).Rows(0)("DArea"))
                Else
                    Delivery(1) = Delivery(1) & "," & Trim(Ds.Tables(0).Rows(0)("DArea"))
                End If
                Delivery(2) = Trim(Ds.Tables(0).Rows(0)("DCity"))
                If Delivery(2).Length = 0 Then
                    Delivery(2) = Trim(Ds.Tables(0).Rows(0)("DState"))
                Else
                    Delivery(2) = Delivery(2) & "," & Trim(Ds.Tables(0).Rows(0)("DState"))
                End If
                If Delivery(2).Length = 0 Then
                    Delivery(2) = Trim(Ds.Tables(0).Rows(0)("DCountry"))
                Else
                    Delivery(2) = Delivery(2) & "," & Trim(Ds.Tables(0).Rows(0)("DCountry"))
                End If
                ' When street and area are all empty, the city/state/country text moves up into
                ' the second slot and the third slot becomes a single space.
                If Delivery(1).Length = 0 Then
                    Delivery(1) = Delivery(2)
                    Delivery(2) = " "
                End If
            Catch ex As Exception
            End Try

            bodyDetld += "<TABLE border=0 cellspacing = 0  Width=400 bordercolordark=white bordercolorlight=gray>"
            bodyDetld += "<TR><TD><Font Face=Verdana size=1 color=Black>Goods to be Delivered : </FONT> </TD></TR>"
            ' The printed delivery text comes from the header's DeliveryTo column.
            bodyDetld = bodyDetld & "<TR><TD><Font Face=Verdana size=1 color=Black>" & HttpUtility.HtmlEncode(Trim(Ds.Tables(0).Rows(0)("DeliveryTo"))) & "</FONT> </TD></TR>"
            bodyDetld += " </Table><P></P>"

            Try
                bodyDetld += "<TABLE border=0 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"

                bodyDetld += "<TR>"
                Try
                    ' Table 4 gives the users. Row 0 is printed as "Prepared By" and row 1, if
                    ' present, as "Approved By". With only one row, a blank cell keeps the
                    ' three-column layout.
                    If Ds.Tables(4).Rows.Count > 0 Then
                        bodyDetld = bodyDetld & "<TD Align=Left><Font Face=Verdana size=1 color=Black>Prepared By      : " & HttpUtility.HtmlEncode(Trim(Ds.Tables(4).Rows(0)("UserName"))) & " </FONT> </TD>"
                        If Ds.Tables(4).Rows.Count > 1 Then
                            bodyDetld = bodyDetld & "<TD Align=Right Colspan=2 ><Font Face=Verdana size=1 color=Black>Approved By   : " & HttpUtility.HtmlEncode(Trim(Ds.Tables(4).Rows(1)("UserName"))) & " </FONT> </TD>"
                        Else
                            bodyDetld += "<TD Align=Right Colspan=2 ><Font Face=Verdana size=1 color=Black> &nbsp; </FONT> </TD>"
                        End If
                    End If
                Catch ex As Exception
                End Try

                bodyDetld += "<TR><TD Align=Left><Font Face=Verdana size=1 color=Black>Accessories Coordinator </FONT> </TD>"
                bodyDetld += "<TD Align=Center><Font Face=Verdana size=1 color=Black>Suppliers Confirmation</FONT> </TD>"
                ' CompName is the first element from the company ReadAddress call. It stays empty
                ' if that call returned no elements.
                bodyDetld = bodyDetld & "<TD Align=Right><Font Face=Verdana size=1 color=Black><B> For " & HttpUtility.HtmlEncode(Trim(CompName)) & "</B></FONT> </TD></TR>"
                bodyDetld += "<TR><TD Colspan=3><Font Face=Verdana size=1 Color=Black>&nbsp;</FONT> </TD></TR>"
                bodyDetld += "<TR><TD Colspan=3 Align=Right><Font Face=Verdana size=1 Color=Black>Authorized Signatory</FONT> </TD>"

                bodyDetld += " </Table><P></P>"
            Catch ex As Exception
            End Try

            ' The sections are written in order, header before body. Closing the writer flushes
            ' the buffered text, so the report window sees the complete file.
            Sw.Write(headerDetld)
            Sw.Write(bodyDetld)
            Sw.Write(SBBody)
            Sw.Write(FooterDetld)
            Sw.Close()
            fStream.Close()

            ' The report form loads the file through its WebControl and is shown modeless, so this
            ' function returns as soon as the window opens.
            Dim frm As New frmReports
            frm.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            frm.Show()
        Catch ex As Exception
            ' This handler catches any failure that is not caught inside an inner section, such as
            ' a file-access error or the Process line. It shows the message under the active
            ' form's title and stops.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Windows.Forms.Form.ActiveForm.Text)
            Exit Function
        End Try
    End Function
End Module
