' Builds a printable HTML sample requisition for one sample number and opens it in a report
' window. SamplePrint fetches the sample record as XML from a web service and the sample photo as
' a DataSet. It writes the photo to a fixed temporary JPEG file, or deletes a stale one. It then
' builds section strings for the header, wash, yarn or fabric, trim, approval and instruction
' parts, using the dataset tables and the form's own controls. The sections are written in a fixed
' order to Report.html under the common application data path, and that file is handed to a new
' frmReports instance; because both the photo file and the report file have fixed names, each call
' overwrites what the previous one left.
Option Strict Off
Option Explicit On
Imports System.io
Partial Public Class frmReq
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Nothing is returned; failures in the fetch or in building the page end in a message box
    ''' titled with the form's caption instead of reaching the caller.
    ''' </summary>
    Public Sub SamplePrint(ByVal lngSampNo As Integer)

        ' Stays Nothing until the report file is opened, which lets the outer Catch tell whether
        ' there is a stream to close.
        Dim objWriter As FileStream
        ' The string accumulators start as Nothing, and VB's & operator treats Nothing as an empty
        ' string, so each section can be built by appending without first setting it to an empty
        ' string; a section never appended to is written as nothing at all.
        Dim strPath, strHeader, strAppHdr, strSample As String
        Dim strQuery, strDate, strTime As String
        Dim DelRemarks, ExpDate, SpclInst, strGrid, strTrimDtls, strFooter, strImg As String
        Dim ctr As Long
        Dim WriteToXML As System.Xml.XmlDocument = New System.Xml.XmlDocument
        ' Two separate service objects are used: objWS supplies the sample record as XML and
        ' objOutHSS supplies the photo dataset.
        Dim objWS As New WovenServ.WovenService
        Dim objOutHSS As New WovenServ.WovenService

        Dim DsSampleRetrive As New DataSet

        Dim DsSamplePhoto As New DataSet

        Dim Header As clsGblSearch = New clsGblSearch
        Dim HRows As DataRow
        Dim YRows As DataRow
        Dim FRows As DataRow
        Dim TRows As DataRow
        Dim FileLocation As String
        Dim strPhotoPath As String

        Dim PType As clsGblSearch.SampleType

        ' The wait cursor covers only the service calls and the photo step; it is reset before the
        ' HTML is built, and on a fetch failure it is reset before the message box so the user is
        ' not left with a busy pointer.
        Me.Cursor = Cursors.WaitCursor

        Dim _hs As String
        Dim xmlDoc_hs As System.Xml.XmlDocument

        Try
            ' Val turns the integer sample number into a Double for the service call, and OuterXml
            ' turns the returned object into text so the same XML can be loaded here and passed
            ' again to GetDataSet below.
            _hs = objWS.SampleTranRet(Val(lngSampNo)).OuterXml
            DsSamplePhoto = objOutHSS.SamplingPhotoRetrive(Val(lngSampNo))

            xmlDoc_hs = New System.Xml.XmlDocument
            ' LoadXml throws on malformed XML, so a bad reply from the service is caught here and
            ' the method ends before any file is touched.
            xmlDoc_hs.LoadXml(_hs)
            DsSampleRetrive = cnvtToDs(xmlDoc_hs)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

        FileLocation = CreateFileName("SampleRet")

        ' The dataset built from xmlDoc_hs is replaced here; GetDataSet receives the raw XML text
        ' and the name made by CreateFileName, and everything after this line reads only this
        ' result.
        DsSampleRetrive = GetDataSet(_hs, FileLocation)

        ' The photo is taken only from the first row's SamplePict column. In every other case (no
        ' table, no rows, DBNull, or ten bytes or fewer) any leftover TempPhoto.jpeg from an
        ' earlier call is deleted, because the report decides whether to show a photo only by
        ' whether that file exists.
        If DsSamplePhoto.Tables.Count > 0 AndAlso DsSamplePhoto.Tables(0).Rows.Count > 0 Then
            If Not IsDBNull(DsSamplePhoto.Tables(0).Rows(0).Item("SamplePict")) Then
                ' Length is read late-bound, which Option Strict Off allows. Example: a 4-byte
                ' value fails the > 10 test and is treated as no photo, while a 5000-byte image is
                ' decoded and saved.
                If Val(DsSamplePhoto.Tables(0).Rows(0).Item("SamplePict").length) > 10 Then
                    Dim MyData As Byte()
                    MyData = DsSamplePhoto.Tables(0).Rows(0).Item("SamplePict")
                    Dim stream As Stream
                    stream = New MemoryStream(MyData)
                    ' Image.Save with only a path does not choose the encoder from the .jpeg
                    ' extension in the file name.
                    TempImg = System.Drawing.Bitmap.FromStream(stream)
                    TempImg.Save(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
                Else
                    If System.IO.File.Exists(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg")) Then
                        System.IO.File.Delete(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
                    End If
                End If
            Else
                If System.IO.File.Exists(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg")) Then
                    System.IO.File.Delete(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
                End If
            End If

        Else
            If System.IO.File.Exists(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg")) Then
                System.IO.File.Delete(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
            End If
        End If


        Me.Cursor = Cursors.Default

        Try
            ' Dir returns an empty string when the file is absent, and with Option Strict Off the
            ' Len result is read as a Boolean, so any non-zero length means an old report exists
            ' and is deleted first.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) Then
                Kill(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html")
            End If
            ' FileMode.Create creates the file or truncates an existing one; the path is fixed, so
            ' only one report exists at a time and each call replaces the last.
            objWriter = New System.IO.FileStream(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)

            Dim sw As New System.IO.StreamWriter(objWriter)

            ' The photo check reads the file system, not the dataset, so it depends on the
            ' temp-file step above having saved or deleted TempPhoto.jpeg for this same sample.
            Dim fi As New System.IO.FileInfo(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
            If fi.Exists Then
                ' The image is absolutely positioned 480px from the left and 72px from the top, so
                ' it sits beside the header table rather than in the page flow, and its src is the
                ' local temp path.
                strHeader = strHeader & "<IMG style=""Z-INDEX: 106; LEFT: 480px; POSITION: absolute; TOP: 72px"" height=170   isMap src = """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg") & """ width=208>"
            End If

            ' strHeader ends with an empty 600-wide spacer table, and it is written out only
            ' inside the header branch below.
            strHeader = strHeader & "<table width = 600 >"
            strHeader = strHeader & "<tr>"
            strHeader = strHeader & "<td> </td></tr>"
            strHeader = strHeader & "</table>"

            strPath = ""
            strPath = strPath & " <Html><Body>"
            strPath = strPath & "<H4 Align=Center > <Font Face=Verdana> Sample Requisition</Font></H4>"
            ' With zero tables the header and wash parts are skipped, but the tblHeader lookups
            ' that follow still run; Tables returns Nothing for an absent name, so the resulting
            ' exception ends in the outer Catch and the report file is deleted.
            If DsSampleRetrive.Tables.Count <> 0 Then

                ' Only the first header row is used; an empty tblHeader throws here and goes to
                ' the outer Catch.
                HRows = DsSampleRetrive.Tables("tblHeader").Rows(0)
                strSample = strSample & "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                strSample = strSample & "<TR bordercolordark=White  bordercolorlight=Gray> <TD width=200> <Font Face=Verdana size=1 color=Black> Company </FONT> </TD> "
                ' Text from the form's controls and from dataset fields goes through HtmlEncode,
                ' so characters such as < and & appear as text instead of markup.
                strSample = strSample & " <TD ColSpan=3 width=200> <Font Face=Verdana size=1> " & System.Net.WebUtility.HtmlEncode(Trim(txtCompany.Text)) & "&nbsp; </FONT> </TD> "
                strSample = strSample & "<TD colspan = 3 width=200 align=Center> <Font Face=Verdana size=1 Color=Black> Image  </FONT> </TD>"
                strSample = strSample & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Buyer </FONT> </TD> "
                strSample = strSample & " <TD Colspan=3> <Font Face=Verdana size=1> " & System.Net.WebUtility.HtmlEncode(Trim(txtBuyer.Text)) & "&nbsp; </FONT> </TD>"
                strSample = strSample & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Garment </FONT> </TD> "
                strSample = strSample & " <TD ColSpan=3> <Font Face=Verdana size=1> " & System.Net.WebUtility.HtmlEncode(Trim(txtGarDesc.Text)) & "&nbsp;</FONT> </TD> "
                strSample = strSample & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Sample No./Date </FONT> </TD> "
                ' The request number comes from txtReqNo through Val, so a non-numeric entry
                ' prints as 0; the date comes from SampDt through CDate and is turned into text by
                ' VB's default Date-to-String conversion.
                strSample = strSample & " <TD ColSpan=3> <Font Face=Verdana size=1> " & Val(txtReqNo.Text) & "/" & CDate(HRows("SampDt")) & "&nbsp; </FONT> </TD>"
                strSample = strSample & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Sample Type </FONT> </TD> "
                ' Trim on a field converts it to String first, and DBNull cannot be converted, so
                ' a null in any header column read this way raises InvalidCastException and aborts
                ' the whole report through the outer Catch.
                strSample = strSample & " <TD> <Font Face=Verdana size=1> " & System.Net.WebUtility.HtmlEncode(Trim(HRows("SampleType"))) & "&nbsp; </FONT> </TD> "
                strSample = strSample & "<TD> <Font Face=Verdana size=1 Color=Black>Season </FONT> </TD>"
                strSample = strSample & " <TD> <Font Face=Verdana size=1> " & System.Net.WebUtility.HtmlEncode(Trim(HRows("Season"))) & "&nbsp;</FONT> </TD>"
                strSample = strSample & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>OrderNo - Style/ArtNo </FONT> </TD> "
                strSample = strSample & " <TD colSpan=3> <Font Face=Verdana size=1> " & System.Net.WebUtility.HtmlEncode(Trim(HRows("OrderNo")) & "-" & Trim(HRows("Style")) & "/" & Trim(HRows("ArtNo"))) & "&nbsp; </FONT> </TD> "
                strSample = strSample & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Purpose</FONT> </TD> "
                strSample = strSample & " <TD ColSpan=3> <Font Face=Verdana size=1> " & System.Net.WebUtility.HtmlEncode(Trim(HRows("Purpose"))) & "&nbsp; </FONT> </TD> "
                strSample = strSample & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Label</FONT> </TD> "
                strSample = strSample & " <TD ColSpan=3> <Font Face=Verdana size=1> " & System.Net.WebUtility.HtmlEncode(Trim(HRows("Label"))) & "&nbsp; </FONT> </TD>"
                strSample = strSample & "&nbsp;</b></FONT> </TD> </TR>"


                strSample = strSample & " </Table><P></P>"
                ' The photo tag and spacer table are inserted after the first table has been
                ' closed.
                strSample = strSample & strHeader

                ' The flags are tested in a fixed order and the first "Y" wins. Example:
                ' FabricWash "N", GMTWASH "Y", SBoth "Y" gives Garment Wash; if no flag is "Y",
                ' the result is Other Wash.
                If Trim(HRows("FabricWash")) = "Y" Then
                    strQuery = "Fabric Wash"
                ElseIf Trim(HRows("GMTWASH")) = "Y" Then
                    strQuery = "Garment Wash"
                ElseIf Trim(HRows("SBoth")) = "Y" Then
                    strQuery = "Fabric And Garment Wash"
                Else
                    strQuery = "Other Wash"
                End If

                strSample = strSample & "<TABLE border=1 cellspacing = 0 height =5 width=500 bordercolordark=white bordercolorlight=gray>"
                strSample = strSample & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Wash Type  </FONT> </TD> "
                strSample = strSample & "<TD> <Font Face=Verdana size=1 Color=Black>Wash Desc</FONT> </TD></TR>"
                ' strQuery is always one of the four literals above, so it is written without
                ' encoding.
                strSample = strSample & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>" & Trim(strQuery) & "&nbsp; </FONT> </TD> "
                strSample = strSample & "<TD> <Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(HRows("WashDesc"))) & "&nbsp;</FONT> </TD></TR>"
                strSample = strSample & " </Table><P></P>"
                strSample = strSample & "<h6><U>ASSORT</U><H6>"
                strSample = strSample & "<h6>Color And Size Details</H6>"
                ' HRows is cleared here and fetched again before the instructions section.
                HRows = Nothing
            End If

            ' GarmentType selects the material section: "K" adds yarn details, "W" adds fabric
            ' details, and any other code adds neither. Both tests index tblHeader row 0 directly,
            ' outside the Tables.Count check above.
            If Trim(DsSampleRetrive.Tables("tblHeader").Rows(0).Item("GarmentType")) = "K" Then
                strImg = strImg & "<H6><U>YARN DETAILS </U><H6>"
                ' If tblSampleYarnDetails is absent, Tables returns Nothing and the
                ' NullReferenceException is caught here. The heading and header row already
                ' appended to strImg stay on the page, and the table is closed.
                Try
                    strImg = strImg & "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                    strImg = strImg & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black><B>Yarn Type</B> </FONT> </TD> "
                    strImg = strImg & " <TD> <Font Face=Verdana size=1><B> Content </B></FONT> </TD> "
                    strImg = strImg & "<TD> <Font Face=Verdana size=1 Color=Black><B>Yarn Name</B></FONT> </TD>"
                    strImg = strImg & "<TD> <Font Face=Verdana size=1 Color=Black><B>CntCns</B></FONT> </TD>"
                    strImg = strImg & "<TD> <Font Face=Verdana size=1 Color=Black><B>Color</B></FONT> </TD>"
                    strImg = strImg & "<TD> <Font Face=Verdana size=1 Color=Black><B>Cons</B></FONT> </TD>"
                    strImg = strImg & "<TD> <Font Face=Verdana size=1 Color=Black><B>Qty</B></FONT> </TD>"
                    strImg = strImg & "<TD> <Font Face=Verdana size=1 Color=Black><B>Allow</B></FONT> </TD>"
                    strImg = strImg & "<TD> <Font Face=Verdana size=1 Color=Black><B>Totcons</B></FONT> </TD></TR>"


                    ' With zero yarn rows the loop body never runs, and the table keeps only its
                    ' header row.
                    For ctr = 0 To DsSampleRetrive.Tables("tblSampleYarnDetails").Rows.Count - 1

                        YRows = DsSampleRetrive.Tables("tblSampleYarnDetails").Rows(ctr)
                        ' Each value goes through Trim before encoding, so a DBNull field throws
                        ' InvalidCastException; the Catch below does not handle that type, so it
                        ' reaches the outer Catch.
                        strImg = strImg & "<TR bordercolordark=White  bordercolorlight=Gray> <TD><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(YRows("ItemType"))) & "&nbsp;</FONT> </TD>"
                        strImg = strImg & " <TD><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(YRows("Content"))) & "&nbsp;</FONT> </TD>"
                        strImg = strImg & " <TD><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(YRows("YarnName"))) & "&nbsp;</FONT> </TD>"
                        strImg = strImg & " <TD><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(YRows("Counts"))) & "&nbsp;</FONT> </TD>"
                        strImg = strImg & " <TD><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(YRows("Color"))) & "&nbsp;</FONT> </TD>"
                        strImg = strImg & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(YRows("Cons"))) & "&nbsp;</FONT> </TD>"
                        strImg = strImg & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(YRows("Qty"))) & "&nbsp;</FONT> </TD>"
                        strImg = strImg & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(YRows("Allow"))) & "&nbsp;</FONT> </TD>"
                        strImg = strImg & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(YRows("Totcons"))) & "&nbsp;</FONT> </TD></TR>"
                        YRows = Nothing

                    Next ctr



                    strImg = strImg & " </Table><P></P>"
                Catch ex As System.NullReferenceException
                    strImg = strImg & " </Table><P></P>"
                End Try

            End If

            If Trim(DsSampleRetrive.Tables("tblHeader").Rows(0).Item("GarmentType")) = "W" Then
                Try
                    ' Fabric details appear only when chkFabric is ticked and the table has rows;
                    ' the heading is appended only after the row check, so an empty table adds
                    ' nothing.
                    If chkFabric.Checked = True Then
                        If DsSampleRetrive.Tables("tblSampleFabricDtls").Rows.Count <> 0 Then
                            strImg = strImg & "<H6><U>FABRIC DETAILS </U><H6>"
                            strImg = strImg & "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                            strImg = strImg & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1><B> Cont/Weaven Type </B></FONT> </TD> "
                            strImg = strImg & "<TD> <Font Face=Verdana size=1 Color=Black><B>CntCns</B></FONT> </TD>"
                            strImg = strImg & "<TD> <Font Face=Verdana size=1 Color=Black><B>Color</B></FONT> </TD>"
                            strImg = strImg & "<TD> <Font Face=Verdana size=1 Color=Black><B>Gar.Color</B></FONT> </TD>"
                            strImg = strImg & "<TD> <Font Face=Verdana size=1 Color=Black><B>Width</B></FONT> </TD>"
                            strImg = strImg & "<TD> <Font Face=Verdana size=1 Color=Black><B>Cons</B></FONT> </TD>"
                            strImg = strImg & "<TD> <Font Face=Verdana size=1 Color=Black><B>Qty</B></FONT> </TD>"
                            strImg = strImg & "<TD> <Font Face=Verdana size=1 Color=Black><B>Allow</B></FONT> </TD>"
                            strImg = strImg & "<TD> <Font Face=Verdana size=1 Color=Black><B>Tot Cons</B></FONT> </TD>"
                            strImg = strImg & "<TD> <Font Face=Verdana size=1 Color=Black><B>Unit</B></FONT> </TD></TR>"

                            For ctr = 0 To DsSampleRetrive.Tables("tblSampleFabricDtls").Rows.Count - 1
                                FRows = DsSampleRetrive.Tables("tblSampleFabricDtls").Rows(ctr)

                                ' Content and Weaven share one cell, each encoded separately and
                                ' joined by " / ".
                                strImg = strImg & "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                                    "<TD><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(FRows("Content"))) & " / " & _
                                    System.Net.WebUtility.HtmlEncode(Trim(FRows("Weaven"))) & "&nbsp;</FONT> </TD>"
                                strImg = strImg & " <TD><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(FRows("Counts"))) & "&nbsp;</FONT> </TD>"
                                strImg = strImg & " <TD><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(FRows("Color"))) & "&nbsp;</FONT> </TD>"
                                strImg = strImg & " <TD><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(FRows("GrColor"))) & "&nbsp;</FONT> </TD>"
                                strImg = strImg & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(FRows("Width"))) & "&nbsp;</FONT> </TD>"
                                strImg = strImg & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(FRows("Cons"))) & "&nbsp;</FONT> </TD>"
                                strImg = strImg & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(FRows("Qty"))) & "&nbsp;</FONT> </TD>"
                                strImg = strImg & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(FRows("Allow"))) & "&nbsp;</FONT> </TD>"
                                strImg = strImg & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(FRows("Totcons"))) & "&nbsp;</FONT> </TD>"
                                strImg = strImg & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(FRows("Unit"))) & "&nbsp;</FONT> </TD></TR>"

                                ' Every fabric row is followed by its own Remarks row; colspan 9
                                ' plus the label cell matches the ten columns of the header row.
                                strImg = strImg & "<TR bordercolordark=White  bordercolorlight=Gray> <TD ><Font Face=Verdana size=1 Color=Black>Remarks</FONT> </TD>"
                                strImg = strImg & " <TD colspan = 9 ><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(FRows("Remarks"))) & "&nbsp;</FONT> </TD></TR>"

                                FRows = Nothing
                            Next ctr
                            strImg = strImg & " </Table><P></P>"
                        End If
                    End If
                Catch ex As System.NullReferenceException

                End Try
            End If
            Try

                ' Trim details depend only on chkTrim and the table's rows, not on GarmentType, so
                ' they can appear for any garment.
                If chkTrim.Checked = True Then
                    If DsSampleRetrive.Tables("tblSampleTrims").Rows.Count <> 0 Then
                        strTrimDtls = strTrimDtls & "<H6><U>TRIM DETAILS </U><H6>"
                        strTrimDtls = strTrimDtls & "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                        strTrimDtls = strTrimDtls & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black><B> Trim Type</B> </FONT> </TD> "
                        strTrimDtls = strTrimDtls & "<TD> <Font Face=Verdana size=1 Color=Black><B>Trim Desc</B></FONT> </TD>"
                        strTrimDtls = strTrimDtls & "<TD> <Font Face=Verdana size=1 Color=Black><B>ItColor</B></FONT> </TD>"
                        strTrimDtls = strTrimDtls & "<TD> <Font Face=Verdana size=1 Color=Black><B>ItSize</B></FONT> </TD>"
                        strTrimDtls = strTrimDtls & "<TD> <Font Face=Verdana size=1 Color=Black><B>ItStyle</B></FONT> </TD>"
                        strTrimDtls = strTrimDtls & "<TD> <Font Face=Verdana size=1 Color=Black><B>GarColor</B></FONT> </TD>"
                        strTrimDtls = strTrimDtls & "<TD> <Font Face=Verdana size=1 Color=Black><B>GarSize</B></FONT> </TD>"
                        strTrimDtls = strTrimDtls & "<TD> <Font Face=Verdana size=1 Color=Black><B>Cons</B></FONT> </TD>"
                        strTrimDtls = strTrimDtls & "<TD> <Font Face=Verdana size=1 Color=Black><B>Qty</B></FONT> </TD>"
                        strTrimDtls = strTrimDtls & "<TD> <Font Face=Verdana size=1 Color=Black><B>Price</B></FONT> </TD>"
                        strTrimDtls = strTrimDtls & "<TD> <Font Face=Verdana size=1 Color=Black><B>Tot Cons</B></FONT> </TD>"
                        strTrimDtls = strTrimDtls & "<TD> <Font Face=Verdana size=1 Color=Black><B>Unit</B></FONT> </TD>"
                        strTrimDtls = strTrimDtls & "<TD> <Font Face=Verdana size=1 Color=Black><B>Remarks</B></FONT> </TD></TR>"

                        For ctr = 0 To DsSampleRetrive.Tables("tblSampleTrims").Rows.Count - 1
                            TRows = DsSampleRetrive.Tables("tblSampleTrims").Rows(ctr)
                            strTrimDtls = strTrimDtls & "<TR bordercolordark=White  bordercolorlight=Gray> <TD><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(TRows("ItemType"))) & "&nbsp;</FONT> </TD>"
                            strTrimDtls = strTrimDtls & " <TD><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(TRows("ItemDesc"))) & "&nbsp;</FONT> </TD>"
                            strTrimDtls = strTrimDtls & " <TD><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(TRows("ItColor"))) & "&nbsp;</FONT> </TD>"
                            strTrimDtls = strTrimDtls & " <TD><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(TRows("ItSize"))) & "&nbsp;</FONT> </TD>"
                            strTrimDtls = strTrimDtls & " <TD><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(TRows("ItStyle"))) & "&nbsp;</FONT> </TD>"
                            strTrimDtls = strTrimDtls & " <TD><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(TRows("GrColor"))) & "&nbsp;</FONT> </TD>"
                            strTrimDtls = strTrimDtls & " <TD><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(TRows("GrSize"))) & "&nbsp;</FONT> </TD>"
                            strTrimDtls = strTrimDtls & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(TRows("Cons"))) & "&nbsp;</FONT> </TD>"
                            strTrimDtls = strTrimDtls & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(TRows("Qty"))) & "&nbsp;</FONT> </TD>"
                            strTrimDtls = strTrimDtls & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(TRows("Price"))) & "&nbsp;</FONT> </TD>"
                            strTrimDtls = strTrimDtls & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(TRows("Totcons"))) & "&nbsp;</FONT> </TD>"
                            strTrimDtls = strTrimDtls & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(TRows("Unit"))) & "&nbsp;</FONT> </TD>"
                            strTrimDtls = strTrimDtls & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(TRows("Remarks"))) & "&nbsp;</FONT> </TD></TR>"
                            TRows = Nothing
                        Next
                        strTrimDtls = strTrimDtls & "</Table><p></P>"
                    End If
                End If
            Catch ex As System.NullReferenceException

            End Try

            Try

                ' Tables.Contains handles the missing-table case up front instead of relying on a
                ' NullReferenceException.
                If DsSampleRetrive.Tables.Contains("tblSampApp") Then
                    If DsSampleRetrive.Tables("tblSampApp").Rows.Count > 0 Then
                        strAppHdr = strAppHdr & "<H6><U>Approval Required</U></H6>"
                        strAppHdr = strAppHdr & "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                        strAppHdr = strAppHdr & "<TR bordercolordark=White  bordercolorlight=Gray>"
                        strAppHdr = strAppHdr & "<TD> <Font Face=Verdana size=1 color=Black><B> Approval Description</B> </FONT> </TD> "
                        strAppHdr = strAppHdr & "<TD> <Font Face=Verdana size=1 color=Black><B> Exp Date</B> </FONT> </TD> "
                        strAppHdr = strAppHdr & "</TR>"

                        For cnt As Integer = 0 To DsSampleRetrive.Tables("tblSampApp").Rows.Count - 1
                            YRows = DsSampleRetrive.Tables("tblSampApp").Rows(cnt)
                            strAppHdr = strAppHdr & "<TR bordercolordark=White  bordercolorlight=Gray>"
                            ' Convert.ToString returns an empty string for DBNull, so a null
                            ' description prints as blank rather than failing.
                            strAppHdr = strAppHdr & "<TD> <Font Face=Verdana size=1 color=Black>" & System.Net.WebUtility.HtmlEncode(Convert.ToString(YRows("AppDesc"))) & "</FONT> </TD> "
                            ' CDate on a null ExpDt throws, and the Catch below then replaces the
                            ' whole approval section with a single space, dropping rows already
                            ' built. Example: three approvals where the third has no date print no
                            ' approval table at all.
                            strAppHdr = strAppHdr & "<TD> <Font Face=Verdana size=1 color=Black>" & CDate(YRows("ExpDt")).ToShortDateString & "</FONT> </TD> "
                            strAppHdr = strAppHdr & "</TR>"
                            YRows = Nothing
                        Next cnt
                        strAppHdr = strAppHdr & "</table>"
                    End If
                End If
            Catch ex As Exception
                ' This Catch takes any exception type, unlike the section handlers above.
                strAppHdr = " "
            End Try


            ' Row 0 of tblHeader is fetched again because HRows was cleared at the end of the
            ' header section, or never set if that section was skipped.
            HRows = DsSampleRetrive.Tables("tblHeader").Rows(0)
            ' The Special Instructions block is added only when the trimmed text is non-empty; the
            ' delivery, user and remarks tables below are added on every call.
            If Len(Trim(HRows("Instructions"))) <> 0 Then
                SpclInst = SpclInst & "<h6>Special Instructions</h6>"
                SpclInst = SpclInst & "<TABLE border=1 cellspacing = 0 width=600 bordercolordark=white bordercolorlight=gray>"
                SpclInst = SpclInst & "<TR bordercolordark=White  bordercolorlight=Gray> <TD width=600 Wrap> <Font Face=Verdana size=1 color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(HRows("Instructions"))) & "&nbsp;</FONT> </TD> </TR>"

                SpclInst = SpclInst & "</Table><P></P>"
            End If

            SpclInst = SpclInst & "<TABLE border=0 cellspacing = 0 height =5 width=400 bordercolordark=white bordercolorlight=gray>"
            SpclInst = SpclInst & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Del Req.On. : </FONT> </TD>"
            ' Trim("-") is just a hyphen. The delivery date, converted by CDate, is joined to the
            ' encoded ReqTime, so a time of 10:30 prints as the date, a hyphen, then 10:30.
            SpclInst = SpclInst & "<TD> <Font Face=Verdana size=1 color=Black>" & CDate(HRows("DelReqDate")) & Trim("-") & System.Net.WebUtility.HtmlEncode(Trim(HRows("ReqTime"))) & "&nbsp;</FONT> </TD></TR>"
            SpclInst = SpclInst & "</Table><P></P>"

            SpclInst = SpclInst & "<TABLE border=0 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
            SpclInst = SpclInst & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Revived By : </FONT> </TD>"
            SpclInst = SpclInst & "<TD> <Font Face=Verdana size=1 color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(HRows("JRevived"))) & "&nbsp;</FONT> </TD>"
            SpclInst = SpclInst & "<TD> <Font Face=Verdana size=1 color=Black>Requested By</FONT> </TD>"
            ' Requested By shows the logged-on user's name held in gblUserDet, not a value from
            ' the sample record, so reprinting under another login changes it.
            SpclInst = SpclInst & "<TD> <Font Face=Verdana size=1 color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(gblUserDet.strUserName)) & "&nbsp;</FONT> </TD></TR>"
            SpclInst = SpclInst & "</Table><P></P>"

            SpclInst = SpclInst & "<TABLE border=0 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
            SpclInst = SpclInst & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Remarks : </FONT> </TD>"
            SpclInst = SpclInst & "<TD> <Font Face=Verdana size=1 color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(HRows("JRemarks"))) & "&nbsp;</FONT> </TD>"
            SpclInst = SpclInst & "</Table><P></P>"

            HRows = Nothing

            strFooter = strFooter & "</Body></Html>"


            ' The sections are written in a fixed order: title, header and wash, grid, yarn or
            ' fabric, trims, approvals, instructions, then footer; reordering these writes changes
            ' the page layout directly.
            sw.Write(strPath)
            sw.Write(strSample)
            Try
                ' Any failure from AlignGrid_Edit is ignored and leaves strGrid as Nothing;
                ' StreamWriter.Write with a null string writes nothing, so the grid is simply
                ' absent from the page.
                strGrid = AlignGrid_Edit(DsSampleRetrive)
            Catch ex As Exception
            End Try


            sw.Write(strGrid)
            sw.Write(strImg)
            sw.Write(strTrimDtls)
            sw.Write(strAppHdr)
            sw.Write(SpclInst)
            sw.Write(strFooter)
            ' Closing the writer flushes its buffer and closes the underlying FileStream; this
            ' must happen before navigation so the viewer reads a complete file that is no longer
            ' held open.
            sw.Close()
            objWriter.Close()
            ' A new frmReports instance is created on each call and shown modelessly, so the user
            ' can keep working on this form while the report is open.
            Dim F As New frmReports
            F.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            F.Show()

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            If objWriter IsNot Nothing Then objWriter.Close()
            If Len(Dir(Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) Then
                Kill(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html")
            End If
        End Try
    End Sub
	
End Class
