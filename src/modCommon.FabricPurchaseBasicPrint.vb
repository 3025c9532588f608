' Builds a printable fabric purchase order as an HTML page and opens it in a report window.
' FabPurchasePrint1 fetches the order as XML from the Woven web service and turns it into a
' DataSet whose tables are read by index: 0 is the order header, 1 the fabric lines, 2 the
' numbered conditions and 3 the linked orders. It refuses orders marked unapproved, then appends
' one HTML table after another to a single string, making a second service call for the tax rows.
' The page is written to Report.html under the common application data folder and shown in a
' frmReports browser control. Most sections sit in their own Try block with an empty handler, so a
' section that fails is dropped while the rest of the page still renders.
Imports System.IO
Imports excel = Microsoft.Office.Interop.Excel
Imports System.data.SqlTypes
Partial Public Module modCommon

    ''' <summary>
    ''' Takes the purchase order number and company id. A PO number of zero returns at once with no
    ''' message. No return value is ever set, so callers get Nothing and the only visible result is
    ''' the report window or an error box.
    ''' </summary>
    Public Function FabPurchasePrint1(ByVal lngPoNo As Long, ByVal lngCompID As Integer)
        If lngPoNo = 0 Then Exit Function
        Dim objxmldoc As New Xml.XmlDocument
        Dim objdummy As New WovenServ.WovenService
        Dim Newstr As String
        Dim Ds As DataSet
        Dim Ds1 As DataSet
        Dim dts As DataTable
        Ds = New DataSet
        Try
            ' The service result is an XML node. Its OuterXml string is kept in Newstr because it
            ' is parsed twice: once here through cnvtToDs, and again below through GetDataSet.
            Newstr = objdummy.FabricPurchasePrint(lngPoNo, lngCompID).OuterXml
            Dim objxmldoc1 As New Xml.XmlDocument
            objxmldoc1.LoadXml(Newstr)
            Ds = cnvtToDs(objxmldoc1)
        Catch ex As Exception
            ' Any service or parse failure restores the active form's default cursor, shows the
            ' message under that form's title and ends the print without creating a file.
            Form.ActiveForm.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Form.ActiveForm.Text)
            Exit Function
        End Try
        ' The dataset built by GetDataSet from the same XML string replaces the one from cnvtToDs,
        ' and every later step reads this one.
        Ds = GetDataSet(Newstr, "")
        ' Only an Approved value that trims to exactly "N" stops the print. Any other value,
        ' including blank, goes on to build the report.
        If Trim(Ds.Tables(0).Rows(0).Item("Approved")) = "N" Then
            MsgBox("Purchase Order is Not Approved", MsgBoxStyle.Critical, "Fabric Purchase Print")
            Exit Function
        End If
        dts = New DataTable
        Ds1 = New DataSet
        Dim chqpayee As String
        Dim chqamt As String
        ' Dir returns an empty string when Report.html is absent, so Len is zero and Kill is
        ' skipped. When the file exists it is deleted before being recreated below.
        If Len(Dir(Application.CommonAppDataPath + "\Report.html")) Then Kill(Application.CommonAppDataPath + "\Report.html")
        Try
            Dim fsCust As FileStream
            fsCust = New FileStream(Application.CommonAppDataPath + "\Report.html", FileMode.Create)
            Dim fmtCust As StreamWriter
            fmtCust = New StreamWriter(fsCust)
            Dim i As Long
            Dim strHead As String
            Dim strHead1 As String
            Dim Strbody1 As String
            Dim tstrbody1 As String
            Dim strbody2 As String
            Dim strbody3 As String
            Dim strbody4 As String
            Dim strbody5 As String
            Dim strbody6 As String
            Dim jobline As String
            Dim Temp1 As String
            Dim Temp2 As String
            Dim strbodyAll1 As String
            Dim exl As excel.Application
            Dim I_Page As Integer, i_Page1 As Object
            Dim chref As String
            Dim chcolor As String
            Dim chcontent, chstyle, chipono As String
            Dim chcont, chftype As String
            Dim frmheading As String
            Dim lbl_Comapany, lbl_Caddress, lblbrokername, lblsregno As String
            ' strHead holds only the opening HTML and the title. Every later section is appended
            ' to strHead1, and both are written out together at the end.
            strHead = ""
            strHead += " <Html><Body>"
            strHead += "<H4 Align=Center > <Font Face=Verdana> PURCHASE ORDER</Font></H4>"

            Try
                If Ds.Tables.Count <> 0 Then
                    Dim J As Integer
                    ' Walks the linked-order rows and builds comma-joined strings from them. Only
                    ' chipono is read later, in the header's IPONO cell.
                    For J = 0 To Ds.Tables(3).Rows.Count - 1
                        Dim du As DataRow = Ds.Tables(3).Rows(J)
                        chstyle = chstyle & Trim(du.Item("OrderNo")) & "/" & CDate(du.Item("OrderDt"))
                        chstyle = chstyle & ","
                        chcontent = chcontent & Trim(du.Item("Style"))
                        If Not J = Ds.Tables(3).Rows.Count - 1 Then chcontent = chcontent & ","
                        ' Each IPONO is followed by a comma, including the last one. For example,
                        ' rows 11 and 12 give "11,12,". chcontent, by contrast, skips the comma
                        ' after its last row.
                        chipono = chipono & Trim(du.Item("IPONO"))
                        chipono = chipono & ","
                        du = Nothing
                    Next
                End If
            Catch ex As Exception
            End Try

            Try
                If Ds.Tables.Count <> 0 Then
                    ' Header fields come from the first row of table 0 only. If that row or any
                    ' named column is missing, the catch below drops this whole header table.
                    Dim du As DataRow = Ds.Tables(0).Rows(0)
                    strHead1 += "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                    strHead1 += "<TR> <TD Width=400> <B><Font Face=Verdana size=1 color=Black>" & HtmlText(Trim(du.Item("Company"))) & " </B></FONT> </TD> "
                    strHead1 += " <TD Width=100> <Font Face=Verdana size=1> P.O. Number </FONT> </TD> "
                    strHead1 += "<TD width=100> <Font Face=Verdana size=1 Color=Black><B>" & HtmlText(Trim(du.Item("PurNo"))) & "</B> </FONT> </TD></TR>"

                    strHead1 += "<TR> <TD> <Font Face=Verdana size=1 color=Black>" & HtmlText(Trim(du.Item("Addr1"))) & "," & HtmlText(Trim(du.Item("Addr2"))) & "," & HtmlText(Trim(du.Item("Area"))) & " </FONT> </TD> "
                    strHead1 += " <TD> <Font Face=Verdana size=1> P.O. Date </FONT> </TD> "
                    strHead1 += "<TD> <Font Fce=Verdana size=1 Color=Black>" & CDate(Trim(du.Item("POdt"))) & " </FONT> </TD></TR>"

                    strHead1 += "<TR> <TD> <Font Face=Verdana size=1 color=Black>" & HtmlText(Trim(du.Item("City"))) & "," & HtmlText(Trim(du.Item("State"))) & "," & HtmlText(Trim(du.Item("Country"))) & " </FONT> </TD> "
                    strHead1 += " <TD> <Font Face=Verdana size=1> Delivery Date </FONT> </TD> "
                    strHead1 += "<TD> <Font Fce=Verdana size=1 Color=Black>" & CDate(Trim(du.Item("Deldt"))) & " </FONT> </TD></TR>"

                    strHead1 += "<TR> <TD> <Font Face=Verdana size=1 color=Black>TNGST : " & HtmlText(Trim(du.Item("STAXNO"))) & ",CST :" & HtmlText(Trim(du.Item("CTAXNO"))) & ",AreaCode : " & HtmlText(Trim(du.Item("AreaCode"))) & " </FONT> </TD> "
                    ' For PoType R or C the third cell pair shows the linked IPONO list. For any
                    ' other type it shows the sample number, or two blank cells when SampNo is
                    ' zero.
                    If Trim(du.Item("PoType")) = "R" Or Trim(du.Item("PoType")) = "C" Then
                        strHead1 += "<TD> <Font Fce=Verdana size=1 Color=Black>IPONO</FONT> </TD>"
                        strHead1 += "<TD> <Font Fce=Verdana size=1 Color=Black>" & HtmlText(Trim(chipono)) & " </FONT> </TD>"
                    Else
                        ' SampNo is trimmed to text and compared with the number 0, which makes VB
                        ' convert it. A non-numeric value throws here, and the empty catch then
                        ' drops the rest of this header table.
                        If Not Trim(du.Item("SampNo")) = 0 Then
                            strHead1 += "<TD> <Font Fce=Verdana size=1 Color=Black>Sample No.</FONT> </TD>"
                            strHead1 += "<TD> <Font Fce=Verdana size=1 Color=Black>" & HtmlText(Trim(du.Item("SampNo"))) & "&nbsp; </FONT> </TD>"
                        Else
                            strHead1 += "<TD> <Font Fce=Verdana size=1 Color=Black>" & Trim("") & "&nbsp; </FONT> </TD>"
                            strHead1 += "<TD> <Font Fce=Verdana size=1 Color=Black>" & Trim("") & "&nbsp; </FONT> </TD>"
                        End If
                    End If
                    strHead1 += " </Table><P></P>"
                    du = Nothing
                End If
            Catch ex As Exception
            End Try
            Try
                If Ds.Tables.Count <> 0 Then
                    ' The supplier block reads the vendor name and the G-prefixed address,
                    ' telephone and fax columns of the same header row. Space(5) adds plain
                    ' spaces, which HTML collapses when it renders.
                    Dim du As DataRow = Ds.Tables(0).Rows(0)
                    strHead1 += "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                    strHead1 += "<TR><TD><Font Face=Verdana size=1 color=Black>To : </FONT> </TD></TR>"
                    strHead1 += "<TR><TD><Font Face=Verdana size=1 color=Black><B>" & Space(5) & HtmlText(Trim(du.Item("Vendor"))) & "<B></FONT> </TD></TR>"
                    strHead1 += "<TR><TD><Font Face=Verdana size=1 color=Black>" & Space(5) & HtmlText(Trim(du.Item("GAddr1"))) & "," & HtmlText(Trim(du.Item("GAddr2"))) & "," & HtmlText(Trim(du.Item("GArea"))) & "</FONT> </TD></TR>"
                    strHead1 += "<TR><TD><Font Face=Verdana size=1 color=Black>" & Space(5) & HtmlText(Trim(du.Item("GCity"))) & "," & HtmlText(Trim(du.Item("GState"))) & "," & HtmlText(Trim(du.Item("GCountry"))) & " </FONT></TD> "
                    strHead1 += "<TR><TD><Font Face=Verdana size=1 color=Black>" & Space(5) & "Tel : " & HtmlText(Trim(du.Item("GTel"))) & ",Fax : " & HtmlText(Trim(du.Item("GFax"))) & " </FONT></TD> "
                    strHead1 += " </Table><P></P>"
                    du = Nothing
                End If
            Catch ex As Exception
            End Try
            Try
                strHead1 += "<TABLE border=0 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                strHead1 += "<TR><TD><Font Face=Verdana size=1 color=Black>Dear Sir/Madam, </FONT> </TD></TR>"
                strHead1 += "<TR><TD><Font Face=Verdana size=1 color=Black>Please arrange to supply the following materials as per details given below: </FONT> </TD></TR>"
                strHead1 += " </Table><P></P>"
            Catch ex As Exception
            End Try

            Try
                ' Column headings of the item table. Each item row below fills ten cells, and the
                ' total, tax and net rows span eight cells followed by two value cells to line up
                ' under Rate and Amount.
                strHead1 += "<TABLE border=1 cellspacing = 0 height =5 width=700 bordercolordark=white bordercolorlight=gray>"
                strHead1 += "<TR><TD Align=Center><Font Face=Verdana size=1 color=Black><B>SNo</B></FONT> </TD>"
                strHead1 += "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>FabType/Weaven</B></FONT></TD>"
                strHead1 += "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>Content /Ref</B></FONT></TD>"
                strHead1 += "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>Design/Color</B></FONT></TD>"
                strHead1 += "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>Counts&Constructions</B></FONT></TD>"
                strHead1 += "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>Width</B></FONT></TD>"
                strHead1 += "<TD Align=Center Width=150><Font Face=Verdana size=1 color=Black><B>Qty</B></FONT></TD>"
                strHead1 += "<TD Align=Center Width=150><Font Face=Verdana size=1 color=Black><B>Rate</B></FONT></TD>"
                strHead1 += "<TD Align=Center Width=120><Font Face=Verdana size=1 color=Black><B>Unit</B></FONT></TD>"
                strHead1 += "<TD Align=Center Width=150><Font Face=Verdana size=1 color=Black><B>Amount</B></FONT></TD>"
                ' One table row per fabric line, numbered from 1. chftype, chcont and chref carry
                ' the previous row's values across iterations.
                For i = 0 To Ds.Tables(1).Rows.Count - 1
                    Dim du As DataRow = Ds.Tables(1).Rows(i)
                    strHead1 += "<TR> <TD><Font Face=Verdana size=1 Color=Black>" & Val(i + 1) & "&nbsp;</FONT> </TD>"
                    ' A fabric type equal to the previous row's is left blank so that runs print
                    ' once. For example, types A, A, B print as A, blank, B.
                    If chftype = Trim(du.Item("FabType")) Then
                        strHead1 += " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & Trim("") & "&nbsp;</FONT> </TD>"
                    Else
                        strHead1 += " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(du.Item("FabType"))) & "&nbsp;</FONT> </TD>"
                    End If
                    chftype = Trim(du.Item("FabType"))
                    ' Content and reference are blanked only when both match the previous row. A
                    ' change in either one prints the pair again.
                    If chcont = Trim(du.Item("Content")) And chref = Trim(du.Item("Reference")) Then
                        strHead1 += " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & Trim("") & " " & Trim("") & "&nbsp;</FONT> </TD>"
                    Else
                        strHead1 += " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(du.Item("Content"))) & " " & HtmlText(Trim(du.Item("Reference"))) & "&nbsp;</FONT> </TD>"
                    End If
                    chcont = Trim(du.Item("Content"))
                    chref = Trim(du.Item("Reference"))

                    strHead1 += " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(du.Item("Color"))) & "&nbsp;</FONT> </TD>"
                    strHead1 += " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(du.Item("CntCns"))) & "&nbsp;</FONT> </TD>"
                    strHead1 += " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(du.Item("Width"))) & "&nbsp;</FONT> </TD>"
                    ' Val turns a non-numeric value into 0. Quantity is shown with two decimals,
                    ' while rate and amount get three.
                    strHead1 += " <TD Align=Right width=50><Font Face=Verdana size=1 Color=Black>" & Format(Val(du.Item("Qty")), "#0.00") & "&nbsp;</FONT> </TD>"
                    strHead1 += " <TD Align=Right width =50><Font Face=Verdana size=1 Color=Black>" & Format(Val(du.Item("Rate")), "#0.000") & "&nbsp;</FONT> </TD>"
                    strHead1 += " <TD Width=50><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(du.Item("Unit"))) & "&nbsp;</FONT> </TD>"
                    strHead1 += " <TD Align=Right width=100><Font Face=Verdana size=1 Color=Black>" & Format(Val(du.Item("Amt")), "#0.000") & "&nbsp;</FONT> </TD></TR>"
                    du = Nothing
                Next
                strHead1 += " <TD Colspan=8><Font Face=Verdana size=1 Color=Black>" & Trim("") & "&nbsp;</FONT> </TD>"
                strHead1 += " <TD><Font Face=Verdana size=1 Color=Black><B>Total</B></FONT> </TD>"
                ' The total comes from the stored Totamt of the header row, not from adding up the
                ' printed line amounts.
                strHead1 += " <TD Align=Right><Font Face=Verdana size=1 Color=Black><B>" & Format(Val(Ds.Tables(0).Rows(0).Item("Totamt")), "#0.000") & " </B></FONT> </TD></TR>"

                Try
                    Dim obj1 As New WovenServ.WovenService
                    Dim objdummy3 As Xml.XmlDocument
                    ' The tax lookup is keyed by PO number only, without the company id, and its
                    ' result is parsed straight through GetDataSet.
                    Newstr = obj1.PoTaxFabricRet(lngPoNo).OuterXml
                    objdummy3 = New Xml.XmlDocument
                    Ds1 = GetDataSet(Newstr, "")
                Catch ex As Exception
                    Form.ActiveForm.Cursor = Cursors.Default
                    MsgBox(ex.Message, MsgBoxStyle.Critical, Form.ActiveForm.Text)
                    Exit Function
                End Try
                Try
                    ' Each tax row prints at least its first tax as name, percentage (two
                    ' decimals) and amount (three decimals).
                    If Ds1.Tables(0).Rows.Count > 0 Then
                        For t As Integer = 0 To Ds1.Tables(0).Rows.Count - 1
                            Dim du As DataRow = Ds1.Tables(0).Rows(t)
                            strHead1 += " <TR><TD Colspan=8 Align=Right><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(du.Item("TaxName1"))) & "</FONT> </TD>"
                            strHead1 += " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(du.Item("TaxPer1")), "#0.00") & "</FONT> </TD>"
                            strHead1 += " <TD  Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(du.Item("TaxAmt1")), "#0.000") & "</FONT> </TD></TR>"
                            ' The second tax line is added only when TaxName2 has text. Rows with
                            ' a blank second name print a single tax line.
                            If Not Len(du.Item("TaxName2")) = 0 Then
                                strHead1 += " <TR><TD Colspan=8 Align=Right><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(du.Item("TaxName2"))) & "</FONT> </TD>"
                                strHead1 += " <TD  Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(du.Item("TaxPer2")), "#0.00") & "</FONT> </TD>"
                                strHead1 += " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(du.Item("TaxAmt2")), "#0.000") & "</FONT> </TD></TR>"
                            End If
                            du = Nothing
                        Next
                    End If
                Catch ex As Exception
                End Try
                strHead1 += " <TR><TD Colspan=8><Font Face=Verdana size=1 Color=Black>&nbsp;</FONT> </TD>"
                strHead1 += " <TD><Font Face=Verdana size=1 Color=Black><B>NetAmt.</B></FONT> </TD>"
                ' The net amount comes from the header's Netamt and is shown with two decimals,
                ' unlike the three used for the total and the line amounts.
                strHead1 += " <TD Align=Right><Font Face=Verdana size=1 Color=Black><B>" & Format(Val(Ds.Tables(0).Rows(0).Item("Netamt")), "#0.00") & " </B></FONT> </TD></TR>"
                strHead1 += " </Table><P></P>"
            Catch ex As Exception
            End Try
            Dim showamt As Double
            Dim postamt As Double
            ' Format returns text that is converted back to Double, which rounds Netamt to three
            ' decimals. For example, 1234.5 becomes "1234.500" and then 1234.5 again.
            showamt = Format(Val(Ds.Tables(0).Rows(0).Item("Netamt")), "#0.000")
            Try
                strHead1 += "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                ' The amount in words uses "Rupees" when Curr is empty or Source is "Local".
                ' Otherwise the trimmed Curr value is passed as the currency name.
                If Len(Ds.Tables(0).Rows(0).Item("Curr")) > 0 Then
                    If Trim(Ds.Tables(0).Rows(0).Item("Source")) = "Local" Then
                        strHead1 += "<TR><TD><Font Face=Verdana size=1 color=Black>" & HtmlText(RupeeInWord(Val(showamt), "Rupees")) & " </FONT> </TD></TR>"
                    Else
                        strHead1 += "<TR><TD><Font Face=Verdana size=1 color=Black>" & HtmlText(RupeeInWord(Val(showamt), Trim(Ds.Tables(0).Rows(0).Item("Curr")))) & " </FONT> </TD></TR>"
                    End If
                Else
                    strHead1 += "<TR><TD><Font Face=Verdana size=1 color=Black>" & HtmlText(RupeeInWord(Val(showamt), "Rupees")) & " </FONT> </TD></TR>"
                End If
                strHead1 += "<TD><Font Face=Verdana size=1 color=Black>Remarks : " & HtmlText(Trim(Ds.Tables(0).Rows(0).Item("Remarks"))) & "</FONT> </TD></TR>"
                strHead1 += " </Table><P></P>"
            Catch ex As Exception
            End Try

            Try
                strHead1 += "<TABLE border=0 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                strHead1 += "<TR><TD><Font Face=Verdana size=1 color=Black>Terms and Conditions:</FONT> </TD></TR>"
                strHead1 += "<TR><TD><Font Face=Verdana size=1 color=Black>" & Trim("") & "</FONT> </TD></TR>"
                ' Conditions are numbered from 1 in row order, giving "1.", "2." and so on before
                ' each text.
                For k As Integer = 0 To Ds.Tables(2).Rows.Count - 1
                    Dim du As DataRow = Ds.Tables(2).Rows(k)
                    strHead1 += "<TR><TD><Font Face=Verdana size=1 color=Black>" & Val(k + 1) & "." & HtmlText(Trim(du.Item("Conditions"))) & "&nbsp;</FONT> </TD></TR>"
                    du = Nothing
                Next
                strHead1 += " </Table><P></P>"
            Catch ex As Exception
            End Try

            Try
                strHead1 += "<TABLE border=0 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                ' The special terms heading and text appear only when BDetails has text. The table
                ' closing tag is written only in that case.
                If Not Len(Ds.Tables(0).Rows(0).Item("BDetails")) = 0 Then
                    strHead1 += "<TR><TD><Font Face=Verdana size=1 color=Black>Special Terms and Conditions:</FONT> </TD></TR>"
                    strHead1 += "<TR><TD><Font Face=Verdana size=1 color=Black>" & HtmlText(Trim(Ds.Tables(0).Rows(0).Item("BDetails"))) & "</FONT> </TD></TR>"
                    strHead1 += " </Table><P></P>"
                End If
            Catch ex As Exception
            End Try

            Try
                strHead1 += "<TABLE border=1 cellspacing = 0 height =5 width=500 bordercolordark=white bordercolorlight=gray>"
                ' The delivery unit is printed only when the destination unit differs from the
                ' ordering company and a unit name exists. Val compares both ids as numbers, so
                ' "5" and "5.0" count as equal.
                If Not Val(Ds.Tables(0).Rows(0).Item("ToUnit")) = Val(Ds.Tables(0).Rows(0).Item("CompanyID")) Then
                    If Not Len(Ds.Tables(0).Rows(0).Item("UnitName")) = 0 Then
                        strHead1 += "<TR><TD><Font Face=Verdana size=1 color=Black>Goods to be Delivered : </FONT> </TD>"
                        strHead1 += "<TD><Font Face=Verdana size=1 color=Black>" & HtmlText(Trim(Ds.Tables(0).Rows(0).Item("UnitName"))) & "</FONT> </TD></TR>"
                        strHead1 += " </Table><P></P>"
                    End If
                End If
            Catch ex As Exception
            End Try
            Try
                ' Signature block with three columns: coordinator, supplier confirmation, and
                ' "For" followed by the company name, then an authorised signatory line below.
                strHead1 += "<TABLE border=0 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                strHead1 += "<TR><TD Align=Left><Font Face=Verdana size=1 color=Black>Accessories Coordinator </FONT> </TD>"
                strHead1 += "<TD Align=Center><Font Face=Verdana size=1 color=Black>Suppliers Confirmation</FONT> </TD>"
                strHead1 += "<TD Align=Right><Font Face=Verdana size=1 color=Black><B> For " & HtmlText(Trim(Ds.Tables(0).Rows(0).Item("Company"))) & "</B></FONT> </TD></TR>"
                strHead1 += "<TR><TD Colspan=3><Font Face=Verdana size=1 Color=Black>&nbsp;</FONT> </TD></TR>"
                strHead1 += "<TR><TD Colspan=3 Align=Right><Font Face=Verdana size=1 Color=Black>Authorized Signatory</FONT> </TD>"
                strHead1 += " </Table><P></P>"
            Catch ex As Exception
            End Try

            ' The sections are written in the order they were built. The two body strings are
            ' never assigned and so add nothing to the file.
            fmtCust.Write(strHead)
            fmtCust.Write(strHead1)
            fmtCust.Write(Strbody1)
            fmtCust.Write(strbodyAll1)
            ' The writer is closed before the stream, which flushes the buffered HTML so the
            ' browser control reads the complete file.
            fmtCust.Close()
            fsCust.Close()
            Dim f As New frmReports
            ' The report window loads the file from disk, so it shows whatever Report.html holds
            ' at this point.
            f.WebControl.Navigate2(Application.CommonAppDataPath + "\Report.html")
            f.Show()
            Exit Function
        Catch objException As Exception
            MsgBox(objException.Message, MsgBoxStyle.Critical, Form.ActiveForm.Text)
            Exit Function
        End Try

    End Function

End Module
