' Builds a printable garment costing sheet as an HTML file and opens it in a report window.
' CostingPrint fetches the costing as XML and its sample photo from two WovenService instances. It
' turns the XML into a DataSet whose first five tables supply the header, fabric, trim, process
' and amendment data, and writes the photo to a fixed JPEG in the temp folder that the page links
' to. Each section is built in its own string, then written in a set order to Report.html under
' the common application data folder, which frmReports displays. EncodeCell trims and HTML-encodes
' the text fields placed in cells.
Imports EnquiryApproval.ClsMain.Enumerations
Imports System.IO
Imports EnquiryApproval.ClsMain
Imports System.Data.SqlClient

Imports System.Drawing.Image
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Partial Public Class frmReq
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Produces the sheet for costing lngCostNo. lngAmendNo defaults to 0, which lets the amendment
    ''' number stored in table 4 be used instead. The method returns nothing. Its result is either
    ''' Report.html opened in a new frmReports window, or a message box when the data cannot be
    ''' fetched or the file cannot be created.
    ''' </summary>
    Public Sub CostingPrint(ByVal lngCostNo As Integer, Optional ByVal lngAmendNo As Integer = 0)
        Dim strReqString As String
        Dim intCon As ADODB.Connection
        Dim strCon As String
        Dim WP As System.Xml.XmlDocument = New System.Xml.XmlDocument()
        ' objREQ supplies the costing XML and objCostI supplies the photo. Both are created here
        ' and used only in the first Try below.
        Dim objREQ As Target.WovenServ.WovenService = New Target.WovenServ.WovenService()
        Dim objCostI As Target.WovenServ.WovenService = New WovenServ.WovenService


        Dim rstHTML As DataSet = New DataSet
        Dim rstImage As New DataSet
        Dim intCtr As Long
        Dim strSampPic As String
        Dim strFileName As String
        Dim dblMisc As Double

        ' The wait cursor stays on during the service calls. Every early Exit Sub below sets it
        ' back to Default first.
        Cursor = Cursors.WaitCursor

        strSampPic = "select SampPic from TblCosthdr  where CostNo=" & Val(lngCostNo)
        Dim oSSamp As System.IO.FileStream
        Try
            ' Both service calls share one Try. If either one fails, the message is shown and the
            ' method ends before any temp or report file is touched.
            strReqString = objREQ.CostPrintRet(Val(lngCostNo), Val(lngAmendNo)).OuterXml
            rstImage = objCostI.CostingPhotoRetrive(Val(lngCostNo))



        Catch Exp As Exception
            Cursor = Cursors.Default
            MsgBox(Exp.Message, MsgBoxStyle.Critical, Text)
            Exit Sub
        End Try

        ' The XML text and a file name from modCommon.CreateFileName are handed to
        ' modCommon.GetDataSet, which returns the DataSet that every section below reads from.
        strFileName = modCommon.CreateFileName("EnquiryREt")
        rstHTML = modCommon.GetDataSet(strReqString, strFileName)
        ' The code below indexes Tables(0) through Tables(4) directly, so fewer than five tables
        ' ends the print here. An existing table can still be empty, and Rows(0) on it throws into
        ' the outer Catch at the end.
        If rstHTML.Tables.Count < 5 Then
            MsgBox("Records not Found", MsgBoxStyle.Information, Text)
            Cursor = Cursors.Default
            Exit Sub
        End If
        Cursor = Cursors.Default
        Dim CostNo As Long
        Dim showdate As New Date
        Try

            ' The photo path is fixed and shared by every call. The page later decides on the IMG
            ' tag only by whether that file exists. So each branch that finds no usable photo
            ' deletes the file, so that a photo left by an earlier costing is not shown on this
            ' one.
            If rstImage.Tables.Count > 0 Then
                If rstImage.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(rstImage.Tables(0).Rows(0)("SampPic")) Then
                    ' Val of the byte array's length treats a payload of 10 bytes or fewer as no
                    ' photo. An 8-byte value, for example, goes to the delete branch.
                    If Val(rstImage.Tables(0).Rows(0)("SampPic").length) > 10 Then


                        Dim photo_aray() As Byte

                        photo_aray = CType((rstImage.Tables(0).Rows(0)("SampPic")), Byte())
                        Dim ms As New MemoryStream(photo_aray)

                        ' The bytes are decoded into the form-level TempImg and saved again to the
                        ' temp path. The MemoryStream is disposed only after Save, because an
                        ' image loaded from a stream reads from it for as long as the image lives.
                        TempImg = Image.FromStream(ms)

                        TempImg.Save(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
                        TempImg.Dispose()
                        ms.Dispose()


                    Else
                        If File.Exists(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg")) Then
                            File.Delete(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
                        End If
                    End If

                Else
                    If File.Exists(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg")) Then
                        File.Delete(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
                    End If
                End If
            Else
                If File.Exists(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg")) Then
                    File.Delete(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
                End If
            End If

        Catch exF As Exception
            MsgBox(exF.Message, MsgBoxStyle.Critical, Text)
        End Try

        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
        End Try
        Try
            ' Any existing report is removed and the file is created again. Errors here are
            ' shown and end the print before anything is written.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then
                Kill(Application.CommonAppDataPath & "\Report.html")
            End If
            oSSamp = New FileStream((Application.CommonAppDataPath & "\Report.html"), FileMode.Create)
        Catch excH As Exception
            Cursor = Cursors.Default
            MsgBox(excH.Message, MsgBoxStyle.Critical, Text)
            Exit Sub
        End Try
        Try
            ' Example: if table 4 holds AmendNo 2 and the caller passed 0, CostNo becomes 2 and
            ' showdate takes AmendDt. If the caller passed 3, CostNo becomes 3. When the stored
            ' AmendNo is 0, both keep their defaults whatever was passed. An empty table 4 makes
            ' Rows(0) throw, and the outer Catch deletes the report.
            If Val(rstHTML.Tables(4).Rows(0)("AmendNo")) <> 0 Then
                If Val(lngAmendNo) = 0 Then
                    If Val(rstHTML.Tables(4).Rows(0)("AmendNo")) <> 0 Then
                        CostNo = rstHTML.Tables(4).Rows(0)("AmendNo")
                        showdate = rstHTML.Tables(4).Rows(0)("AmendDt")
                    End If
                Else
                    CostNo = lngAmendNo
                End If
            End If
            ' Every section is built fully in memory and written only at the end, so the file gets
            ' content only once all strings are done. Strings never assigned are Nothing, which VB
            ' concatenation and Write treat as empty.
            Dim st As New StreamWriter(oSSamp)
            Dim strBody As String
            Dim strHead As String
            Dim strHead1 As String
            Dim strHead2 As String
            Dim strHead3 As String
            Dim strHead4 As String
            Dim strHead5 As String
            Dim strHtml As String
            Dim strFoot As String

            strHtml &= " <Html><Body>"
            strHtml &= "<H4 Align=Center > <Font Face=Verdana> Garment Costing Sheet</Font></H4>"
            Dim fil As FileInfo

            ' This existence check is the only link between the photo step above and the page.
            fil = New FileInfo(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
            If fil.Exists Then
                ' The image is absolutely positioned at 470px by 75px, so it sits over the right
                ' side of the header table even though it is written after that table. Its src is
                ' the local temp path, so the photo appears only while that file still exists when
                ' frmReports loads the page.
                strBody &= "<IMG style=""Z-INDEX: 106; LEFT: 470px; POSITION: absolute; TOP: 75px"" height=170   isMap src = """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg") & """ width=200>"
            End If
            strBody &= "<table width = 600 >"
            strBody &= "<tr>"
            strBody &= "<td> </td></tr>"
            strBody &= "</table>"
            ' After the five-table check this is always true. strBody, with the photo tag and
            ' spacer table, joins the page only through this block.
            If rstHTML.Tables.Count <> 0 Then
                Dim rstStyle As DataRow
                rstStyle = rstHTML.Tables(0).Rows(0)
                strHead &= "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                strHead &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Buyer </FONT> </TD> "
                strHead &= " <TD ColSpan=3> <Font Face=Verdana size=1> " & EncodeCell(txtBuyer.Text) & " &nbsp;</FONT> </TD> "
                strHead &= "<TD> <Font Face=Verdana size=1 Color=Black>Cost No/Date </FONT> </TD>"
                ' The number shown comes from the form's txtReqNo text through Val, not from
                ' lngCostNo. CDate on a null CostDt throws into the outer Catch.
                strHead &= " <TD colspan = 2> <Font Face=Verdana size=1> " & Val(txtReqNo.Text) & "-" & CDate(rstStyle("CostDt")).ToShortDateString() & "&nbsp;</FONT> </TD> </TR>"
                strHead &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>StyleNo/ArtNo </FONT> </TD> "
                strHead &= " <TD ColSpan=3> <Font Face=Verdana size=1> " & EncodeCell(rstStyle("Style")) & " &nbsp;</FONT> </TD> "
                strHead &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Garments </FONT> </TD> "
                strHead &= " <TD ColSpan=3> <Font Face=Verdana size=1> " & EncodeCell(rstStyle("Garment")) & " &nbsp;</FONT> </TD> "
                strHead &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Season </FONT> </TD> "
                strHead &= " <TD ColSpan=3> <Font Face=Verdana size=1> " & EncodeCell(rstStyle("Season")) & " &nbsp;</FONT> </TD> "
                strHead &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Division </FONT> </TD> "
                strHead &= " <TD ColSpan=3> <Font Face=Verdana size=1> " & EncodeCell(rstStyle("Style")) & " &nbsp;</FONT> </TD> "
                strHead &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>ApproxQty </FONT> </TD> "
                ' AppxQty is formatted with "#0.00", so 1200 prints as "1200.00" followed by the
                ' encoded QtyUnit.
                strHead &= " <TD> <Font Face=Verdana size=1> " & Format(Val(rstStyle("AppxQty")), "#0.00") & " " & EncodeCell(rstStyle("QtyUnit")) & " &nbsp;</FONT> </TD> "
                strHead &= "<TD> <Font Face=Verdana size=1 Color=Black>SIze Range </FONT> </TD>"
                strHead &= " <TD> <Font Face=Verdana size=1> " & EncodeCell(rstStyle("Season")) & " &nbsp;</FONT> </TD> "
                strHead &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Size Range </FONT> </TD> "
                strHead &= " <TD> <Font Face=Verdana size=1> " & Format(Val(rstStyle("AppxQty")), "#0.00") & " " & EncodeCell(rstStyle("QtyUnit")) & " &nbsp;</FONT> </TD> "
                strHead &= "<TD > <Font Face=Verdana size=1 Color=Black>Cost Size </FONT> </TD>"
                strHead &= " <TD> <Font Face=Verdana size=1> " & EncodeCell(rstStyle("Label")) & " &nbsp;</FONT> </TD> "
                strHead &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Packing </FONT> </TD> "
                strHead &= " <TD ColSpan=3> <Font Face=Verdana size=1> " & EncodeCell(rstStyle("Remarks")) & " &nbsp;</FONT> </TD> "

                strHead &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Status </FONT> </TD> "
                strHead &= " <TD colspan = 3> <Font Face=Verdana size=1> <b>"
                ' Trim lets a padded code such as "P " still match. Any code other than P, Y or N
                ' leaves the bold Status cell empty, but the closing tags are still written.
                Select Case Trim(rstStyle("Status"))
                    Case "P"
                        strHead &= "PipeLine"
                    Case "Y"
                        strHead &= "Confirmed"
                    Case "N"
                        strHead &= "Dropped"
                End Select
                strHead &= "&nbsp;</b></FONT> </TD> </TR>"
                strHead &= " </Table><P></P>"
                rstStyle = Nothing

                strHead &= strBody
            End If

            ' Each detail section has its own Catch. If a row fails, its message is shown, the
            ' section keeps the HTML appended so far and the rest of the sheet is still produced.
            Try
                ' The whole fabric section depends on the first row alone. If row 0 has Cons 0, or
                ' text that Val reads as 0, nothing is printed even when later rows carry values.
                If rstHTML.Tables(1).Rows.Count > 0 Then
                    If Val(rstHTML.Tables(1).Rows(0)("Cons")) <> 0 Then
                        strHead1 &= "<H6><U>FABRIC DETAILS </U><H6>"
                        strHead1 &= "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                        strHead1 &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black><B>Fabric Desc</B> </FONT> </TD> "
                        strHead1 &= "<TD> <Font Face=Verdana size=1 Color=Black><B>Color</B></FONT> </TD>"
                        strHead1 &= "<TD> <Font Face=Verdana size=1 Color=Black><B>Width</B></FONT> </TD>"
                        strHead1 &= "<TD> <Font Face=Verdana size=1 Color=Black><B>Position</B></FONT> </TD>"
                        strHead1 &= "<TD> <Font Face=Verdana size=1 Color=Black><B>Cons</B></FONT> </TD>"
                        strHead1 &= "<TD> <Font Face=Verdana size=1 Color=Black><B>Unit</B></FONT> </TD>"
                        strHead1 &= "<TD> <Font Face=Verdana size=1 Color=Black><B>Cost/Meter</B></FONT> </TD>"
                        strHead1 &= "<TD> <Font Face=Verdana size=1 Color=Black><B>Amount</B></FONT> </TD>"
                        strHead1 &= "<TD> <Font Face=Verdana size=1 Color=Black><B>Source</B></FONT> </TD>"
                        strHead1 &= "<TD> <Font Face=Verdana size=1 Color=Black><B>PTrms</B></FONT> </TD></TR>"
                        Dim rstSup As DataRow
                        For intCtr = 0 To rstHTML.Tables(1).Rows.Count - 1
                            rstSup = rstHTML.Tables(1).Rows(intCtr)
                            ' Each fabric item writes two table rows. The second holds CntCns and
                            ' Remarks, spanning 9 columns so that with its label it matches the 10
                            ' header columns.
                            strHead1 &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD><Font Face=Verdana size=1 Color=Black>" & EncodeCell(rstSup("Content")) & "/" & EncodeCell(rstSup("Description")) & "&nbsp;</FONT> </TD>"
                            strHead1 &= " <TD><Font Face=Verdana size=1 Color=Black>" & EncodeCell(rstSup("Color")) & "&nbsp;</FONT> </TD>"
                            strHead1 &= " <TD><Font Face=Verdana size=1 Color=Black>" & EncodeCell(rstSup("Width")) & "&nbsp;</FONT> </TD>"
                            strHead1 &= " <TD><Font Face=Verdana size=1 Color=Black>" & EncodeCell(rstSup("Position")) & "&nbsp;</FONT> </TD>"
                            strHead1 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & EncodeCell(rstSup("Cons")) & "&nbsp;</FONT> </TD>"
                            strHead1 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & EncodeCell(rstSup("Unit")) & "&nbsp;</FONT> </TD>"
                            strHead1 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & EncodeCell(rstSup("Rate")) & "&nbsp;</FONT> </TD>"
                            strHead1 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & EncodeCell(rstSup("Amount")) & "&nbsp;</FONT> </TD>"
                            strHead1 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & EncodeCell(rstSup("FSource")) & "&nbsp;</FONT> </TD>"
                            strHead1 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & EncodeCell(rstSup("PayTerms")) & "&nbsp;</FONT> </TD></TR>"
                            strHead1 &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 Color=Black>CntCns/Remarks</font></td><TD colspan = 9><Font Face=Verdana size=1 Color=Black>" & EncodeCell(rstSup("Cntcns")) & " / " & EncodeCell(rstSup("Remarks")) & "&nbsp;</FONT> </TD>"
                            rstSup = Nothing
                        Next
                        strHead1 &= " </Table><P></P>"


                        strHead1 &= " </Table><P></P>"
                    End If
                End If
            Catch exS As Exception
                MsgBox(exS.Message, MsgBoxStyle.Critical, Text)
            End Try

            Try
                ' Same first-row gate as the fabric section. Trim items take one 11-column row
                ' each, and TSource and PayTerms are left-aligned, unlike the fabric table.
                If rstHTML.Tables(2).Rows.Count > 0 Then
                    If Val(rstHTML.Tables(2).Rows(0)("Cons")) <> 0 Then
                        strHead2 &= "<H6><U>TRIM DETAILS </U><H6>"
                        strHead2 &= "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                        strHead2 &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black><B>Trim Desc</B> </FONT> </TD> "
                        strHead2 &= "<TD> <Font Face=Verdana size=1 Color=Black><B>Style</B></FONT> </TD>"
                        strHead2 &= "<TD> <Font Face=Verdana size=1 Color=Black><B>Color</B></FONT> </TD>"
                        strHead2 &= "<TD> <Font Face=Verdana size=1 Color=Black><B>Size</B></FONT> </TD>"
                        strHead2 &= "<TD> <Font Face=Verdana size=1 Color=Black><B>Cons</B></FONT> </TD>"
                        strHead2 &= "<TD> <Font Face=Verdana size=1 Color=Black><B>Unit</B></FONT> </TD>"
                        strHead2 &= "<TD> <Font Face=Verdana size=1 Color=Black><B>Rate</B></FONT> </TD>"
                        strHead2 &= "<TD> <Font Face=Verdana size=1 Color=Black><B>Amount</B></FONT> </TD>"
                        strHead2 &= "<TD> <Font Face=Verdana size=1 Color=Black><B>Source</B></FONT> </TD>"
                        strHead2 &= "<TD> <Font Face=Verdana size=1 Color=Black><B>PTrm</B></FONT> </TD>"
                        strHead2 &= "<TD> <Font Face=Verdana size=1 Color=Black><B>Remarks</B></FONT> </TD></TR>"

                        Dim rstTrim As DataRow
                        For intCtr = 0 To rstHTML.Tables(2).Rows.Count - 1
                            rstTrim = rstHTML.Tables(2).Rows(intCtr)
                            strHead2 &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD><Font Face=Verdana size=1 Color=Black>" & EncodeCell(rstTrim("TrimType")) & "/" & EncodeCell(rstTrim("TrimDesc")) & "&nbsp;</FONT> </TD>"
                            strHead2 &= " <TD><Font Face=Verdana size=1 Color=Black>" & EncodeCell(rstTrim("ITStyle")) & "&nbsp;</FONT> </TD>"
                            strHead2 &= " <TD><Font Face=Verdana size=1 Color=Black>" & EncodeCell(rstTrim("ITColor")) & "&nbsp;</FONT> </TD>"
                            strHead2 &= " <TD><Font Face=Verdana size=1 Color=Black>" & EncodeCell(rstTrim("ITSize")) & "&nbsp;</FONT> </TD>"
                            strHead2 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & EncodeCell(rstTrim("Cons")) & "&nbsp;</FONT> </TD>"
                            strHead2 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & EncodeCell(rstTrim("Unit")) & "&nbsp;</FONT> </TD>"
                            strHead2 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & EncodeCell(rstTrim("Rate")) & "&nbsp;</FONT> </TD>"
                            strHead2 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & EncodeCell(rstTrim("Amount")) & "&nbsp;</FONT> </TD>"
                            strHead2 &= " <TD><Font Face=Verdana size=1 Color=Black>" & EncodeCell(rstTrim("TSource")) & "&nbsp;</FONT> </TD>"
                            strHead2 &= " <TD><Font Face=Verdana size=1 Color=Black>" & EncodeCell(rstTrim("PayTerms")) & "&nbsp;</FONT> </TD>"
                            strHead2 &= " <TD><Font Face=Verdana size=1 Color=Black>" & EncodeCell(rstTrim("Remarks")) & "&nbsp;</FONT> </TD></tr>"
                            rstTrim = Nothing
                        Next
                        strHead2 &= " </Table><P></P>"
                    End If
                End If
            Catch exe As Exception
                MsgBox(exe.Message, MsgBoxStyle.Critical, Text)
            End Try
            ' This section must be built before the cost summary. dblMisc is totalled inside
            ' this loop for the section's Total row, and is set again from the stored charges
            ' after it for the MiscCost and Total Cost lines. When the section is skipped
            ' because the first Amount is 0, or it throws, the charge rows are not printed.
            Try
                If rstHTML.Tables(3).Rows.Count > 0 Then
                    If Val(rstHTML.Tables(3).Rows(0)("Amount")) <> 0 Then
                        ' Five columns: Process and Rate come from table 3 rows, while the Misc,
                        ' Percentage and Amt columns show the fixed charges from the header row in
                        ' table 0.
                        strHead4 &= "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                        strHead4 &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black><B>Process</B> </FONT> </TD> "
                        strHead4 &= "<TD Align=Right> <Font Face=Verdana size=1 Color=Black><B>Rate</B></FONT> </TD>"
                        strHead4 &= "<TD> <Font Face=Verdana size=1 Color=Black><B>Misc</B></FONT> </TD>"
                        strHead4 &= "<TD Align=Right> <Font Face=Verdana size=1 Color=Black><B>Percentage</B></FONT> </TD>"
                        strHead4 &= "<TD Align=Right> <Font Face=Verdana size=1 Color=Black><B>Amt</B></FONT> </TD>"
                        Dim intRowCount As Integer
                        ' The table always has at least five rows so that all five fixed charges
                        ' fit. With 3 process rows, Count - 1 = 2 is not above 4, so intRowCount
                        ' is 4 and the loop runs 0 to 4. With 7 rows, intRowCount is 6 and the
                        ' loop runs 0 to 6.
                        If rstHTML.Tables(3).Rows.Count - 1 > 4 Then
                            intRowCount = Val(rstHTML.Tables(3).Rows.Count - 1)
                        Else
                            intRowCount = 4
                        End If
                        Dim dblProcess As Double = 0
                        dblMisc = 0
                        Dim rstCosting As DataRow
                        ' Each pass pairs process row intCtr, if there is one, with fixed charge
                        ' number intCtr, so both halves of a row share the index.
                        For intCtr = 0 To intRowCount

                            If intCtr <= Val(rstHTML.Tables(3).Rows.Count - 1) Then
                                rstCosting = rstHTML.Tables(3).Rows(intCtr)
                                strHead4 &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD><Font Face=Verdana size=1 Color=Black>" & EncodeCell(rstCosting("ProcessName")) & "&nbsp;</FONT> </TD>"
                                strHead4 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(rstCosting("Amount")), "#0.00") & "&nbsp;</FONT> </TD>"
                                dblProcess = dblProcess + Val(rstCosting("Amount"))
                                rstCosting = Nothing
                            Else
                                ' Past the last process row, two blank cells keep the charge cells
                                ' in their columns. With 3 process rows, passes 3 and 4 get blanks
                                ' on the left but still show Other Exp. and Freight on the right.
                                strHead4 &= " <TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 Color=Black>" & Trim("") & "&nbsp; </FONT> </TD>"
                                strHead4 &= " <TD><Font Face=Verdana size=1 Color=Black>" & Trim("") & "&nbsp; </FONT> </TD>"

                            End If
                            ' Passes 0 to 4 each print one charge from table 0 and add it to
                            ' dblMisc. Only Overheads, Rejection and Interest have a percentage
                            ' column value. Passes from 5 up, reached only with more than five
                            ' process rows, print three empty cells.
                            Select Case intCtr
                                Case 0
                                    strHead4 &= " <TD><Font Face=Verdana size=1 Color=Black>Overheads</FONT> </TD>"
                                    strHead4 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(rstHTML.Tables(0).Rows(0)("OverHeadPer")), "#0.00") & "&nbsp;</FONT> </TD>"
                                    strHead4 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(rstHTML.Tables(0).Rows(0)("OverHead")), "#0.00") & "&nbsp;</FONT> </TD></TR>"
                                    dblMisc = dblMisc + Val(rstHTML.Tables(0).Rows(0)("OverHead"))
                                Case 1
                                    strHead4 &= " <TD><Font Face=Verdana size=1 Color=Black>Rejection</FONT> </TD>"
                                    strHead4 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & (Format(Val(rstHTML.Tables(0).Rows(0)("RejectionPer")), "#0.00")) & "&nbsp;</FONT> </TD>"
                                    strHead4 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(rstHTML.Tables(0).Rows(0)("Rejection")), "#0.00") & "&nbsp;</FONT> </TD></TR>"

                                    dblMisc = dblMisc + Val(rstHTML.Tables(0).Rows(0)("Rejection"))
                                Case 2
                                    strHead4 &= " <TD><Font Face=Verdana size=1 Color=Black>Interest</FONT> </TD>"
                                    strHead4 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & (Format(Val(rstHTML.Tables(0).Rows(0)("InterestPer")), "#0.00")) & "&nbsp;</FONT> </TD>"
                                    strHead4 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(rstHTML.Tables(0).Rows(0)("Interest")), "#0.00") & "&nbsp;</FONT> </TD></TR>"
                                    dblMisc = dblMisc + Val(rstHTML.Tables(0).Rows(0)("Interest"))
                                Case 3
                                    strHead4 &= " <TD><Font Face=Verdana size=1 Color=Black>Other Exp.</FONT> </TD>"
                                    strHead4 &= " <TD><Font Face=Verdana size=1 Color=Black>" & Trim("") & "&nbsp; </FONT> </TD>"
                                    strHead4 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(rstHTML.Tables(0).Rows(0)("OthExp")), "#0.00") & "&nbsp;</FONT> </TD></TR>"
                                    dblMisc = dblMisc + Val(rstHTML.Tables(0).Rows(0)("OthExp"))
                                Case 4
                                    strHead4 &= " <TD><Font Face=Verdana size=1 Color=Black>Frieght Charges</FONT> </TD>"
                                    strHead4 &= " <TD><Font Face=Verdana size=1 Color=Black>" & Trim("") & "&nbsp; </FONT> </TD>"
                                    strHead4 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(rstHTML.Tables(0).Rows(0)("Freight")), "#0.00") & "&nbsp;</FONT> </TD></TR>"
                                    dblMisc = dblMisc + Val(rstHTML.Tables(0).Rows(0)("Freight"))
                                Case Else
                                    strHead4 &= " <TD><Font Face=Verdana size=1 Color=Black>" & Trim("") & "&nbsp; </FONT> </TD>"
                                    strHead4 &= " <TD><Font Face=Verdana size=1 Color=Black>" & Trim("") & "&nbsp; </FONT> </TD>"
                                    strHead4 &= " <TD><Font Face=Verdana size=1 Color=Black>" & Trim("") & "&nbsp; </FONT> </TD></TR>"
                            End Select

                        Next
                        ' Total row: dblProcess is the sum of the table 3 Amounts shown, for
                        ' example 12.5 + 7.5 = 20.00. The last cell is the sum of the five charges
                        ' added in passes 0 to 4.
                        strHead4 &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD><Font Face=Verdana size=1 Color=Black>Total</FONT> </TD>"
                        strHead4 &= "<TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(dblProcess), "#0.00") & "</FONT> </TD>"
                        strHead4 &= " <TD><Font Face=Verdana size=1 Color=Black>" & Trim("") & "&nbsp; </FONT> </TD>"
                        strHead4 &= " <TD><Font Face=Verdana size=1 Color=Black>" & Trim("") & "&nbsp; </FONT> </TD>"
                        strHead4 &= "<TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(dblMisc), "#0.00") & "</FONT> </TD></TR>"
                        strHead4 &= "</Table><P></P>"
                    End If
                End If
            Catch exx As Exception
                MsgBox(exx.Message, MsgBoxStyle.Critical, Text)
            End Try
            ' Example: OverHead 5, Rejection 2, Interest 1, OthExp 0.5 and Freight 1.5 give
            ' dblMisc = 10, whether or not the process section above ran.
            dblMisc = Val(rstHTML.Tables(0).Rows(0)("OverHead")) + Val(rstHTML.Tables(0).Rows(0)("Rejection")) + Val(rstHTML.Tables(0).Rows(0)("Interest")) + Val(rstHTML.Tables(0).Rows(0)("OthExp")) + Val(rstHTML.Tables(0).Rows(0)("Freight"))
            Dim dblCost As Double = 0
            Dim rstCost As DataRow
            ' The cost summary reads the header row directly and has no Try of its own. A missing
            ' column or an empty table 0 makes the outer Catch discard the whole report.
            rstCost = rstHTML.Tables(0).Rows(0)

            strHead3 &= "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
            strHead3 &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black><B>Description</B> </FONT> </TD> "
            strHead3 &= "<TD Align=Right> <Font Face=Verdana size=1 color=Black><B>Percentage</B> </FONT> </TD> "
            strHead3 &= "<TD Align=Right> <Font Face=Verdana size=1 color=Black><B>Amount</B> </FONT> </TD></TR> "
            strHead3 &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Fabric Cost</FONT> </TD> "
            strHead3 &= " <TD><Font Face=Verdana size=1 Color=Black>" & Trim("") & "&nbsp; </FONT> </TD>"
            strHead3 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(rstCost("FabricCost")), "#0.00") & "&nbsp; </FONT> </TD></TR>"
            ' Process Cost below is the stored ProcessCost from table 0, not dblProcess. The
            ' summary can therefore differ from the process table's Total row if the stored values
            ' disagree.
            dblCost = dblCost + Val(rstCost("FabricCost"))
            strHead3 &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Trim Cost</FONT> </TD> "
            strHead3 &= " <TD><Font Face=Verdana size=1 Color=Black>" & Trim("") & "&nbsp; </FONT> </TD>"
            strHead3 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(rstCost("TrimCost")), "#0.00") & "&nbsp; </FONT> </TD></TR>"
            dblCost = dblCost + Val(rstCost("TrimCost"))
            strHead3 &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Process Cost</FONT> </TD> "
            strHead3 &= " <TD><Font Face=Verdana size=1 Color=Black>" & Trim("") & "&nbsp; </FONT> </TD>"
            strHead3 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(rstCost("ProcessCost")), "#0.00") & "&nbsp; </FONT> </TD></TR>"
            dblCost = dblCost + Val(rstCost("ProcessCost"))

            strHead3 &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>MiscCost</FONT> </TD> "
            strHead3 &= " <TD><Font Face=Verdana size=1 Color=Black>" & Trim("") & "&nbsp; </FONT> </TD>"
            strHead3 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(dblMisc), "#0.00") & "&nbsp; </FONT> </TD></TR>"

            ' Example: FabricCost 40 + TrimCost 10 + ProcessCost 20 + dblMisc 10 gives a Total
            ' Cost of 80.00.
            dblCost = dblCost + Val(dblMisc)

            strHead3 &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Total Cost</FONT> </TD> "
            strHead3 &= " <TD><Font Face=Verdana size=1 Color=Black>" & Trim("") & "&nbsp; </FONT> </TD>"
            strHead3 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(dblCost), "#0.00") & "&nbsp; </FONT> </TD></TR>"

            strHead3 &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Mark Up</FONT> </TD> "
            strHead3 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(rstCost("ProfitPer")), "#0.00") & "&nbsp; </FONT> </TD>"
            strHead3 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(rstCost("Profit")), "#0.00") & "&nbsp; </FONT> </TD></TR>"


            ' Only the stored Profit amount is added; ProfitPer is printed but not used.
            ' Continuing the example, a Profit of 8 gives a Net Total of 88.
            Dim dblNetCost As Double = dblCost + Val(rstCost("Profit"))
            Dim dblCost1 As Double
            Dim dblAgentCom, dblAdditional As Double

            ' The commission is grossed up so that it comes out as AgentComPer of the final price.
            ' With 10%, dblAdditional = round(100 / 90 * 10, 2) = 11.11. For a net of 88,
            ' dblAgentCom = round(88 * 0.1111, 2) = 9.78, giving an achieved 97.78, of which 10%
            ' is about 9.78.
            If Val(rstCost("AgentComPer")) > 0 Then
                dblAdditional = Math.Round(100 / (100 - Val(rstCost("AgentComPer"))) * Val(rstCost("AgentComPer")), 2)

                dblAgentCom = Math.Round(dblNetCost * (dblAdditional / 100), 2)
                ' Format turns the rounded sum into "#0.00" text, which is converted back into the
                ' Double dblCost1.
                dblCost1 = Format(Math.Round(dblNetCost + dblAgentCom, 2), "#0.00")
            Else
                ' With no commission, dblAgentCom stays 0 and prints as 0.00, and Achieved Cost
                ' equals Net Total rounded to two places.
                dblCost1 = Format(Math.Round(dblNetCost, 2), "#0.00")
            End If

            strHead3 &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Net Total</FONT> </TD> "
            strHead3 &= " <TD><Font Face=Verdana size=1 Color=Black>" & Trim("") & "&nbsp; </FONT> </TD>"
            strHead3 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(dblNetCost), "#0.00") & "&nbsp; </FONT> </TD></TR>"

            strHead3 &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Agent Commission</FONT> </TD> "
            strHead3 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(rstCost("AgentComPer")), "#0.00") & "&nbsp; </FONT> </TD>"
            strHead3 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(dblAgentCom), "#0.00") & "&nbsp; </FONT> </TD></TR>"

            strHead3 &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Achieved Cost</FONT> </TD> "
            strHead3 &= " <TD><Font Face=Verdana size=1 Color=Black>" & Trim("") & "&nbsp; </FONT> </TD>"
            strHead3 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(dblCost1), "#0.00") & "&nbsp; </FONT> </TD></TR>"

            ' The last line is labelled FOB Cost when Freight is 0 and C & F otherwise. Its price
            ' is the stored ArrivedPrice with its currency, not a value computed above.
            If Val(rstHTML.Tables(0).Rows(0)("Freight")) = 0 Then
                strHead3 &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>FOB Cost</FONT> </TD> "
            Else
                strHead3 &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>C & F</FONT> </TD> "
            End If
            strHead3 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & EncodeCell(rstCost("Curr")) & "&nbsp; </FONT> </TD>"
            strHead3 &= " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(rstCost("ArrivedPrice")), "#0.00") & "&nbsp; </FONT> </TD></TR>"
            strHead3 &= "</Table><P></P>"
            rstCost = Nothing

            strHead5 &= "&nbsp"
            ' Signature block: the requesting user's name on the left under Requested By, and the
            ' company name from txtCompany on the right above Authorised Signature.
            strHead5 = "<TABLE border=0 cellspacing=0 width=675 bordercolordark=white bordercolorlight=gray>"
            strHead5 &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1><B>Requested By </B></font></TD>"
            strHead5 &= "<TD Align =Right><Font Face=Verdana size=1><B>For " & EncodeCell(txtCompany.Text) & "</B></font></TD>"

            strHead5 &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1><B>&nbsp </B></font></TD>"
            strHead5 &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1><B>&nbsp</B></font></TD>"
            ' The user name does not come from a DataRow, so it is encoded with
            ' WebUtility.HtmlEncode directly instead of through EncodeCell.
            strHead5 &= "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD>" & System.Net.WebUtility.HtmlEncode(gblUserDet.strUserName) & "</TD>"
            strHead5 &= "<TD Align =Right><Font Face=Verdana size=1><B> Authorised Signature </B></font></TD>"
            strHead5 &= "</TABLE>"
            strHead5 &= "&nbsp"
            strFoot &= "</Body></Html>"
            ' Page order: title, header with photo, fabric, trim, process table, cost summary,
            ' signatures. The process table comes before the summary even though the summary
            ' string is named strHead3.
            st.Write(strHtml)
            st.Write(strHead)
            st.Write(strHead1)
            st.Write(strHead2)
            st.Write(strHead4)
            st.Write(strHead3)

            st.WriteLine(strHead5)
            st.Write(strFoot)
            ' Closing the writer flushes it and closes oSSamp before the report window loads the
            ' file, so the browser control reads the complete page.
            st.Close()
            oSSamp.Close()
            ' Each call opens a new frmReports window pointed at the same Report.html path.
            Dim t1 As New frmReports
            t1.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            t1.Show()
            Cursor = Cursors.Default
        Catch E As Exception
            Cursor = Cursors.Default
            MsgBox(E.Message, MsgBoxStyle.Critical, Text)
            ' The partly written report is closed and deleted, so a failed run leaves no
            ' half-built sheet for a later window to show.
            If oSSamp IsNot Nothing Then oSSamp.Close()
            oSSamp = Nothing
            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then

                Kill(Application.CommonAppDataPath & "\Report.html")
            End If
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Trims a field and HTML-encodes it, so that characters such as &lt; or &amp; in the data are
    ''' shown literally instead of being read as markup. A null field gives an empty cell.
    ''' </summary>
    Private Shared Function EncodeCell(ByVal value As Object) As String
        ' Trim runs before encoding, so leading and trailing spaces from fixed-width fields do not
        ' reach the cell.
        Return System.Net.WebUtility.HtmlEncode(Trim(value.ToString))
    End Function

End Class
