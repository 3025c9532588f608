' Builds a pattern requisition report as an HTML page, saves it as Report.html in the common
' application data folder and opens it in a frmReports window. PatternPrint fetches the pattern as
' XML from WovenService.PatternRet and turns it into a DataSet with CreateFileName and GetDataSet.
' Row 0 of table 0 supplies the header and most sections, table 1 supplies the fabric list and
' table 2 supplies the CAD marking list. Each section is appended to one of two strings, and those
' strings are written to the file in page order. The file must be fully written and closed before
' the report window is pointed at it. Option Strict Off is what lets this code treat Integer
' counts and string lengths as Booleans and pass DataRow items to Trim, Len and CDate without
' casts.
Option Strict Off
Option Explicit On
Imports System.Xml
Partial Public Class frmReq
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the requisition for pattern lngPatNo. Every failure ends in a message box rather than
    ''' an exception. A service failure stops before any file is touched. A failure while the page
    ''' is being built or written deletes the half-made Report.html. Only the fabric, CAD marking
    ''' and receipt sections can fail on their own and still let the rest of the page be produced.
    ''' </summary>
    Private Sub PatternPrint(ByVal lngPatNo As Integer)
        Dim DataSetpat As DataSet
        Dim FileName As String
        Dim XmlText As String
        ' Row index for the fabric and CAD loops. Under Option Strict Off it is converted
        ' implicitly when passed to Rows().
        Dim NodeNumber As Long
        Dim strStartHTML As String
        ' strTbl1 holds only the optional header table, and strTbl2 holds everything after it.
        ' Both start as Nothing, and & treats Nothing as an empty string, so the first append
        ' needs no initialisation.
        Dim strTbl1 As String
        Dim strTbl2 As String
        Dim strEndHTML As String
        Dim xdoc As New XmlDocument
        ' A new service proxy is created on each call and is used only for the single PatternRet
        ' request.
        Dim objService As New WovenServ.WovenService
        DataSetpat = New DataSet
        ' The wait cursor is set back to the default on each path out of the method: a service
        ' failure, a finished fetch, or the outer Catch.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Val turns the Integer into a Double before the call. OuterXml serialises the
            ' returned node to text, which is then parsed into tables below.
            XmlText = objService.PatternRet(Val(lngPatNo)).OuterXml()
        Catch ex As Exception
            ' Returning here leaves the previous Report.html, if any, untouched.
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
            Exit Sub
        End Try
        FileName = CreateFileName("EnquiryREt")
        ' Every section below reads from this DataSet, so the expected column names must match
        ' whatever GetDataSet produces from the service XML.
        DataSetpat = GetDataSet(XmlText, FileName)
        Me.Cursor = Cursors.Default
        Dim stream As System.IO.FileStream = Nothing
        ' Dir$ returns an empty string when the file is absent, so Len is 0 and reads as False.
        ' Any earlier report is deleted only when it exists. This call sits outside the Try that
        ' follows.
        If Len(Dir$(Application.CommonAppDataPath & "\Report.html")) Then Kill(Application.CommonAppDataPath & "\Report.html")
        Try
            ' The stream is declared before the Try so that the outer Catch can close it before
            ' deleting the file. FileMode.Create would also truncate an existing file.
            stream = New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)
            ' A StreamWriter built on a stream without an encoding argument writes UTF-8.
            Dim str As New System.IO.StreamWriter(stream)
            strStartHTML = " <Html><Body>"
            strStartHTML = strStartHTML & "<H4 Align=Center > <Font Face=Verdana> Pattern Requisition</Font></H4>"

            ' A non-zero table count reads as True. With no tables this header is skipped, but the
            ' unguarded Tables(0) access further down then throws into the outer Catch. Both
            ' blocks also throw there when table 0 has no rows.
            If DataSetpat.Tables.Count Then
                ' Trim converts each item to String. A DBNull in any column read this way fails
                ' that conversion and aborts the whole report through the outer Catch.
                With DataSetpat.Tables(0).Rows(0)
                    strTbl1 = strTbl1 & "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                    strTbl1 = strTbl1 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black> Company </FONT> </TD> "
                    ' Form text and service values go through HtmlText so markup characters show
                    ' as text. For example, "A&B <Ltd>" is written as "A&amp;B &lt;Ltd&gt;".
                    strTbl1 = strTbl1 & " <TD> <Font Face=Verdana size=1> " & HtmlText(Trim(txtCompany.Text)) & " &nbsp;</FONT> </TD> "
                    strTbl1 = strTbl1 & "<TD> <Font Face=Verdana size=1 Color=Black>Req Dt/Time</FONT> </TD>"
                    ' The requisition time shown is the moment of printing, taken from the local
                    ' clock, not a value stored with the pattern.
                    strTbl1 = strTbl1 & " <TD> <Font Face=Verdana size=1> " & Today & Space(3) & TimeOfDay & "&nbsp;</FONT> </TD> </TR>"
                    strTbl1 = strTbl1 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Buyer </FONT> </TD> "
                    strTbl1 = strTbl1 & " <TD> <Font Face=Verdana size=1> " & HtmlText(Trim(txtBuyer.Text)) & " &nbsp;</FONT> </TD> "
                    strTbl1 = strTbl1 & "<TD> <Font Face=Verdana size=1 Color=Black>Garment </FONT> </TD>"
                    strTbl1 = strTbl1 & " <TD> <Font Face=Verdana size=1> " & HtmlText(Trim(txtGarDesc.Text)) & "&nbsp;</FONT> </TD> </TR>"
                    strTbl1 = strTbl1 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Pattern No - Date </FONT> </TD> "
                    ' The cell combines the pattern number with the sample date text. For example,
                    ' pattern 17 with sample date text "S" prints "17-S".
                    strTbl1 = strTbl1 & " <TD> <Font Face=Verdana size=1> " & Val(lngPatNo) & "-" & HtmlText(Trim(txtSampDt.Text)) & "&nbsp; </FONT> </TD> "
                    strTbl1 = strTbl1 & "<TD> <Font Face=Verdana size=1 Color=Black>Country </FONT> </TD>"
                    ' From here on the cell values come from the service row rather than the form.
                    strTbl1 = strTbl1 & " <TD> <Font Face=Verdana size=1> " & HtmlText(Trim(.Item("Country"))) & "&nbsp;</FONT> </TD> </TR>"
                    strTbl1 = strTbl1 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>IPONO</FONT> </TD> "
                    strTbl1 = strTbl1 & " <TD> <Font Face=Verdana size=1> " & HtmlText(Trim(.Item("IPONO"))) & "&nbsp; </FONT> </TD> "
                    strTbl1 = strTbl1 & "<TD> <Font Face=Verdana size=1 Color=Black>Currency </FONT> </TD>"
                    strTbl1 = strTbl1 & " <TD> <Font Face=Verdana size=1> " & HtmlText(Trim(.Item("Curr"))) & "&nbsp;</FONT> </TD> </TR>"
                    strTbl1 = strTbl1 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>OrderNo </FONT> </TD> "
                    strTbl1 = strTbl1 & " <TD> <Font Face=Verdana size=1> " & HtmlText(Trim(.Item("OrderNo"))) & "&nbsp; </FONT> </TD> "
                    strTbl1 = strTbl1 & " <TD> <Font Face=Verdana size=1 color=Black>Style</FONT> </TD> "
                    strTbl1 = strTbl1 & " <TD> <Font Face=Verdana size=1> " & HtmlText(Trim(.Item("Style"))) & "&nbsp; </FONT> </TD></TR> "
                    strTbl1 = strTbl1 & " </Table><P></P>"
                End With
            End If
            ' This block has no table-count guard, unlike the header block. Row 0 of table 0 is
            ' the record every later .Item reads from, up to the closing tags.
            With DataSetpat.Tables(0).Rows(0)
                strTbl2 = strTbl2 & "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                strTbl2 = strTbl2 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Pattern To Be Used </FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & HtmlText(Trim(.Item("SPattern"))) & "&nbsp; </FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1 color=Black>New Pattern</FONT> </TD> "
                ' Flag columns print "Yes" only when the trimmed value is exactly "Y". Any other
                ' value, including "y", "N" or an empty string, prints "No". The same rule applies
                ' to every IIf flag below.
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & IIf(Trim(.Item("JNewPat")) = "Y", "Yes", "No") & "&nbsp; </FONT> </TD></TR> "
                strTbl2 = strTbl2 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Revised Pattern </FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & HtmlText(Trim(.Item("SRPattern"))) & "&nbsp; </FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1 color=Black>Pattern Amendment</FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & IIf(Trim(.Item("JAmendPat")) = "Y", "Yes", "No") & "&nbsp; </FONT> </TD></TR> "
                strTbl2 = strTbl2 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Spec to Use. </FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & HtmlText(Trim(.Item("SSpecUSe"))) & "&nbsp; </FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1 color=Black>Shrinkage</FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & IIf(Trim(.Item("JShrink")) = "Y", "Yes", "No") & "&nbsp; </FONT> </TD></TR> "
                strTbl2 = strTbl2 & " </Table><P></P>"
                strTbl2 = strTbl2 & "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                strTbl2 = strTbl2 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Grading </FONT> </TD> "
                ' JGrading is printed as free text, not passed through the Y/Yes rule used by the
                ' neighbouring flags.
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & HtmlText(Trim(.Item("JGrading"))) & "&nbsp; </FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1 color=Black>Trimming</FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & IIf(Trim(.Item("JTrimming")) = "Y", "Yes", "No") & "&nbsp; </FONT> </TD></TR> "
                strTbl2 = strTbl2 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Purpose</FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & HtmlText(Trim(.Item("SPurpose"))) & "&nbsp; </FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1 color=Black>Duplication</FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & IIf(Trim(.Item("JDuplication")) = "Y", "Yes", "No") & "&nbsp; </FONT> </TD></TR> "
                strTbl2 = strTbl2 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Size Req </FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & HtmlText(Trim(.Item("SSizeSet"))) & "&nbsp; </FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1 color=Black>Tracing</FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & IIf(Trim(.Item("JTracing")) = "Y", "Yes", "No") & "&nbsp; </FONT> </TD></TR> "
                strTbl2 = strTbl2 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Discrepancy Advice </FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & IIf(Trim(.Item("JDiscradvice")) = "Y", "Yes", "No") & "&nbsp; </FONT> </TD> "
                ' Two blank cells pad this row to the four columns the other rows use, so the
                ' table borders line up.
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1>&nbsp; </FONT> </TD></TR> "
                strTbl2 = strTbl2 & " </Table><P></P>"
                strTbl2 = strTbl2 & "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                strTbl2 = strTbl2 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Original Approval</FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & IIf(Trim(.Item("SOriginalApprov")) = "Y", "Yes", "No") & "&nbsp; </FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1 color=Black>Garment Washing</FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & IIf(Trim(.Item("SGarmentWash")) = "Y", "Yes", "No") & "&nbsp; </FONT> </TD></TR> "
                strTbl2 = strTbl2 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Sketch Value </FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & IIf(Trim(.Item("SSketchAvl")) = "Y", "Yes", "No") & "&nbsp; </FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> &nbsp; </FONT> </TD></TR> "
                strTbl2 = strTbl2 & " </Table><P></P>"

                ' The fabric section is optional. A missing table 1, an empty table or a missing
                ' column throws, and the error is swallowed here. If the error comes after the
                ' section has started, the partial section is removed and the error is shown.
                Dim intFabStart As Integer = Len(strTbl2)
                Try
                    ' Only the first row's Content is tested. An empty Content there hides the
                    ' whole fabric list even if later rows hold data, while later rows with empty
                    ' Content are still printed.
                    If Len(DataSetpat.Tables(1).Rows(0).Item("Content")) Then
                        strTbl2 = strTbl2 & "<H6><U>Fabric Reference </U><H6>"
                        strTbl2 = strTbl2 & "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                        ' The header spans two rows. Description, position, width, Cons and
                        ' remarks span both rows, and the Shrinkage cell spans the four Warp,
                        ' Weft, Multi and Nil subcolumns given on the second header row.
                        strTbl2 = strTbl2 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD Rowspan=2> <Font Face=Verdana size=1 color=Black>Fabric/Trim Description</FONT> </TD> "
                        strTbl2 = strTbl2 & " <TD Rowspan=2> <Font Face=Verdana size=1>Position</FONT> </TD> "
                        strTbl2 = strTbl2 & "<TD Rowspan=2> <Font Face=Verdana size=1 Color=Black>Cut. Width</FONT> </TD>"
                        strTbl2 = strTbl2 & "<TD  Align=Center Colspan=4> <Font Face=Verdana size=1 Color=Black>Shrinkage</FONT> </TD>"
                        strTbl2 = strTbl2 & "<TD RowsPan=2> <Font Face=Verdana size=1 Color=Black>Cons</FONT> </TD>"
                        strTbl2 = strTbl2 & "<TD Rowspan=2> <Font Face=Verdana size=1 Color=Black>Remarks</FONT> </TD></TR>"
                        strTbl2 = strTbl2 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Warp</FONT> </TD> "
                        strTbl2 = strTbl2 & "<TD> <Font Face=Verdana size=1 color=Black>Weft </FONT> </TD> "
                        strTbl2 = strTbl2 & "<TD> <Font Face=Verdana size=1 color=Black>Multi </FONT> </TD> "
                        strTbl2 = strTbl2 & "<TD> <Font Face=Verdana size=1 color=Black>Nil </FONT> </TD></TR> "
                        With DataSetpat.Tables(1)
                            ' Each row of table 1 becomes one table row, in the order the DataSet
                            ' holds them.
                            For NodeNumber = 0 To .Rows.Count - 1
                                With .Rows(NodeNumber)
                                    ' Content and Weaven share a cell separated by a slash. For
                                    ' example, "Cotton" and "Twill" give "Cotton/Twill".
                                    strTbl2 = strTbl2 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(.Item("Content"))) & "/" & HtmlText(Trim(.Item("Weaven"))) & "&nbsp;</FONT> </TD>"
                                    strTbl2 = strTbl2 & " <TD><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(.Item("Position"))) & "&nbsp;</FONT> </TD>"
                                    strTbl2 = strTbl2 & " <TD><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(.Item("CutWidth"))) & "&nbsp;</FONT> </TD>"
                                    strTbl2 = strTbl2 & " <TD><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(.Item("Warp"))) & "&nbsp;</FONT> </TD>"
                                    strTbl2 = strTbl2 & " <TD><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(.Item("Weft"))) & "&nbsp;</FONT> </TD>"
                                    strTbl2 = strTbl2 & " <TD><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(.Item("Multi"))) & "&nbsp;</FONT> </TD>"
                                    strTbl2 = strTbl2 & " <TD><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(.Item("Nil"))) & "&nbsp;</FONT> </TD>"
                                    strTbl2 = strTbl2 & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(.Item("Cons"))) & "&nbsp;</FONT> </TD>"
                                    strTbl2 = strTbl2 & " <TD><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(.Item("Remarks"))) & "&nbsp;</FONT> </TD></TR>"
                                End With
                            Next
                            strTbl2 = strTbl2 & " </Table><P></P>"
                        End With
                    End If
                Catch ex As Exception
                    ' Suppose strTbl2 was 4000 characters long at the section start and an error
                    ' hits the third fabric row. Substring(0, 4000) then drops the heading and the
                    ' two rows already added. An error before anything was appended, such as table
                    ' 1 being missing, leaves the length equal and shows no message.
                    If Len(strTbl2) > intFabStart Then
                        strTbl2 = strTbl2.Substring(0, intFabStart)
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, Text)
                    End If
                End Try
                ' From here the body grain, interlining and delivery sections are always printed,
                ' whatever happened in the fabric section.
                strTbl2 = strTbl2 & "<H4><U>BODY GRAIN</U></h4>"
                strTbl2 = strTbl2 & "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                strTbl2 = strTbl2 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Body Grain Special </FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & IIf(Trim(.Item("SBGSpecial")) = "Y", "Yes", "No") & " &nbsp;</FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1 color=Black>Body Grain Normal</FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & IIf(Trim(.Item("SBGNormal")) = "Y", "Yes", "No") & "&nbsp; </FONT> </TD></TR> "
                strTbl2 = strTbl2 & " </Table><P></P>"
                strTbl2 = strTbl2 & "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                strTbl2 = strTbl2 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Interlining Type</FONT> </TD> "
                ' Interlining values are free text and are HTML-encoded, unlike the Yes/No flags
                ' above.
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & HtmlText(Trim(.Item("IInterType"))) & "&nbsp; </FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1 color=Black>Interlining Placement</FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & HtmlText(Trim(.Item("IINTERPLACE"))) & "&nbsp; </FONT> </TD> </TR>"

                strTbl2 = strTbl2 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Interlining Graining</FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & HtmlText(Trim(.Item("IInterGrain"))) & "&nbsp; </FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1 color=Black>Special Instruction</FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & HtmlText(Trim(.Item("ISPECIALINST"))) & "&nbsp; </FONT> </TD> </TR>"

                strTbl2 = strTbl2 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Amendment Required</FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & HtmlText(Trim(.Item("IInterGrain"))) & " &nbsp;</FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1 color=Black>Amendment Required</FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & HtmlText(Trim(.Item("IAmendment"))) & "&nbsp; </FONT> </TD> </TR>"
                strTbl2 = strTbl2 & " </Table><P></P>"

                strTbl2 = strTbl2 & "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                strTbl2 = strTbl2 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Other Instructions </FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & HtmlText(Trim(.Item("OOtherInst"))) & "&nbsp; </FONT> </TD> "
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1 color=Black>Delivery Required</FONT> </TD> "
                ' CDate converts IDeliveryOn and the result is printed in the current culture's
                ' date format, then a hyphen and the trimmed ReqTime text. A DBNull or unparsable
                ' date throws into the outer Catch.
                strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & CDate(.Item("IDeliveryOn")) & Trim("-") & HtmlText(Trim(.Item("ReqTime"))) & " &nbsp;</FONT> </TD></TR> "
                strTbl2 = strTbl2 & " </Table><P></P>"
                ' Val reads the leading number of JobNo, and any non-zero result reads as True.
                ' "0" or text without a leading digit skips the pattern department section, while
                ' "12A" gives 12 and shows it.
                If Val(.Item("JobNo")) Then
                    strTbl2 = strTbl2 & "<H6><U>Pattern Department : </U></h6>"
                    strTbl2 = strTbl2 & "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                    strTbl2 = strTbl2 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Job No.- Date </FONT> </TD> "
                    strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & HtmlText(Trim(.Item("JobNo"))) & "-" & CDate(.Item("JobDate")) & "&nbsp; </FONT> </TD> "
                    strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1 color=Black>Delivery Confirm On.</FONT> </TD> "
                    ' The completion time text is parsed by CDate and formatted in 12-hour form.
                    ' For example, "14:05" becomes "02:05:00 PM" under a culture whose PM
                    ' designator is "PM".
                    strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & CDate(.Item("JTobeCompDate")) & " " & Format(CDate((Trim(.Item("JTobeComptime")))), "hh:mm:ss tt") & "&nbsp; </FONT> </TD></TR> "
                    strTbl2 = strTbl2 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Remarks </FONT> </TD> "
                    strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> " & HtmlText(Trim(.Item("JRemarks"))) & "&nbsp; </FONT> </TD> "
                    strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                    strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1> &nbsp; </FONT> </TD></TR> "
                    strTbl2 = strTbl2 & " </Table><P></P>"
                End If
                ' The signature block uses a borderless table. Its first row holds the three
                ' captions, then comes a spacer row, then the names beneath them.
                strTbl2 = strTbl2 & "<TABLE border=0 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                strTbl2 = strTbl2 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Revived By </FONT> </TD> "
                strTbl2 = strTbl2 & " <TD Align =Center> <Font Face=Verdana size=1> Requested By </FONT> </TD> "
                strTbl2 = strTbl2 & " <TD Align=Center> <Font Face=Verdana size=1 color=Black>For " & HtmlText(Trim(txtCompany.Text)) & "&nbsp; </FONT></TD> "
                strTbl2 = strTbl2 & " <TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD>&nbsp;</TD></TR>"
                ' This reads the same row 0 of table 0 as the enclosing With, written out in full.
                strTbl2 = strTbl2 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD Align=Left> <Font Face=Verdana size=1 > " & HtmlText(Trim(DataSetpat.Tables(0).Rows(0).Item("JRevived"))) & " &nbsp;</FONT> </TD> "
                ' The name shown under "Requested By" is the logged-in user from gblUserDet, not a
                ' value from the pattern record.
                strTbl2 = strTbl2 & " <TD Align=Center> <Font Face=Verdana size=1> " & HtmlText(Trim(gblUserDet.strUserName)) & " &nbsp;</FONT> </TD> "
                strTbl2 = strTbl2 & " <TD Align=Center> <Font Face=Verdana size=1 color=Black>Authorised Signature</FONT> </TD></TR> "
                strTbl2 = strTbl2 & " </Table><P></P>"

                ' The CAD marking table and the receipt block are both included only when chkMark
                ' is ticked at print time.
                If chkMark.Checked = True Then
                    ' The CAD section is measured from this length so that a failure inside it can
                    ' be cut back to here without touching earlier sections.
                    Dim intCadStart As Integer = Len(strTbl2)
                    Try
                        ' As with the fabric section, the first row's Content gates the whole
                        ' table, and errors are handled the same way.
                        If Len(DataSetpat.Tables(2).Rows(0).Item("Content")) Then
                            strTbl2 = strTbl2 & "<H6><U>Cad Marking </U><H6>"
                            strTbl2 = strTbl2 & "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                            strTbl2 = strTbl2 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD Align=Center> <Font Face=Verdana size=1 color=Black>Fabric/Trims Description</FONT> </TD> "
                            strTbl2 = strTbl2 & "<TD Align=Center> <Font Face=Verdana size=1 Color=Black>Wastage%</FONT> </TD>"
                            strTbl2 = strTbl2 & "<TD Align=Center> <Font Face=Verdana size=1 Color=Black>Fusion Shrinkage%</FONT> </TD>"
                            strTbl2 = strTbl2 & "<TD Align=Center> <Font Face=Verdana size=1 Color=Black>Sewing Shrinkage%</FONT> </TD>"
                            strTbl2 = strTbl2 & "<TD Align=Center> <Font Face=Verdana size=1 Color=Black>Cons/Pcs(Mtrs)</FONT> </TD></TR>"
                            With DataSetpat.Tables(2)
                                For NodeNumber = 0 To .Rows.Count - 1
                                    With .Rows(NodeNumber)
                                        strTbl2 = strTbl2 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(.Item("Content"))) & "/" & HtmlText(Trim(.Item("Weaven"))) & "&nbsp;</FONT> </TD>"
                                        ' Val then Format "#0.00" gives two decimals with at least
                                        ' one integer digit. For example, "3.5" prints "3.50" and
                                        ' a non-numeric value prints "0.00".
                                        strTbl2 = strTbl2 & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(.Item("Wastage")), "#0.00") & "&nbsp;</FONT> </TD>"
                                        strTbl2 = strTbl2 & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(.Item("FusShrink")), "#0.00") & "&nbsp;</FONT> </TD>"
                                        strTbl2 = strTbl2 & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(.Item("SewShrink")), "#0.00") & "&nbsp;</FONT> </TD>"
                                        strTbl2 = strTbl2 & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(.Item("ConsPerPc")), "#0.00") & "&nbsp;</FONT> </TD></TR>"
                                    End With
                                Next
                                strTbl2 = strTbl2 & " </Table><P></P>"
                            End With
                        End If
                    Catch ex As Exception
                        ' As with the fabric section, an error before the heading was appended
                        ' leaves the length equal, so no message is shown and nothing is removed.
                        If Len(strTbl2) > intCadStart Then
                            strTbl2 = strTbl2.Substring(0, intCadStart)
                            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Text)
                        End If
                    End Try
                    ' The receipt block only appends fixed text, and its Catch discards any error
                    ' without a message.
                    Try
                        strTbl2 = strTbl2 & "<TABLE border=0 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                        strTbl2 = strTbl2 & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Recvd Date and Time </FONT> </TD> "
                        strTbl2 = strTbl2 & "<TD>&nbsp;</TD>"
                        strTbl2 = strTbl2 & "<TD>&nbsp;</TD></TR>"
                        strTbl2 = strTbl2 & " <TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD>&nbsp;</TD>"
                        strTbl2 = strTbl2 & "<TD>&nbsp;</TD>"
                        strTbl2 = strTbl2 & "<TD>&nbsp;</TD></TR>"
                        strTbl2 = strTbl2 & "<TR bordercolordark=White  bordercolorlight=Gray><TD> <Font Face=Verdana size=1 color=Black>Merchant Sign:</FONT> </TD> "
                        strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1 color=Black>Sample/Pattern Incharge sign:</FONT> </TD> "
                        strTbl2 = strTbl2 & " <TD> <Font Face=Verdana size=1 color=Black>Authorised By:</FONT> </TD></TR> "
                        strTbl2 = strTbl2 & " </Table><P></P>"
                    Catch ex As Exception
                    End Try
                End If
                ' The closing tags are set only here, inside the With, so they are written only
                ' when table 0 row 0 was readable.
                strEndHTML = "</Body></Html>"
            End With
            ' The parts go to the file in page order. A header skipped because there were no
            ' tables leaves strTbl1 as Nothing, and StreamWriter.Write writes nothing for a null
            ' string.
            str.Write(strStartHTML)
            str.Write(strTbl1)
            str.Write(strTbl2)
            str.Write(strEndHTML)
            ' Closing the writer flushes its buffer into the stream and closes that stream. The
            ' file has to be complete on disk before the viewer opens it.
            str.Close()
            stream.Close()
            ' A new report window is created on every print, each one pointed at the same
            ' Report.html path.
            Dim frmRep As New frmReports
            frmRep.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            frmRep.Show()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
            ' The stream is closed before Kill, because the file cannot be deleted while the
            ' stream holds it open. Deleting it means no half-written report is left behind for a
            ' later viewer.
            If stream IsNot Nothing Then stream.Close()
            If Len(Dir$(Application.CommonAppDataPath & "\Report.html")) Then Kill(Application.CommonAppDataPath & "\Report.html")
        End Try
    End Sub

    ''' <summary>
    ''' Encodes free text with WebUtility.HtmlEncode before it goes into the markup. Callers pass
    ''' the result of Trim, which never returns Nothing. Numbers, Yes/No flags and dates are
    ''' inserted without it.
    ''' </summary>
    Private Shared Function HtmlText(ByVal value As String) As String
        Return System.Net.WebUtility.HtmlEncode(value)
    End Function

End Class
