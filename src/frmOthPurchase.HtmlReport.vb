' Builds a printable HTML purchase order for an "other" purchase and shows it in a report window.
' The method first asks the web service whether the order may be printed at all: when approval is
' on for the company, an unapproved order is refused. It then loads the order's print data set,
' the company's numbering settings, the user's mail id and the tax lines. It adds one HTML table
' after another to a single string, writes the string to Report.html under the common application
' data folder, and loads that file into a new frmReports browser control.
Imports System.Xml
Imports Target.WovenServ.WovenService
Imports TargetGlobal

Partial Public Class frmOthPurchase
    Inherits System.Windows.Forms.Form

#Region " HTML Report "

    ''' <summary>
    ''' Takes everything from the form's tags and controls: the company in lblCompany.Tag, the order
    ''' in txtPoNo.Tag, the vendor in txtVendor.Tag and the source in cboSource.Text. Most layout
    ''' sections sit in their own Try with an empty Catch. A failure there drops the rest of that
    ''' section only, and the later sections still render.
    ''' </summary>
    Private Sub htmlReport()
        Dim strSqlQry As String
        Dim xmlRecord As New Xml.XmlDocument
        Dim objWoven As New Target.WovenServ.WovenService
        Dim DsRpt As New DataSet
        Dim dsTrimTaxDet As New DataSet
        Dim objReport As frmReports
        Dim strRepName As String
        Dim objDR As DataRow
        Dim sw As IO.StreamWriter
        Dim blnUnit As Boolean
        Dim dblTotQty As Decimal
        Dim CompAddr() As String
        Dim vendaddr() As String
        Dim k As Integer
        Dim l As Integer

        Dim strPortCharges1 As String
        Dim strPortCharges2 As String
        Dim strPortCharges3 As String

        Dim mituser As DataSet
        Dim CurrentComp As String
        Dim dsPoTax As DataSet
        Dim chkconn As String
        Dim dtsTax As DataTable
        Dim Flag As Boolean
        Dim CompanyAddress As String
        Dim CurrentMailid As String
        Dim rptparid As String
        Dim strProdName As String
        Dim objWhere() As DataRow

        ' The wait cursor is reset on every early exit below, and again once the data is fetched.
        Me.Cursor = Cursors.WaitCursor

        Try

            ' Returns TrimApp and Approved for this company and order as XML. GetDataSet turns it
            ' into a DataSet.
            chkconn = objWoven.ExecuteQuery("select TrimApp,Approved from TblParameters P,TblTrimPurHdr H where H.CompanyId=P.CompanyId and P.CompanyId=" & Val(lblCompany.Tag) & " and PoNo=" & Val(txtPoNo.Tag)).OuterXml
            Dim cdataset As New XmlDocument
            DS = GetDataSet(chkconn)
            ' Only a TrimApp of "Y" enforces approval: an Approved value of "N" then stops the
            ' report. If no row comes back, Rows(0) throws, and the Catch below shows the message
            ' and exits.
            If DS.Tables(0).Rows(0).Item(0) = "Y" Then
                If DS.Tables(0).Rows(0).Item(1) = "N" Then
                    Me.Cursor = Cursors.Default
                    MsgBox("Purchase Order is Not Approved", MsgBoxStyle.Critical, Form.ActiveForm.Text)
                    Exit Sub
                End If
            End If

            ' OthPurPrint returns several tables, read by position below: 0 is the order header
            ' with the company fields, 1 is the vendor, 2 holds the item lines, 3 the conditions
            ' and 4 the users.
            strSqlQry = objWoven.OthPurPrint((Val(txtPoNo.Tag))).OuterXml

            xmlRecord = New Xml.XmlDocument

            xmlRecord.LoadXml(strSqlQry)
            DsRpt = GetDataSet(strSqlQry)

            ' Reads the company's numbering settings. TrimPoNoPrefix decides whether the order
            ' number is printed with TrimPoCode in front.
            strSqlQry = objWoven.ExecuteQuery("Select FabPoNoPrefix,TrimPoNoPrefix,FabPoCode,TrimPoCode from TBLPARAMETERS where Companyid=" & Val(lblCompany.Tag)).OuterXml
            dsTrimTaxDet = GetDataSet(strSqlQry)
            ' Trim before comparing, so a padded "Y " still sets Flag.
            If Trim(dsTrimTaxDet.Tables(0).Rows(0).Item("TrimPoNoPrefix")) = "Y" Then
                Flag = True
            Else
                Flag = False
            End If

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default


        dtsTax = New DataTable
        mituser = New DataSet
        ' Dir returns an empty string when the file is missing, so Len is zero and nothing is
        ' deleted. An old report is removed before a new one is written.
        If Len(Dir(Application.CommonAppDataPath & "\Report.html")) Then
            Kill(Application.CommonAppDataPath & "\Report.html")
        End If

        Try
            ' FileMode.Create would also truncate an existing file. Every run rewrites the same
            ' path, so only the latest report is kept.
            Dim objStream As New IO.FileStream(Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)
            sw = New IO.StreamWriter(objStream)

            Dim strBody As String = ""
            Dim strEmp As String = ""
            Dim srtVenTerm As String = ""

            strBody &= " <Html><Body>"
            Dim AIMGPath As New IO.FileInfo(Application.StartupPath & "\logo.bmp")
            If AIMGPath.Exists Then
                strBody &= "<IMG style=""Z-INDEX: 106; LEFT: 16px; POSITION: absolute; TOP: 16px"" " & _
                                  "height=45   isMap src = ""file:///" & Application.StartupPath & "\logo.bmp"" width=46>"
            End If
            strBody &= "<br><H4 Align=Center > <Font Face=Verdana> PURCHASE ORDER</Font></H4><br>"
            ' A table count that is not zero counts as True. The company block is built only when
            ' the print query returned tables.
            If DsRpt.Tables.Count Then
                objDR = DsRpt.Tables(0).Rows(0)
                'CompAddr Is Array Variable To Store Address Lines
                CompAddr = ReadAddress("company", Val(lblCompany.Tag))
                If CompAddr.Length > 0 Then
                    strEmp = strEmp & "<B>" & CompAddr(0) & "</B><BR>"
                    CurrentComp = CompAddr(0)
                End If
                If CompAddr.Length > 1 Then
                    For k = 1 To CompAddr.Length - 1

                        strEmp = strEmp & CompAddr(k)
                        ' Commas go between lines, never after the last one.
                        If Not k = CompAddr.Length - 1 Then strEmp = strEmp & ","
                        ' Adds a line break after every even index, so the remaining lines print
                        ' two to a row. For k=1, 0.5 differs from Floor(1)=1, so no break. For
                        ' k=2, 1 equals Floor(1.5)=1, so a break. For k=3, 1.5 differs from 2. For
                        ' k=4, 2 equals Floor(2.5)=2, so a break.
                        If k / 2 = Math.Floor((k + 1) / 2) Then
                            strEmp = strEmp & "<BR>"
                        End If
                    Next
                End If

                ' Keeps the address lines on their own, without the heading and tax details added
                ' next.
                CompanyAddress = strEmp
                strEmp = "Company :  <BR>" & strEmp
                strEmp = strEmp & "Fax : " & Trim(objDR.Item("Fax")) & "<BR>"
                strEmp = strEmp & " TNGST : " & Trim(objDR.Item("STAXNO")) & ",CST : " & Trim(objDR.Item("CTAXNO")) & ",AreaCode : " & Trim(objDR.Item("AreaCode")) & " <BR> "
                ' The PAN line shows only when PanNo has text. The TIN line always shows, even
                ' when it is empty.
                strEmp = strEmp & IIf(Trim(objDR.Item("PanNo")).Length > 0, " PanNo :" & Trim(objDR.Item("PanNo")) & " <BR> ", " ") & "TIN No:" & Trim(objDR.Item("STINNO")) & " <BR> "

                ' Looks up the mail id of the logged-in user, not of the company or the vendor.
                strSqlQry = objWoven.ExecuteQuery("select mailid from tblusermst where userid = " & gblUserId).OuterXml
                mituser = GetDataSet(strSqlQry)
                If mituser.Tables.Count > 0 Then
                    ' With no user row the email line is skipped and CurrentMailid stays unset.
                    If Val(mituser.Tables(0).Rows.Count) <> 0 Then
                        strEmp = strEmp & " EmailId : " & mituser.Tables(0).Rows(0).Item("MailId")
                        CurrentMailid = Trim(mituser.Tables(0).Rows(0).Item("MailId"))
                    End If
                End If
                objDR = Nothing
            End If

            'venaddr Is Array Variable To Store Address Lines
            If DsRpt.Tables.Count Then
                ' The vendor block needs table 1 to exist whenever table 0 does. A missing table 1
                ' throws to the outer Catch, which ends the whole report.
                objDR = DsRpt.Tables(1).Rows(0)
                srtVenTerm = srtVenTerm & " Supplier : <BR>"
                vendaddr = ReadAddress("agent", Val(txtVendor.Tag))
                If vendaddr.Length > 0 Then
                    srtVenTerm = srtVenTerm & "<B>" & vendaddr(0) & "</B><BR>"
                End If
                If vendaddr.Length > 1 Then
                    For l = 1 To vendaddr.Length - 1
                        srtVenTerm = srtVenTerm & vendaddr(l)
                        If Not l = vendaddr.Length - 1 Then srtVenTerm = srtVenTerm & ","
                        ' Uses the same even-index break rule as the company address, so vendor
                        ' lines also print two to a row.
                        If l / 2 = Math.Floor((l + 1) / 2) Then
                            srtVenTerm = srtVenTerm & "<BR>"
                        End If
                    Next
                End If
                objDR = Nothing
            End If

            Try
                'Table 1 start here
                If DsRpt.Tables.Count Then
                    ' The header table keeps the company block on the left with rowspan 7. Order
                    ' number, type, date, delivery, terms and dispatch fill the columns on the
                    ' right.
                    objDR = DsRpt.Tables(0).Rows(0)
                    '---------- Row1 Starts --------
                    strBody = strBody & "<TABLE border=1 bordercolorlight=gray bordercolordark=white cellspacing = 0 height =5>"
                    strBody = strBody & "<TR><TD Width=400 Rowspan=7 Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(strEmp) & " </FONT> </TD> "
                    strBody = strBody & "<TD Width=75><Font Face=Verdana size=1 color=Black>OrderNo</FONT> </TD> "
                    strBody = strBody & "<TD Width=75><Font Face=Verdana size=1 color=Black>Type</FONT> </TD> "
                    strBody = strBody & "<TD Width=150><Font Face=Verdana size=1 color=Black>Dated</FONT> </TD><TR> "

                    ' With Flag set, the number prints as code/number. A TrimPoCode of "OP" and a
                    ' PurNO of 125 give "OP/125".
                    If Flag Then
                        strBody = strBody & "<TD Width=75><Font Face=Verdana size=1 color=Black><B>" & Trim(dsTrimTaxDet.Tables(0).Rows(0).Item("TrimPoCode")) & "/" & Trim(objDR.Item("PurNO")) & "</B></FONT> </TD> "
                    Else
                        strBody = strBody & "<TD Width=75><Font Face=Verdana size=1 color=Black><B>" & Trim(objDR.Item("PurNO")) & "</B></FONT> </TD> "
                    End If
                    ' The bare PurNO is kept for the report name, without the prefix.
                    rptparid = Trim(objDR.Item("PurNO"))

                    strBody = strBody & "<TD Width=75><Font Face=Verdana size=1 color=Black>Others</FONT> </TD> "
                    ' CDate throws on a value that is not a date. The empty Catch then drops the
                    ' rest of this header table, but the item table still follows.
                    strBody = strBody & "<TD Width=150> <Font Fce=Verdana size=1 Color=Black>" & CDate(Trim(objDR.Item("POdt"))) & " </FONT> </TD></TR>"

                    strBody = strBody & "<TD Width=150 ColsPan=2><Font Face=Verdana size=1 color=Black >Del. Date</FONT> </TD> "
                    strBody = strBody & "<TD Width=150><Font Face=Verdana size=1 color=Black>Price Terms</FONT> </TD></TR><TR> "

                    strBody = strBody & "<TD Width=150 ColsPan=2 rowspan = 2> <Font Fce=Verdana size=1 Color=Black >" & CDate(Trim(objDR.Item("Deldt"))) & " </FONT> </TD>"
                    strBody = strBody & "<TD Width=150 > <Font Fce=Verdana size=1 Color=Black>&nbsp;" & Trim(objDR.Item("Fship")) & "</FONT> </TD></TR>"
                    strBody = strBody & "<TR><TD Width=150> <Font Face=Verdana size=1 Color=Black>&nbsp;Payment Terms : " & Trim(objDR.Item("FTerms")) & "</FONT> </TD></TR>"

                    strBody = strBody & "<TD Width=150 ColsPan=2><Font Face=Verdana size=1 color=Black Colspan=2>Despatch through</FONT> </TD> "
                    strBody = strBody & "<TD Width=150><Font Face=Verdana size=1 color=Black>Mode of Payment : </FONT> </TD></TR><TR> "
                    strBody = strBody & "<TD Width=150 ColsPan=2> <Font Fce=Verdana size=1 Color=Black ColsPan=2>" & Trim(objDR.Item("FMode")) & "&nbsp;</FONT> </TD>"
                    strBody = strBody & "<TD Width=150> <Font Fce=Verdana size=1 Color=Black>" & Trim(objDR.Item("FPMTBy")) & "&nbsp;</FONT> </TD></TR>"

                    '---------- Row1 Ends --------
                    strBody = strBody & "<TR Width=400> <TD Rowspan=2> <Font Face=Verdana size=1 color=Black>" & Trim(srtVenTerm) & " </FONT> </TD> "
                    strBody = strBody & "<TD ColsPan=3 Width=300><Font Face=Verdana size=1 color=Black >Special Instructions</FONT> </TD></TR> "
                    ' The special instructions come from BDetails in the header row. The trailing
                    ' nbsp keeps the cell visible when the field is empty.
                    strBody = strBody & "<TD Colspan=3 Width=300> <Font Face=Verdana size=1 color=Black>" & Trim(DsRpt.Tables(0).Rows(0).Item("BDetails")) & " &nbsp;</FONT> </TD></TR>"

                    strBody = strBody & " </Table><P></P>"
                    objDR = Nothing
                End If
            Catch ex As Exception
            End Try

            Try
                '----- Row 2 --------
                strBody = strBody & "<TABLE border=0 bordercolorlight=gray bordercolordark=white cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                strBody = strBody & "<TR><TD colspan = 8><Font Face=Verdana size=1 color=Black>Dear Sir/Madam, </FONT> </TD></TR>"
                strBody = strBody & "<TR><TD colspan = 8><Font Face=Verdana size=1 color=Black>Please arrange to supply the following materials as per details given below: </FONT> </TD></TR>"
                strBody = strBody & "<tr><td colspan = 8> &nbsp;</td></tr>"

                ' The shipment row appears only for imported orders. The compare is
                ' case-insensitive because of LCase and Trim.
                If LCase(Trim(DsRpt.Tables(0).Rows(0).Item("Source"))) = "imported" Then
                    strBody = strBody & "<TR>"
                    strBody = strBody & "<TD nowrap width = 10%><Font Face=Verdana size=1 color=Black><b>Partial Shipment : </b></font></td><TD align = left width = 15%><Font Face=Verdana size=1 color=Black>" & Trim(DsRpt.Tables(0).Rows(0).Item("PartShip")) & " </font></td>"
                    strBody = strBody & "<TD nowrap width = 10%><Font Face=Verdana size=1 color=Black><b>Tran Shipment : </b></font></td><TD align = left width = 15%><Font Face=Verdana size=1 color=Black>" & Trim(DsRpt.Tables(0).Rows(0).Item("TranShip")) & " </font></td>"
                    strBody = strBody & "<TD nowrap width = 10%><Font Face=Verdana size=1 color=Black><b>Test Report : </b></font></td><TD align = left width = 5%><Font Face=Verdana size=1 color=Black>" & Trim(DsRpt.Tables(0).Rows(0).Item("TestRpt")) & " </font></td>"
                    ' The ETD cells are left out when the value equals the text "01/01/1900". The
                    ' closing tags are still appended.
                    strBody = strBody & IIf(Trim(DsRpt.Tables(0).Rows(0).Item("ExpTD")) = "01/01/1900", "", "<TD nowrap width = 7% ><Font Face=Verdana size=1 color=Black><b>ETD : </b></td><TD nowrap width = 10% ><Font Face=Verdana size=1 color=Black>" & Trim(DsRpt.Tables(0).Rows(0).Item("ExpTD"))) & "</font></td>"
                    ' ETA follows the same rule as ETD. This line also closes the row.
                    strBody = strBody & IIf(Trim(DsRpt.Tables(0).Rows(0).Item("ExpTA")) = "01/01/1900", "", "<TD nowrap width = 7%><Font Face=Verdana size=1 color=Black><b>ETA : </b></td><TD nowrap width = 10% ><Font Face=Verdana size=1 color=Black>" & Trim(DsRpt.Tables(0).Rows(0).Item("ExpTA"))) & "</font></td></tr>"
                End If

                strBody = strBody & " </Table><P></P>"
            Catch ex As Exception
            End Try

            Try
                strBody = strBody & "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                '----- Row 2 --------
                strBody = strBody & "<TR><TD Align=Center><Font Face=Verdana size=1 color=Black><B>S.No</B></FONT> </TD>"
                strBody = strBody & "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>Item Code</B></FONT></TD>"
                strBody = strBody & "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>Description</B></FONT></TD>"
                strBody = strBody & "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>Qty</B></FONT></TD>"
                strBody = strBody & "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>Rate</B></FONT></TD>"
                strBody = strBody & "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>Unit</B></FONT></TD>"
                strBody = strBody & "<TD Align=Center><Font Face=Verdana size=1 color=Black><B>Amount</B></FONT></TD>"
                ' Writes one row per item line, numbered from 1. Quantities are summed into
                ' dblTotQty for the total row.
                For n As Long = 0 To DsRpt.Tables(2).Rows.Count - 1
                    Dim strItem As DataRow
                    strItem = DsRpt.Tables(2).Rows(n)
                    ' The unit of the first item line is the reference. Any line with a different
                    ' unit sets blnUnit.
                    Dim strUnit As String = Trim(DsRpt.Tables(2).Rows(0).Item("Unit"))

                    strBody = strBody & "<TR> <TD><Font Face=Verdana size=1 Color=Black>" & Val(n + 1) & "&nbsp;</FONT> </TD>"
                    strBody = strBody & " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & Trim(strItem.Item("TrimID")) & "&nbsp;</FONT> </TD>"
                    strBody = strBody & " <TD Width=200><Font Face=Verdana size=1 Color=Black>" & Trim(strItem.Item("ItemDesc")) & "&nbsp;</FONT> </TD>"
                    strBody = strBody & " <TD Align=Right width=50><Font Face=Verdana size=1 Color=Black>" & Val(strItem.Item("nQty")) & "&nbsp;</FONT> </TD>"
                    dblTotQty = dblTotQty + Val(strItem.Item("nQty"))

                    ' Rates print with three decimals and amounts with two. Val turns a
                    ' non-numeric value into 0 rather than throwing.
                    strBody = strBody & " <TD Align=Right width =50><Font Face=Verdana size=1 Color=Black>" & Format(Val(strItem.Item("nRate")), "#0.000") & "&nbsp;</FONT> </TD>"
                    strBody = strBody & " <TD Width=50><Font Face=Verdana size=1 Color=Black>" & Trim(strItem.Item("Unit")) & "&nbsp;</FONT> </TD>"
                    If strUnit <> Trim(strItem.Item("Unit")) Then blnUnit = True
                    strBody = strBody & " <TD Align=Right width=100><Font Face=Verdana size=1 Color=Black>" & Format(Val(strItem.Item("Amount")), "#0.00") & "&nbsp;</FONT> </TD></TR>"
                    strItem = Nothing
                Next
                strBody = strBody & " <TD Colspan=2><Font Face=Verdana size=1 Color=Black>" & Trim("") & "&nbsp;</FONT> </TD>"
                strBody = strBody & " <TD><Font Face=Verdana size=1 Color=Black><B>Total</B></FONT> </TD>"
                ' The total quantity prints only when every line shares the first line's unit.
                ' Units of Nos, Nos and Kg leave the total cell blank, since adding mixed units
                ' means nothing.
                If Not blnUnit Then
                    strBody = strBody & " <TD Align=Right><Font Face=Verdana size=1 Color=Black><B>" & Format(dblTotQty, "#0.00") & " </B></FONT> </TD>"
                Else
                    strBody = strBody & " <TD><Font Face=Verdana size=1 Color=Black><B>" & Trim("") & "&nbsp;</B></FONT> </TD>"
                End If
                strBody = strBody & " <TD><Font Face=Verdana size=1 Color=Black><B>" & Trim("") & "&nbsp;</B></FONT> </TD>"
                strBody = strBody & " <TD><Font Face=Verdana size=1 Color=Black><B>" & Trim("") & "&nbsp;</B></FONT> </TD>"
                ' The grand total comes from the header's Totamt, prefixed by the currency code.
                ' It is not the sum of the printed amounts.
                strBody = strBody & " <TD Align=Right><Font Face=Verdana size=1 Color=Black><B>" & Trim(DsRpt.Tables(0).Rows(0).Item("Curr")) & " " & Format(Val(DsRpt.Tables(0).Rows(0).Item("Totamt")), "#0.00") & " </B></FONT> </TD></TR>"

                '----------Row 2 Ends Here-----
                Try
                    Dim objPoTax As New Target.WovenServ.WovenService
                    ' Loads the tax lines with a separate service call. If this fails, the writer
                    ' is closed and the method exits without showing any report.
                    strSqlQry = objPoTax.PoTaxDetRet(Val(txtPoNo.Tag)).OuterXml
                    Dim xmlDoc As New Xml.XmlDocument
                    dsPoTax = GetDataSet(strSqlQry)
                Catch ex As Exception
                    Form.ActiveForm.Cursor = Cursors.Default
                    sw.Close()
                    MsgBox(ex.Message, MsgBoxStyle.Critical, Form.ActiveForm.Text)
                    Exit Sub
                End Try
                Try
                    ' Tax Details
                    If dsPoTax.Tables(0).Rows.Count > 0 Then
                        For j As Int32 = 0 To dsPoTax.Tables(0).Rows.Count - 1
                            Dim objRw As DataRow = dsPoTax.Tables(0).Rows(j)
                            strBody = strBody & " <TR><TD Colspan=5 Align=Right><Font Face=Verdana size=1 Color=Black>" & Trim(objRw.Item("TaxName1")) & "</FONT> </TD>"
                            strBody = strBody & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(objRw.Item("TaxPer1")), "#0.00") & "</FONT> </TD>"
                            strBody = strBody & " <TD  Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(objRw.Item("TaxAmt1")), "#0.00") & "</FONT> </TD></TR>"

                            If Val(objRw.Item("TaxAmt2")) <> 0 Then
                                strBody = strBody & " <TR><TD Colspan=5 Align=Right><Font Face=Verdana size=1 Color=Black>" & Trim(objRw.Item("TaxName2")) & "</FONT> </TD>"
                                strBody = strBody & " <TD  Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(objRw.Item("TaxPer2")), "#0.00") & "</FONT> </TD>"
                                strBody = strBody & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(objRw.Item("TaxAmt2")), "#0.00") & "</FONT> </TD></TR>"
                            End If
                            objRw = Nothing

                        Next
                    End If
                Catch ex As Exception
                End Try
                strBody = strBody & " <TR><TD Colspan=5><Font Face=Verdana size=1 Color=Black>&nbsp;</FONT> </TD>"
                strBody = strBody & " <TD><Font Face=Verdana size=1 Color=Black><B>NetAmt.</B></FONT> </TD>"
                ' The net amount also comes from the header row, after the tax lines.
                strBody = strBody & " <TD Align=Right><Font Face=Verdana size=1 Color=Black><B>" & Format(Val(DsRpt.Tables(0).Rows(0).Item("Netamt")), "#0.00") & " </B></FONT> </TD></TR>"
                strBody = strBody & " </Table><P></P>"
            Catch ex As Exception
            End Try

            ' Format returns text rounded to two places, and assigning it to a Double parses it
            ' back. 1234.567 becomes "1234.57", then 1234.57. That value is then written out in
            ' words.
            Dim dblNetAmt As Double = Format(Val(DsRpt.Tables(0).Rows(0).Item("Netamt")), "#0.00")
            Try
                ' ------ Row3 -------
                strBody = strBody & "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                ' Currencies other than INR use the default wording from RupeeInWord, with any
                ' "Paise" in the text replaced by "Cents". INR passes "Rupees" explicitly.
                If UCase(Trim(DsRpt.Tables(0).Rows(0).Item("Curr"))) <> "INR" Then
                    strBody = strBody & "<TR><TD><Font Face=Verdana size=1 color=Black>" & RupeeInWord(Val(dblNetAmt)).Replace("Paise", "Cents") & " </FONT> </TD></TR>"
                Else
                    strBody = strBody & "<TR><TD><Font Face=Verdana size=1 color=Black>" & RupeeInWord(Val(dblNetAmt), "Rupees") & " </FONT> </TD></TR>"
                End If

                strBody = strBody & "<TD><Font Face=Verdana size=1 color=Black>Remarks : " & Trim(DsRpt.Tables(0).Rows(0).Item("Remarks")) & "</FONT> </TD></TR>"
                strBody = strBody & " </Table><P></P>"
            Catch ex As Exception
            End Try

            Try
                ' Conditions print only when a fourth table exists, has rows and has CONDITIONS as
                ' its first column. This keeps another table at position 3 from being read as
                ' conditions.
                If DsRpt.Tables.Count > 3 Then
                    If DsRpt.Tables(3).Rows.Count Then
                        If UCase(DsRpt.Tables(3).Columns(0).ColumnName) = "CONDITIONS" Then
                            ' Local orders take the rows marked OL and all others take OI. Like
                            ' with no wildcard matches only the exact text, just as equality
                            ' would.
                            If cboSource.Text = "Local" Then
                                objWhere = DsRpt.Tables(3).Select(" Ind = 'OL'")
                            Else
                                objWhere = DsRpt.Tables(3).Select(" Ind Like 'OI'")
                            End If
                            ' When no condition fits the source, the whole Terms and Conditions
                            ' table is left out.
                            If Not (objWhere.Length = 0) Then
                                strBody = strBody & "<TABLE border=0 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                                strBody = strBody & "<TR><TD><Font Face=Verdana size=1 color=Black>Terms and Conditions:</FONT> </TD></TR>"
                                strBody = strBody & "<TR><TD><Font Face=Verdana size=1 color=Black>" & Trim("") & "</FONT> </TD></TR>"

                                For j As Int32 = 0 To objWhere.Length - 1
                                    ' Conditions are numbered from 1 in the order Select returns
                                    ' them.
                                    strBody = strBody & "<TR><TD><Font Face=Verdana size=1 color=Black>" & Val(j + 1) & "." & Trim(objWhere(j).Item("Conditions")) & "&nbsp;</FONT> </TD></TR>"
                                Next
                                strBody = strBody & "</TABLE><P></P>"
                            End If
                        End If
                    End If
                End If
            Catch ex As Exception
            End Try

            Try
                strBody = strBody & "<TABLE border=0 cellspacing = 0  Width=400  bordercolordark=white bordercolorlight=gray>"
                strBody = strBody & "<TR><TD><Font Face=Verdana size=1 color=Black>Goods to be Delivered : </FONT> </TD></TR>"
                ' The delivery address comes straight from DeliveryTo in the header row.
                strBody = strBody & "<TR><TD><Font Face=Verdana size=1 color=Black>" & Trim(DsRpt.Tables(0).Rows(0).Item("DeliveryTo")) & "</FONT> </TD></TR>"
                strBody = strBody & " </Table><P></P>"
            Catch ex As Exception
            End Try

            Try
                strBody = strBody & "<TABLE border=0 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                Try
                    'Prepared by 
                    If DsRpt.Tables(4).Rows.Count > 0 Then
                        strBody = strBody & "<TR><TD Colspan=2 Align=Left><Font Face=Verdana size=1 Color=Black>Prepared by   : " & Trim(DsRpt.Tables(4).Rows(0).Item("UserName")) & "</FONT> </TD>"
                        If DsRpt.Tables(4).Rows.Count > 1 Then
                            strBody = strBody & "<TD Align=Right><Font Face=Verdana size=1 Color=Black>Approved by   : " & Trim(DsRpt.Tables(4).Rows(1).Item("UserName")) & "</FONT> </TD></TR>"
                        Else
                            strBody = strBody & "<TD Align=Right><Font Face=Verdana size=1 Color=Black>Approved by   : &nbsp;</FONT> </TD></TR>"
                        End If
                    End If
                Catch ex As Exception
                End Try

                strBody = strBody & "<TR><TD Align=Center><Font Face=Verdana size=1 color=Black>Purchase Incharge</FONT> </TD>"
                strBody = strBody & "<TD Align=Center><Font Face=Verdana size=1 color=Black>Suppliers Confirmation</FONT> </TD>"
                ' CurrentComp is the first company address line from above. It stays empty when no
                ' address was read.
                strBody = strBody & "<TD Align=Right><Font Face=Verdana size=1 color=Black><B>For " & Trim(CurrentComp) & " </B></FONT> </TD></TR>"
                strBody = strBody & "<TR><TD Colspan=3><Font Face=Verdana size=1 Color=Black>" & Trim("") & "&nbsp;</FONT> </TD></TR>"
                strBody = strBody & "<TR><TD Colspan=3 Align=Right><Font Face=Verdana size=1 Color=Black>Authorized Signatory</FONT> </TD>"
                strBody = strBody & " </Table><P></P>"
            Catch ex As Exception
            End Try

            ' Everything is written in one go. An error in any earlier section leaves the file
            ' without the sections that failed, but still complete enough to open.
            sw.Write(strBody)
            sw.Write(strPortCharges1)
            sw.Write(strPortCharges2)
            sw.Write(strPortCharges3)
            ' Both the writer and the stream are closed before the browser loads the file, so the
            ' whole content is flushed to disk first.
            sw.Close()
            objStream.Close()
            strRepName = "Other Pono :" & rptparid & "-Item :" & strProdName & "-Co :" & gblCompDet.Company
            objReport = New frmReports
            ' The report window reads the file back from disk rather than taking the string. The
            ' path must match the one written above.
            objReport.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            objReport.Show()

        Catch ex As Exception
            ' On any other failure the writer is closed if it was created, the cursor is reset and
            ' the error is shown. No report window opens.
            If sw IsNot Nothing Then sw.Close()
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

    End Sub
#End Region
End Class
