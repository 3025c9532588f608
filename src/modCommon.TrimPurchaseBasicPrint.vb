' Builds a printable purchase order for one PO number as an HTML file and opens it in a report
' window. The PO data comes from the TrimPurchasePrint web service as XML, which GetDataSet turns
' into a DataSet. The code reads table 0 for the single header row, table 1 for the item lines,
' table 2 for the numbered conditions and table 3 for linked order, style and IPONO values. A
' second service call, PoTaxDetRet, supplies the tax rows. Each section of the page is appended to
' one string inside its own Try block, and the whole string is written to the file at the end.
Imports System.IO
Imports System.Net

Partial Public Module modCommon


    ''' <summary>
    ''' Produces its output as a file and a shown form, not as a return value. A PO number of zero
    ''' skips all work silently and shows no message.
    ''' </summary>
    Public Function TrimPurchasePrint(ByVal lngPoNo As Long)
        Dim xmlDoc As System.Xml.XmlDocument, objDataSet As DataSet
        Dim strCompanyDetails As String, strVendor As String, strEndHTML As String, strBody As String, strIPoNo As String, strSalesOrder As String, strStyle As String
        Dim dblNetAmount As Double, dsTaxDet As DataSet, strXmlWoven As String
        ' Zero is treated as "no purchase order selected", so nothing is fetched or displayed.
        If lngPoNo = 0 Then
        Else
            Dim d As Long, k As Integer
            Dim tblGnrlDetail As String

            xmlDoc = New System.Xml.XmlDocument
            objDataSet = New DataSet
            tblGnrlDetail = ""

            Try

                Dim ws As New Target.WovenServ.WovenService
                Dim s As System.Xml.XmlNode
                Dim uDoc As System.Xml.XmlDocument
                ' A service or network failure is caught below. The cursor is reset and the
                ' message shown before the report file is touched, so an earlier Report.html stays
                ' in place.
                s = ws.TrimPurchasePrint(lngPoNo)
                strXmlWoven = s.OuterXml
                uDoc = New System.Xml.XmlDocument
                ' After this point every section reads from objDataSet by table index, so the
                ' table order in the service reply must stay the same.
                objDataSet = GetDataSet(strXmlWoven, "")

            Catch Ex As Exception

                System.Windows.Forms.Form.ActiveForm.Cursor = Cursors.Default
                MsgBox(Ex.Message, MsgBoxStyle.Critical, System.Windows.Forms.Form.ActiveForm.Text)
                Exit Function

            End Try
            ' Only a trimmed value of exactly "N" blocks printing. Any other flag value, including
            ' an empty one, lets the report proceed.
            If Trim(objDataSet.Tables(0).Rows(0)("Approved")) = "N" Then
                MsgBox("Purchase Order is Not Approved", MsgBoxStyle.Critical, "Trim Purchase Print")
                Exit Function
            End If
            Dim tblComp As DataTable
            Dim dblNetAmt As Double
            tblComp = New DataTable

            '************************************************************************
            '*** Creating FileStream Object and StreamWriter Object
            '************************************************************************

            If Len(Dir(Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) Then
                ' Removes the previous report so that the file is rebuilt from scratch. Every call
                ' uses the same path, so only the most recent PO is kept on disk.
                Kill(Application.CommonAppDataPath & "\Report.html")
            End If

            ' Declared outside the Try so the Finally block can still close the stream when any
            ' later step throws or exits early.
            Dim f As FileStream = Nothing
            Try

                f = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
                ' The StreamWriter uses its default UTF-8 encoding. Closing it at the end flushes
                ' its buffer, and without that step the file could be left empty.
                Dim w As New StreamWriter(f)

                strBody = ""
                strBody = strBody & " <Html><Body>"

                strBody = strBody & "<H4 Align=Center > <Font Face=Verdana> PURCHASE ORDER</Font></H4>"

                Try
                    ' Table 3 may have zero rows, which leaves the three lists empty. If the table
                    ' is absent, the exception is swallowed and the IPONO cell later prints blank.
                    If Not (objDataSet.Tables.Count = 0) Then
                        Dim intRow As Integer
                        With objDataSet.Tables(3)
                            For intRow = 0 To .Rows.Count - 1
                                With .Rows(intRow)
                                    ' Each value is followed by a comma, so the lists end with a
                                    ' trailing comma. For example, IPONO values 101 and 102 give
                                    ' "101,102,".
                                    strSalesOrder = strSalesOrder & Trim(.Item("OrderNo")) & "-" & CDate(.Item("OrderDt"))
                                    strSalesOrder = strSalesOrder & ","
                                    strStyle = strStyle & Trim(.Item("Style"))
                                    strStyle = strStyle & ","
                                    ' Val turns a non-numeric IPONO into 0, so the list holds only
                                    ' digits and commas. For that reason it is later written
                                    ' without HTML encoding.
                                    strIPoNo = strIPoNo & Val(.Item("IPONO"))
                                    strIPoNo = strIPoNo & ","
                                End With
                            Next intRow
                        End With
                    End If
                Catch ex As Exception
                End Try
                '
                Try
                    If Not (objDataSet.Tables.Count = 0) Then
                        ' All header fields come from row 0 only. Any further rows in table 0 are
                        ' ignored.
                        With objDataSet.Tables(0).Rows(0)

                            '**********************************************************************************'
                            '*** Purchase Order Data
                            '**********************************************************************************
                            strCompanyDetails = strCompanyDetails & "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                            ' HtmlEncode keeps markup characters in stored data from breaking the
                            ' page, for example "A&B" becomes "A&amp;B". If a field cannot be
                            ' converted to a string, the exception ends this block, and the HTML
                            ' appended so far stays in the string.
                            strCompanyDetails = strCompanyDetails & "<TR> <TD Width=400> <B><Font Face=Verdana size=1 color=Black>" & WebUtility.HtmlEncode(Trim(.Item("Company"))) & " </B></FONT> </TD> "
                            strCompanyDetails = strCompanyDetails & " <TD Width=100> <Font Face=Verdana size=1> P.O. Number </FONT> </TD> "
                            strCompanyDetails = strCompanyDetails & "<TD width=100> <Font Face=Verdana size=1 Color=Black><B>" & WebUtility.HtmlEncode(Trim(.Item("PurNo"))) & "</B> </FONT> </TD></TR>"
                            strCompanyDetails = strCompanyDetails & "<TR> <TD> <Font Face=Verdana size=1 color=Black>" & WebUtility.HtmlEncode(Trim(.Item("Addr1"))) & "," & WebUtility.HtmlEncode(Trim(.Item("Addr2"))) & "," & WebUtility.HtmlEncode(Trim(.Item("Area"))) & " </FONT> </TD> "
                            strCompanyDetails = strCompanyDetails & " <TD> <Font Face=Verdana size=1> P.O. Date </FONT> </TD> "
                            ' CDate yields a Date, and concatenating it converts it with the
                            ' current culture's short format. The printed date layout therefore
                            ' depends on the machine's regional settings.
                            strCompanyDetails = strCompanyDetails & "<TD> <Font Fce=Verdana size=1 Color=Black>" & CDate(Trim(.Item("PoDt"))) & " </FONT> </TD></TR>"
                            strCompanyDetails = strCompanyDetails & "<TR> <TD> <Font Face=Verdana size=1 color=Black>" & WebUtility.HtmlEncode(Trim(.Item("City"))) & "," & WebUtility.HtmlEncode(Trim(.Item("State"))) & "," & WebUtility.HtmlEncode(Trim(.Item("Country"))) & " </FONT> </TD> "
                            strCompanyDetails = strCompanyDetails & " <TD> <Font Face=Verdana size=1> Delivery Date </FONT> </TD> "
                            strCompanyDetails = strCompanyDetails & "<TD> <Font Fce=Verdana size=1 Color=Black>" & CDate(Trim(.Item("Deldt"))) & " </FONT> </TD></TR>"
                            strCompanyDetails = strCompanyDetails & "<TR> <TD> <Font Face=Verdana size=1 color=Black>TNGST : " & WebUtility.HtmlEncode(Trim(.Item("STAXNO"))) & ",CST :" & WebUtility.HtmlEncode(Trim(.Item("CTAXNO"))) & ",AreaCode : " & WebUtility.HtmlEncode(Trim(.Item("AreaCode"))) & " </FONT> </TD>"
                            ' Picks the third column of this row. Types "R" and "C" show the IPONO
                            ' list, otherwise a nonzero sample number is shown, otherwise empty
                            ' cells keep the grid shape.
                            If (Trim(.Item("Potype")) = "R") Or (Trim(.Item("PoType")) = "C") Then
                                strCompanyDetails = strCompanyDetails & " <TD> <Font Face=Verdana size=1>IPONO</FONT> </TD> "
                                strCompanyDetails = strCompanyDetails & "<TD> <Font Fce=Verdana size=1 Color=Black>" & Trim(strIPoNo) & " </FONT> </TD></TR>"
                            ElseIf Not (Val(.Item("SampNo")) = 0) Then
                                strCompanyDetails = strCompanyDetails & " <TD> <Font Face=Verdana size=1>Sample No.</FONT> </TD> "
                                strCompanyDetails = strCompanyDetails & "<TD> <Font Fce=Verdana size=1 Color=Black>" & WebUtility.HtmlEncode(Trim(.Item("SampNo"))) & "&nbsp; </FONT> </TD></TR>"
                            Else
                                ' Trim("") contributes nothing. The cell is filled by the
                                ' non-breaking space alone.
                                strCompanyDetails = strCompanyDetails & " <TD> <Font Face=Verdana size=1>" & Trim("") & " &nbsp;</FONT> </TD> "
                                strCompanyDetails = strCompanyDetails & "<TD> <Font Fce=Verdana size=1 Color=Black>" & Trim("") & "&nbsp; </FONT> </TD></TR>"
                            End If

                            strCompanyDetails = strCompanyDetails & " </Table><P></P>"
                        End With
                    End If
                Catch ex As Exception
                End Try

                strCompanyDetails = strCompanyDetails & "</Table><P></P>"

                '*********************************************************************************************************
                '     Preparing Supplier Name and Address
                '***********************************************************************************************************            

                Try
                    If Not (objDataSet.Tables.Count = 0) Then
                        With objDataSet.Tables(0).Rows(0)
                            ' The supplier block reads the G-prefixed address, phone and fax
                            ' fields from the same header row.
                            strCompanyDetails = strCompanyDetails & "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                            strCompanyDetails = strCompanyDetails & "<TR><TD><Font Face=Verdana size=1 color=Black>To : </FONT> </TD></TR>"
                            '******************************************************
                            ' vendor
                            strCompanyDetails = strCompanyDetails & "<TR><TD><Font Face=Verdana size=1 color=Black><B>" & Space(5) & WebUtility.HtmlEncode(Trim(.Item("Vendor"))) & "<B></FONT> </TD></TR>"
                            strCompanyDetails = strCompanyDetails & "<TR><TD><Font Face=Verdana size=1 color=Black>" & Space(5) & WebUtility.HtmlEncode(Trim(.Item("GAddr1"))) & "," & WebUtility.HtmlEncode(Trim(.Item("GAddr2"))) & "," & WebUtility.HtmlEncode(Trim(.Item("GArea"))) & "</FONT> </TD></TR>"
                            strCompanyDetails = strCompanyDetails & "<TR><TD><Font Face=Verdana size=1 color=Black>" & Space(5) & WebUtility.HtmlEncode(Trim(.Item("GCity"))) & "," & WebUtility.HtmlEncode(Trim(.Item("GState"))) & "," & WebUtility.HtmlEncode(Trim(.Item("GCountry"))) & " </FONT></TD> "
                            '****************************************************
                            strCompanyDetails = strCompanyDetails & "<TR><TD><Font Face=Verdana size=1 color=Black>" & Space(5) & "Tel : " & WebUtility.HtmlEncode(Trim(.Item("GTel"))) & ",Fax : " & WebUtility.HtmlEncode(Trim(.Item("GFax"))) & " </FONT></TD> "
                            strCompanyDetails = strCompanyDetails & " </Table><P></P>"
                        End With
                    End If
                Catch ex As Exception
                End Try


                '*********************************************************************************
                '     Preparing General Notice 
                '*********************************************************************************
                Try

                    ' A fixed salutation with no data fields, so this block cannot fail on missing
                    ' columns.
                    strCompanyDetails = strCompanyDetails & "<TABLE border=0 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                    strCompanyDetails = strCompanyDetails & "<TR><TD><Font Face=Verdana size=1 color=Black>Dear Sir/Madam, </FONT> </TD></TR>"
                    strCompanyDetails = strCompanyDetails & "<TR><TD><Font Face=Verdana size=1 color=Black>Please arrange to supply the following materials as per details given below: </FONT> </TD></TR>"
                    strCompanyDetails = strCompanyDetails & " </Table><P></P>"
                Catch ex As Exception

                End Try

                '************************************************************
                ' Preparing Items Header Part and Running For The Cursor
                '************************************************************
                Try
                    ' The header defines ten columns. The item rows, the total row and the tax
                    ' rows below must all add up to ten so the amounts line up under Amount.
                    strCompanyDetails = strCompanyDetails & "<TABLE border=1 cellspacing = 0 height =5 width=720 bordercolordark=white bordercolorlight=gray>"

                    strCompanyDetails = strCompanyDetails & "<TR><TD Align=Center><Font Face=Verdana size=1 color=Black><B>SNo</B></FONT> </TD>"
                    strCompanyDetails = strCompanyDetails & "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>Item Desc</B></FONT></TD>"
                    strCompanyDetails = strCompanyDetails & "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>Content</B></FONT></TD>"
                    strCompanyDetails = strCompanyDetails & "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>Color</B></FONT></TD>"
                    strCompanyDetails = strCompanyDetails & "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>Size</B></FONT></TD>"
                    strCompanyDetails = strCompanyDetails & "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>ItStyle</B></FONT></TD>"
                    strCompanyDetails = strCompanyDetails & "<TD Align=Center Width=150><Font Face=Verdana size=1 color=Black><B>Qty</B></FONT></TD>"
                    strCompanyDetails = strCompanyDetails & "<TD Align=Center Width=150><Font Face=Verdana size=1 color=Black><B>Rate</B></FONT></TD>"
                    strCompanyDetails = strCompanyDetails & "<TD Align=Center Width=120><Font Face=Verdana size=1 color=Black><B>Unit</B></FONT></TD>"
                    strCompanyDetails = strCompanyDetails & "<TD Align=Center Width=150><Font Face=Verdana size=1 color=Black><B>Amount</B></FONT></TD>"
                    With objDataSet.Tables(1)
                        ' Rows are printed in table order, and the serial number is the zero-based
                        ' index plus one.
                        For d = 0 To .Rows.Count - 1
                            With .Rows(d)
                                strCompanyDetails = strCompanyDetails & "<TR> <TD><Font Face=Verdana size=1 Color=Black>" & Val(d + 1) & "&nbsp;</FONT> </TD>"
                                strCompanyDetails = strCompanyDetails & " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & WebUtility.HtmlEncode(Trim(.Item("ItemType"))) & "/" & WebUtility.HtmlEncode(Trim(.Item("ItemDesc"))) & "&nbsp;</FONT> </TD>"
                                strCompanyDetails = strCompanyDetails & " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & WebUtility.HtmlEncode(Trim(.Item("Content"))) & "&nbsp;</FONT> </TD>"
                                strCompanyDetails = strCompanyDetails & " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & WebUtility.HtmlEncode(Trim(.Item("Color"))) & "/" & WebUtility.HtmlEncode(Trim(.Item("ItColor"))) & "&nbsp;</FONT> </TD>"
                                strCompanyDetails = strCompanyDetails & " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & WebUtility.HtmlEncode(Trim(.Item("ASize"))) & "/" & WebUtility.HtmlEncode(Trim(.Item("ItSize"))) & "&nbsp;</FONT> </TD>"
                                strCompanyDetails = strCompanyDetails & " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & WebUtility.HtmlEncode(Trim(.Item("ItStyle"))) & "&nbsp;</FONT> </TD>"
                                ' Quantity is shown with two decimals and rate with three. Val
                                ' turns a non-numeric or empty value into 0.
                                strCompanyDetails = strCompanyDetails & " <TD Align=Right width=50><Font Face=Verdana size=1 Color=Black>" & Format(Val(.Item("Qty")), "#0.00") & "&nbsp;</FONT> </TD>"
                                strCompanyDetails = strCompanyDetails & " <TD Align=Right width =50><Font Face=Verdana size=1 Color=Black>" & Format(Val(.Item("nRate")), "#0.000") & "&nbsp;</FONT> </TD>"
                                strCompanyDetails = strCompanyDetails & " <TD Width=50><Font Face=Verdana size=1 Color=Black>" & WebUtility.HtmlEncode(Trim(.Item("Unit"))) & "&nbsp;</FONT> </TD>"

                                ' The product is rounded to two decimals as text and then
                                ' converted back to Double. For example, rate 2.5 and quantity 3
                                ' give "7.50", which is 7.5 and is printed as "7.500".
                                dblNetAmount = Format(Val(.Item("nRate")) * Val(.Item("Qty")), "#0.00")
                                strCompanyDetails = strCompanyDetails & " <TD Align=Right width=100><Font Face=Verdana size=1 Color=Black>" & Format(dblNetAmount, "#0.000") & "&nbsp;</FONT> </TD></TR>"

                            End With
                        Next d

                    End With

                    ' The total row uses eight spanned cells, then a label under Unit and a value
                    ' under Amount. The value is the stored Totamt, not a sum of the line amounts
                    ' above.
                    strCompanyDetails = strCompanyDetails & " <TD Colspan=8><Font Face=Verdana size=1 Color=Black>" & Trim("") & "&nbsp;</FONT> </TD>"
                    strCompanyDetails = strCompanyDetails & " <TD><Font Face=Verdana size=1 Color=Black><B>Total</B></FONT> </TD>"
                    strCompanyDetails = strCompanyDetails & " <TD Align=Right><Font Face=Verdana size=1 Color=Black><B>" & Format(Val(objDataSet.Tables(0).Rows(0)("Totamt")), "#0.000") & " </B></FONT> </TD></TR>"

                    'tax loop

                    Try

                        Dim ws As New Target.WovenServ.WovenService
                        Dim s As System.Xml.XmlNode
                        Dim uDoc As System.Xml.XmlDocument
                        ' Tax rows come from a separate service call. On failure, Exit Function
                        ' still runs the outer Finally, so the stream is closed, but the report
                        ' form is never shown.
                        s = ws.PoTaxDetRet(lngPoNo)
                        strXmlWoven = s.OuterXml
                        uDoc = New System.Xml.XmlDocument
                        dsTaxDet = GetDataSet(strXmlWoven, "")

                    Catch Ex As Exception

                        System.Windows.Forms.Form.ActiveForm.Cursor = Cursors.Default
                        MsgBox(Ex.Message, MsgBoxStyle.Critical, System.Windows.Forms.Form.ActiveForm.Text)
                        Exit Function

                    End Try


                    Try

                        ' Each tax row adds one or two lines. A second line appears only when
                        ' TaxName2 is non-empty.
                        If dsTaxDet.Tables(0).Rows.Count > 0 Then
                            Dim dr As DataRow, cRowCount As Integer
                            With dsTaxDet.Tables(0)
                                For cRowCount = 0 To .Rows.Count - 1
                                    dr = .Rows(cRowCount)
                                    With dr
                                        strCompanyDetails = strCompanyDetails & " <TR><TD Colspan=8 Align=Right><Font Face=Verdana size=1 Color=Black>" & WebUtility.HtmlEncode(Trim(.Item("TaxName1"))) & "</FONT> </TD>"
                                        ' The percentage sits in the Unit column and the tax
                                        ' amount in the Amount column, matching the ten-column
                                        ' grid.
                                        strCompanyDetails = strCompanyDetails & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(.Item("TaxPer1")), "#0.00") & "</FONT> </TD>"
                                        strCompanyDetails = strCompanyDetails & " <TD  Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(.Item("TaxAmt1")), "#0.000") & "</FONT> </TD></TR>"

                                        If Not (Len(.Item("TaxName2")) = 0) Then
                                            strCompanyDetails = strCompanyDetails & " <TR><TD Colspan=8 Align=Right><Font Face=Verdana size=1 Color=Black>" & WebUtility.HtmlEncode(Trim(.Item("TaxName2"))) & "</FONT> </TD>"
                                            strCompanyDetails = strCompanyDetails & " <TD  Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(.Item("TaxPer2")), "#0.00") & "</FONT> </TD>"
                                            strCompanyDetails = strCompanyDetails & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(.Item("TaxAmt2")), "#0.000") & "</FONT> </TD></TR>"
                                        End If
                                    End With
                                    dr = Nothing
                                Next cRowCount
                            End With
                        End If

                    Catch ex As Exception
                    End Try

                    strCompanyDetails = strCompanyDetails & " <TR><TD Colspan=8><Font Face=Verdana size=1 Color=Black>&nbsp;</FONT> </TD>"
                    strCompanyDetails = strCompanyDetails & " <TD><Font Face=Verdana size=1 Color=Black><B>NetAmt.</B></FONT> </TD>"
                    ' Net amount is taken from the header row, not computed from the total and the
                    ' taxes.
                    strCompanyDetails = strCompanyDetails & " <TD Align=Right><Font Face=Verdana size=1 Color=Black><B>" & Format(Val(objDataSet.Tables(0).Rows(0)("Netamt")), "#0.00") & " </B></FONT> </TD></TR>"
                    strCompanyDetails = strCompanyDetails & " </Table><P></P>"
                Catch ex As Exception
                End Try

                ' Rounds to three decimals through a string, for example 1234.5678 becomes
                ' "1234.568" and then 1234.568. This line sits outside any inner Try, so a missing
                ' NetAmt goes to the outer Catch and no report is shown.
                dblNetAmt = Format(Val(objDataSet.Tables(0).Rows(0)("NetAmt")), "#0.000")

                '**********************************************************************************
                '*** Amount in Words
                '**********************************************************************************

                Try
                    strCompanyDetails = strCompanyDetails & "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                    ' The comparison ignores case and surrounding spaces. For any currency other
                    ' than INR, the words are produced with an empty unit name and every "Paise"
                    ' is replaced by "Cents".
                    If Not (UCase(Trim(objDataSet.Tables(0).Rows(0)("Curr"))) = "INR") Then
                        strCompanyDetails = strCompanyDetails & "<TR><TD><Font Face=Verdana size=1 color=Black>" & RupeeInWord(Val(dblNetAmt), "").Replace("Paise", "Cents") & " </FONT> </TD></TR>"
                    Else
                        strCompanyDetails = strCompanyDetails & "<TR><TD><Font Face=Verdana size=1 color=Black>" & RupeeInWord(Val(dblNetAmt), "Rupees") & " </FONT> </TD></TR>"
                    End If
                    ' Remarks share the words table, and the same header row supplies both.
                    strCompanyDetails = strCompanyDetails & "<TD><Font Face=Verdana size=1 color=Black>Remarks : " & WebUtility.HtmlEncode(Trim(objDataSet.Tables(0).Rows(0)("Remarks"))) & "</FONT> </TD></TR>"
                    strCompanyDetails = strCompanyDetails & " </Table><P></P>"
                Catch ex As Exception

                End Try

                '******************************************************************
                ' Preparing Condition Header Part
                '******************************************************************

                Try
                    strCompanyDetails = strCompanyDetails & "<TABLE border=0 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                    strCompanyDetails = strCompanyDetails & "<TR><TD><Font Face=Verdana size=1 color=Black>Terms and Conditions:</FONT> </TD></TR>"
                    strCompanyDetails = strCompanyDetails & "<TR><TD><Font Face=Verdana size=1 color=Black>" & Trim("") & "</FONT> </TD></TR>"


                    ' Conditions are numbered from 1 in table order, and each is HTML-encoded.
                    With objDataSet.Tables(2)
                        For k = 0 To .Rows.Count - 1
                            With .Rows(k)
                                strCompanyDetails = strCompanyDetails & "<TR><TD><Font Face=Verdana size=1 color=Black>" & Val(k + 1) & "." & WebUtility.HtmlEncode(Trim(.Item("Conditions"))) & "&nbsp;</FONT> </TD></TR>"
                            End With
                        Next k
                    End With

                    strCompanyDetails = strCompanyDetails & " </Table><P></P>"
                Catch ex As Exception

                End Try

                '*********************************************************************************
                '     Preparing Supplier Terms and Conditions
                '*********************************************************************************
                Try
                    strCompanyDetails = strCompanyDetails & "<TABLE border=0 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                    ' The special terms heading and text are added only when BDetails has a
                    ' non-zero length.
                    If Not (Len(objDataSet.Tables(0).Rows(0)("BDetails")) = 0) Then
                        strCompanyDetails = strCompanyDetails & "<TR><TD><Font Face=Verdana size=1 color=Black>Special Terms and Conditions:</FONT> </TD></TR>"
                        strCompanyDetails = strCompanyDetails & "<TR><TD><Font Face=Verdana size=1 color=Black>" & WebUtility.HtmlEncode(Trim(objDataSet.Tables(0).Rows(0)("BDetails"))) & "</FONT> </TD></TR>"
                        strCompanyDetails = strCompanyDetails & " </Table><P></P>"
                    End If
                Catch ex As Exception

                End Try

                Try
                    strCompanyDetails = strCompanyDetails & "<TABLE border=1 cellspacing = 0 height =5 width=500 bordercolordark=white bordercolorlight=gray>"
                    strCompanyDetails = strCompanyDetails & "<TR><TD><Font Face=Verdana size=1 color=Black>Goods to be Delivered : </FONT> </TD>"
                    ' A short two-cell table holds the delivery destination from the header row.
                    strCompanyDetails = strCompanyDetails & "<TD><Font Face=Verdana size=1 color=Black>" & WebUtility.HtmlEncode(Trim(objDataSet.Tables(0).Rows(0)("DeliveryTo"))) & "</FONT> </TD></TR>"
                    strCompanyDetails = strCompanyDetails & " </Table><P></P>"
                Catch ex As Exception

                End Try

                Try
                    strCompanyDetails = strCompanyDetails & "<TABLE border=0 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                    strCompanyDetails = strCompanyDetails & "<TR><TD Align=Left><Font Face=Verdana size=1 color=Black>Accessories Coordinator </FONT> </TD>"
                    strCompanyDetails = strCompanyDetails & "<TD Align=Center><Font Face=Verdana size=1 color=Black>Suppliers Confirmation</FONT> </TD>"
                    ' The signature block repeats the company name from the header row.
                    strCompanyDetails = strCompanyDetails & "<TD Align=Right><Font Face=Verdana size=1 color=Black><B> For " & WebUtility.HtmlEncode(Trim(objDataSet.Tables(0).Rows(0)("Company"))) & "</B></FONT> </TD></TR>"
                    strCompanyDetails = strCompanyDetails & "<TR><TD Colspan=3><Font Face=Verdana size=1 Color=Black>&nbsp;</FONT> </TD></TR>"
                    strCompanyDetails = strCompanyDetails & "<TR><TD Colspan=3 Align=Right><Font Face=Verdana size=1 Color=Black>Authorized Signatory</FONT> </TD>"
                    strCompanyDetails = strCompanyDetails & " </Table><P></P>"

                Catch ex As Exception

                End Try


                ' The write order sets the document order. strBody holds the page start and title,
                ' and strCompanyDetails holds every section built above.
                w.Write(strBody)
                w.Write(strCompanyDetails)
                w.Write(strVendor)
                w.Write(strEndHTML)

                '*****************************************************************
                ' Close the file
                '*****************************************************************
                w.Close()
                ' Closing the writer also closes the underlying stream. Calling Close on the
                ' stream again here and in Finally is allowed for .NET streams.
                f.Close()

                Dim frmReports1 As New frmReports()
                ' The file is fully written and closed before the viewer loads it from the same
                ' fixed path.
                frmReports1.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
                ' Show is modeless, so the function returns while the report window stays open.
                frmReports1.Show()


            Catch ex As Exception
                ' Catches file errors such as the report path being locked, along with the
                ' exceptions that escape the inner Try blocks.
                MsgBox(ex.Message, MsgBoxStyle.Critical, Form.ActiveForm.Text)
            Finally
                ' Runs on every exit path, including the Exit Function after a failed tax fetch,
                ' so the file handle is released.
                If f IsNot Nothing Then f.Close()
            End Try
        End If

    End Function

End Module
