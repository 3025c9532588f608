' Turns goods receipt data from the WovenService web service into an HTML statement and shows it
' in a report window. Each public sub fetches the receipts for one purchase number as XML and
' converts them to a DataSet. It then builds an HTML table with one row per DataRow, writes it to
' Report.html under CommonAppDataPath and opens that file in a new frmReports. The two subs share
' no state, but both write the same file path, so the newest report replaces the file of the one
' before. Option Strict Off allows the late-bound comparisons and Val calls on DataRow values, and
' any exception ends in a message box rather than leaving the sub.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Web.Mail
Imports System.IO
Imports System.Net.Mail
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Partial Module ModReport


    ''' <summary>
    ''' Builds the fabric or trims statement that StrTag selects, for purchase number intPoNo;
    ''' StrSupplier is not read here. The tag picks the service call, the caption and the extra
    ''' columns in both the header row and every data row, so the two tag branches must stay in step
    ''' or cells will sit under the wrong headings.
    ''' </summary>
    Public Sub Win_FabGrStatement(ByVal intPoNo As String, ByVal StrSupplier As String, ByVal StrTag As String)
        Dim StrResult As String
        Dim strCaption As String
        Dim xmlDoc As New Xml.XmlDocument
        Dim obj As New Target.WovenServ.WovenService
        Dim DSLH As New DataSet
        Dim strBodyText As String
        Dim strSalUnit As String
        Dim strSalGSTNo As String
        Dim strSalUnitAdd As String
        Dim StrPoNo, StrPoDt, StrPoRef, StrSupNo As String
        Dim lPageHeight As Integer

        Try
            strCaption = ""
            StrPoRef = ""
            StrPoDt = ""
            StrSupNo = ""

            ' The match is exact and case-sensitive. Any tag other than "FGRS" or "TGRS" leaves
            ' StrResult unassigned, so LoadXml below raises an exception and the Catch block
            ' reports it.
            If StrTag = "FGRS" Then
                ' The number is trimmed before the call, so " 123 " and "123" fetch the same
                ' receipts.
                StrResult = obj.GrFabric(VB.Trim(intPoNo)).OuterXml
                strCaption = "Fabric Goods Receipt Statement"
                lPageHeight = 1950
            ElseIf StrTag = "TGRS" Then
                StrResult = obj.GrTrims(VB.Trim(intPoNo)).OuterXml
                strCaption = "Trims Goods Receipt Statement"
                lPageHeight = 1750
            End If

            xmlDoc = New Xml.XmlDocument
            xmlDoc.LoadXml(StrResult)
            ' Only the first table of this DataSet is read below.
            DSLH = cnvtToDs(xmlDoc)

            ' A DataSet with no tables gives no report and no message. A table with no rows still
            ' passes this test, and Rows(0) on the next line then throws, which ends in the error
            ' message box.
            If DSLH.Tables.Count > 0 Then
                Dim drh As DataRow
                Dim dri As DataRow
                drh = DSLH.Tables(0).Rows(0)
                StrResult = "<Html><Center><Body><H4 Align=Center > <Font Face=Verdana> " & "" & "</Font> " & "</H4>" 'Header Margin
                StrResult = StrResult & "<center><Font Face='Courier New' size=4 ><u><b>" & VB.Trim(strCaption) & "</b></u></font></center><BR>" 'Main Heading
                StrResult = StrResult & "<BR><table border=1 CellSpacing  = 0 width =1000 bordercolordark=white bordercolorlight=gray>" 'Table Border
                StrResult = StrResult + "<TR bordercolordark=White  bordercolorlight=Gray>"

                ' The header has eight shared columns, then four fabric columns or three trims
                ' columns, then seven quantity columns: 19 cells for fabric and 18 for trims. Each
                ' data row below must produce the same count.
                If StrTag = "FGRS" Then
                    StrResult = StrResult + " <TD Align = Center Width = 30><B><Font size = 2 >PoNo  </Font></B></TD>"
                ElseIf StrTag = "TGRS" Then
                    StrResult = StrResult + " <TD Align = Center Width = 30><B><Font size = 2 >PurNo  </Font></B></TD>"
                End If

                StrResult = StrResult + " <TD Align = Center Width = 35><B><Font size = 2 >PoDt  </Font></B></TD>"
                StrResult = StrResult + " <TD Align = Center Width = 35><B><Font size = 2 >DelDt</Font></B></TD>"
                StrResult = StrResult + " <TD Align = Center Width = 160><B><Font size = 2 >Vendor</Font></B></TD>"
                StrResult = StrResult + " <TD Align = Center Width = 25><B><Font size = 2 >GrNo</Font></B></TD>"
                StrResult = StrResult + " <TD Align = Center Width = 35><B><Font size = 2 >GrDt</Font></B></TD>"
                StrResult = StrResult + " <TD Align = Center Width = 25><B><Font size = 2 >DcNo</Font></B></TD>"
                StrResult = StrResult + " <TD Align = Center Width = 35><B><Font size = 2 >DcDate</Font></B></TD>"


                If StrTag = "FGRS" Then

                    StrResult = StrResult + " <TD Align = Center Width = 80><B><Font size = 2 >Content</Font></B></TD>"
                    StrResult = StrResult + " <TD Align = Center Width = 80><B><Font size = 2 >Color</Font></B></TD>"
                    StrResult = StrResult + " <TD Align = Center Width = 160><B><Font size = 2 >CntCns</Font></B></TD>"
                    StrResult = StrResult + " <TD Align = Center Width = 50><B><Font size = 2 >Width</Font></B></TD>"

                ElseIf StrTag = "TGRS" Then
                    StrResult = StrResult + " <TD Align = Center Width = 140><B><Font size = 2 >Item/Description </Font></B></TD>"
                    StrResult = StrResult + " <TD Align = Center Width = 70><B><Font size = 2 >ItColor</Font></B></TD>"
                    StrResult = StrResult + " <TD Align = Center Width = 70><B><Font size = 2 >ItSize</Font></B></TD>"
                End If

                StrResult = StrResult + " <TD Align = Right  align = center Width = 50><B><Font size = 2 >Unit  </Font></B></TD>"
                StrResult = StrResult + " <TD Align = Right Width = 60 align = center><B><Font size = 2 >OrderQty</Font></B></TD>"
                StrResult = StrResult + " <TD Align = Right Width = 60 align = center><B><Font size = 2 >Rec Qty</Font></B></TD>"
                StrResult = StrResult + " <TD Align = Right Width = 60 align = center><B><Font size = 2 >Qc Pass</Font></B></TD>"
                StrResult = StrResult + " <TD Align = Right Width = 60 align = center><B><Font size = 2 >Rej Qty</Font></B> </TD>"
                StrResult = StrResult + " <TD Align = Right Width = 60 align = center><B><Font size = 2 >Shortage</Font></B> </TD>"
                StrResult = StrResult + " <TD Align = Right Width = 60 align = center><B><Font size = 2 >Excess Qty</Font></B> </TD>"
                StrResult = StrResult + " </TR>"
                drh = Nothing

                Dim lCnt As Long
                ' One HTML row is written per DataRow, in table order.
                For lCnt = 0 To DSLH.Tables(0).Rows.Count - 1
                    dri = DSLH.Tables(0).Rows(lCnt)
                    StrResult = StrResult + "<TR bordercolordark=White  bordercolorlight=Gray>"

                    If StrTag = "FGRS" Then
                        ' Because Option Strict is off, the trimmed PoNo text is converted to a
                        ' number for the comparison, so "0" or "00" gives an empty cell. Text that
                        ' cannot be read as a number makes the comparison throw, and the Catch
                        ' block abandons the report. The trailing &nbsp; keeps the cell from being
                        ' empty when the value is blank.
                        StrResult = StrResult + "<TD><Font size = 2 >" & IIf(VB.Trim(dri("PoNo")) = 0, "", VB.Trim(dri("PoNo"))) & " &nbsp; </Font></TD>"
                    ElseIf StrTag = "TGRS" Then
                        ' Trims rows compare with an empty string instead, so the trimmed PurNo is
                        ' printed either way.
                        StrResult = StrResult + "<TD><Font size = 2 >" & IIf(VB.Trim(dri("PurNo")) = "", "", VB.Trim(dri("PurNo"))) & " &nbsp; </Font></TD>"
                    End If
                    ' Dates are compared as text with the literal "01/01/1900", and only that
                    ' exact spelling is blanked; "1/1/1900" would be printed as is.
                    StrResult = StrResult + "<TD><Font size = 2 >" & IIf(VB.Trim(dri("PoDt")) = "01/01/1900", "", VB.Trim(dri("PoDt"))) & " &nbsp;</Font></TD>"
                    StrResult = StrResult + "<TD><Font size = 2 >" & IIf(VB.Trim(dri("DelDt")) = "01/01/1900", "", VB.Trim(dri("DelDt"))) & " &nbsp;</Font></TD>"
                    ' VB.Left keeps at most 25 characters, so a 30-character vendor shows only its
                    ' first 25.
                    StrResult = StrResult + "<TD><Font size = 2 >" & VB.Left(VB.Trim(dri("Vendor")), 25) & " &nbsp;</Font></TD>"
                    StrResult = StrResult + "<TD><Font size = 2 >" & IIf(VB.Trim(dri("GrNo")) = 0, "", VB.Trim(dri("GrNo"))) & " &nbsp;</Font></TD>"
                    ' The column is tested as "GrDt" and read as "GrDT". A DataTable resolves a
                    ' name without an exact-case match case-insensitively, so both reach the same
                    ' column as long as only one column differs from that name in case alone. The
                    ' DcDt lookups below rely on the same rule.
                    StrResult = StrResult + "<TD><Font size = 2 >" & IIf(VB.Trim(dri("GrDt")) = "01/01/1900", "", VB.Trim(dri("GrDT"))) & "&nbsp;</Font></TD>"
                    StrResult = StrResult + "<TD><Font size = 2 >" & VB.Trim(dri("DcNo")) & " &nbsp;</Font></TD>"
                    StrResult = StrResult + "<TD><Font size = 2 >" & IIf(VB.Trim(dri("DcDt")) = "01/01/1900", "", VB.Trim(dri("DcDT"))) & " &nbsp;</Font></TD>"

                    If VB.Trim(StrTag) = "FGRS" Then
                        ' Content, Color and Counts are cut to 25 characters, while Width is
                        ' printed in full. Counts fills the CntCns heading.
                        StrResult = StrResult + "<TD><Font size = 2 >" & VB.Left(VB.Trim(dri("Content")), 25) & " &nbsp;</Font></TD>"
                        StrResult = StrResult + "<TD><Font size = 2 >" & VB.Left(VB.Trim(dri("Color")), 25) & " &nbsp;</Font></TD>"
                        StrResult = StrResult + "<TD><Font size = 2 >" & VB.Left(VB.Trim(dri("Counts")), 25) & " &nbsp;</Font></TD>"
                        StrResult = StrResult + "<TD><Font size = 2 >" & VB.Trim(dri("Width")) & "  &nbsp;</Font></TD>"
                    ElseIf VB.Trim(StrTag) = "TGRS" Then
                        ' TrimType fills the Item/Description heading, and colour and size are cut
                        ' to 25 characters like the fabric fields.
                        StrResult = StrResult + "<TD><Font size = 2 > " & VB.Left(VB.Trim(dri("TrimType")), 25) & " &nbsp; </Font></TD>"
                        StrResult = StrResult + "<TD><Font size = 2 >" & VB.Left(VB.Trim(dri("ItColor")), 25) & " &nbsp;</Font></TD>"
                        StrResult = StrResult + "<TD><Font size = 2 >" & VB.Left(VB.Trim(dri("Itsize")), 25) & " &nbsp;</Font></TD>"
                    End If

                    StrResult = StrResult + "<TD><Font size = 2 >" & VB.Trim(dri("Unit")) & " &nbsp;</Font></TD>"

                    ' Val reads only the leading number in the value's text, and "#0.00" prints
                    ' two decimals. For example, "12.5" gives 12.50, "7 kg" gives 7.00, "1,200"
                    ' stops at the comma and gives 1.00, and empty or non-numeric text gives 0.00.
                    ' The same rule applies to all six quantity columns.
                    StrResult = StrResult + "<TD Align = Right><Font size = 2 >" & Format(Val(dri("Ordered")), "#0.00") & " &nbsp;</Font></TD>"
                    StrResult = StrResult + "<TD Align = Right><Font size = 2 >" & Format(Val(dri("Received")), "#0.00") & "&nbsp;</Font></TD>"
                    StrResult = StrResult + "<TD Align = Right><Font size = 2 >" & Format(Val(dri("QcPass")), "#0.00") & " &nbsp;</Font></TD>"
                    StrResult = StrResult + "<TD Align = Right><Font size = 2 >" & Format(Val(dri("Reject")), "#0.00") & " &nbsp;</Font></TD>"
                    StrResult = StrResult + "<TD Align = Right><Font size = 2 >" & Format(Val(dri("Shortage")), "#0.00") & " &nbsp;</Font></TD>"
                    StrResult = StrResult + "<TD Align = Right><Font size = 2 >" & Format(Val(dri("Excess")), "#0.00") & " &nbsp;</Font></TD>"
                    StrResult = StrResult + "</TR>"
                    dri = Nothing
                Next

                StrResult = StrResult + "</TABLE>"
                StrResult = StrResult + "</Body></Center></Html>"

                ' Any earlier Report.html is deleted before writing, and FileMode.Create would
                ' truncate it anyway. Both subs use this one path, so the new report overwrites
                ' the file of the previous one.
                If Len(Dir(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html", vbNormal)) <> 0 Then ' if File present ?
                    Kill(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html")
                End If
                Dim fsO As New FileStream(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html", FileMode.Create)
                Dim sw As New StreamWriter(fsO)
                sw.Write(StrResult)
                ' The writer is closed before the form loads the file, so all of the text has been
                ' flushed to disk by then.
                sw.Close()
                fsO.Close()
                ' Each call opens a new, non-modal report form, so several can be open at once,
                ' all pointing at the same file path.
                Dim frm As New frmReports
                frm.WebControl.Navigate2(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html")
                frm.Show()
            End If

        Catch ex As Exception
            ' The full exception text, stack trace included, is shown, and no report window opens.
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly, "Gr Stock Reports")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Builds the "Others" statement for purchase number intPoNo. It always uses the trims service
    ''' and puts StrSupplier, intPoNo and the first row's dates in a header block above an
    ''' eight-column item table.
    ''' </summary>
    Public Sub Win_OthersGrStatement(ByVal intPoNo As Long, ByVal StrSupplier As String)
        Dim StrResult As String
        Dim strCaption As String
        Dim xmlDoc As New Xml.XmlDocument
        Dim obj As New Target.WovenServ.WovenService
        Dim Ds As New DataSet
        Dim strBodyText As String
        Dim StrPoNo, StrPoDt, StrPoRef, StrSupNo As String
        Dim lCnt, lPageHeight As Long

        Try

            StrResult = obj.GrTrims(intPoNo).OuterXml
            ' The XML text is passed straight to GetDataSet. If the resulting DataSet has no
            ' table, Tables(0) on the next line throws and the Catch block reports it.
            Ds = GetDataSet(StrResult, "")

            ' A table with no rows gives no report and no message.
            If Ds.Tables(0).Rows.Count > 0 Then
                Dim dr As DataRow
                Dim lRowCnt As Long
                ' Only the first row supplies PoDt and DelDt for the header block, so different
                ' dates in later rows never appear there.
                dr = Ds.Tables(0).Rows(0)
                strBodyText = "<Html><Body><Center>"
                strBodyText = strBodyText & "<Font Face='Courier New' size=4><u><b>Others Goods Receipt Statement</b></u></font></center><BR>"
                strBodyText = strBodyText & "<table border=1 CellSpacing  = 0 width =45% bordercolordark=white bordercolorlight=gray>"

                strBodyText = strBodyText & "<TR bordercolordark=White  bordercolorlight=Gray>"
                strBodyText = strBodyText & "<TD width = 45%><Font size = 3><B>Supplier Name </B> </Font></TD>"
                ' The supplier name and purchase number come from the arguments as passed in, not
                ' from the service data.
                strBodyText = strBodyText & "<TD Width = 70%><Font size = 2>" & StrSupplier & "</Font></TD></TR>"
                strBodyText = strBodyText & "<TR bordercolordark=White  bordercolorlight=Gray>"
                strBodyText = strBodyText & "<TD><Font size = 3 ><B>PurNo : </B></Font></TD>"
                strBodyText = strBodyText & "<TD><Font size = 2>" & intPoNo & "</Font></TD></TR>"

                strBodyText = strBodyText & "<TR bordercolordark=White  bordercolorlight=Gray>"
                strBodyText = strBodyText & "<TD><Font size = 3><B>PoDate </B> </Font></TD></B>"
                ' Header dates are printed as trimmed text without the "01/01/1900" blanking that
                ' the item rows apply.
                strBodyText = strBodyText & "<TD><Font size = 2><Font size = 2>" & Trim(dr("PoDt")) & "</Font></TD></TR>"
                strBodyText = strBodyText & "<TR bordercolordark=White  bordercolorlight=Gray>"
                strBodyText = strBodyText & "<TD><Font size = 3><B>Del Date </B> </Font></TD>"
                strBodyText = strBodyText & "<TD><Font size = 2 ><Font size = 2>" & Trim(dr("DelDt")) & "</Font><BR></TD></TR>"
                strBodyText = strBodyText & "</Table>"

                strBodyText = strBodyText & "<Center><table border=1 CellSpacing  = 0 width =800 bordercolordark=white bordercolorlight=gray>"
                strBodyText = strBodyText & "<TR bordercolordark=White  bordercolorlight=Gray>"
                strBodyText = strBodyText & "<TD Width = 60 align = Center><B><Font size = 2>GR No </Font></B></TD>"
                strBodyText = strBodyText & "<TD width = 75 align = Center><B><Font size = 2>GR Date </Font></B></TD>"
                strBodyText = strBodyText & "<TD width = 75 align = Center><B><Font size = 2>Dc No </Font></B></TD>"
                strBodyText = strBodyText & "<TD width = 75 align = Center><B><Font size = 2>DC Dt </Font></B></TD>"
                strBodyText = strBodyText & "<TD width = 170 align = Center><B><Font size = 2>Item </Font></B></TD>"
                strBodyText = strBodyText & "<TD width = 120 align = Center><B><Font size = 2>Unit </Font></B></TD>"
                strBodyText = strBodyText & "<TD width = 70 align = Center><B><Font size = 2>Ord Qty </Font></B></TD>"
                strBodyText = strBodyText & "<TD width  = 70 align = Center><B><Font size = 2>Rec Qty </Font></B></TD>"
                strBodyText = strBodyText & "</TR>"
                dr = Nothing

                For lCnt = 0 To Ds.Tables(0).Rows.Count - 1
                    dr = Ds.Tables(0).Rows(lCnt)
                    strBodyText = strBodyText & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    ' The GR number and the two date columns follow the same rules as the fabric
                    ' and trims report: a GR number that reads as zero and the exact text
                    ' "01/01/1900" both print as empty cells.
                    strBodyText = strBodyText & "<TD Width = 60 align = Center><Font size = 2>" & IIf(VB.Trim(dr("GRNo")) = 0, "", VB.Trim(dr("GRNO"))) & " &nbsp; </Font></TD>"
                    strBodyText = strBodyText & "<TD width = 75 align = Center><Font size = 2>" & IIf(VB.Trim(dr("GRDt")) = "01/01/1900", "", VB.Trim(dr("GrDt"))) & "&nbsp;</Font></TD>"
                    strBodyText = strBodyText & "<TD width = 75 align = Center><Font size = 2>" & VB.Trim(dr("DcNO")) & " &nbsp;</Font></TD>"
                    strBodyText = strBodyText & "<TD width = 75 align = Center><Font size = 2>" & IIf(VB.Trim(dr("DCDt")) = "01/01/1900", "", VB.Trim(dr("DCDt"))) & " &nbsp;</Font></TD>"
                    ' TrimType is printed in full here, unlike the 25-character cut in the fabric
                    ' and trims report.
                    strBodyText = strBodyText & "<TD width = 170 align = Center><Font size = 2>" & VB.Trim(dr("TrimType")) & " &nbsp;</Font></TD>"
                    strBodyText = strBodyText & "<TD width = 120 align = Center><Font size = 2>" & VB.Trim(dr("Unit")) & " &nbsp;</Font></TD>"
                    ' Quantities use the same Val and "#0.00" conversion, so "7 kg" prints 7.00
                    ' and empty text prints 0.00.
                    strBodyText = strBodyText & "<TD width = 70 align = Right><Font size = 2>" & Format(Val(dr("Ordered")), "#0.00") & " &nbsp;</Font></TD>"
                    strBodyText = strBodyText & "<TD width  = 70 align = Right><Font size = 2>" & Format(Val(dr("Received")), "#0.00") & " &nbsp;</Font></TD>"
                    strBodyText = strBodyText & "</TR>"
                    dr = Nothing
                Next

                strBodyText = strBodyText & "</Center></TABLE>"
                strBodyText = strBodyText & "</Body></Html>"

                ' This is the same shared Report.html path that the fabric and trims report uses,
                ' so either report replaces the other's file.
                If Len(Dir(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html", vbNormal)) <> 0 Then ' if File present ?
                    Kill(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html")
                End If
                Dim fsO As New FileStream(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html", FileMode.Create)
                Dim sw As New StreamWriter(fsO)
                sw.Write(strBodyText)
                sw.Close()
                fsO.Close()
                Dim frm As New frmReports
                frm.WebControl.Navigate2(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html")
                frm.Show()
            End If
        Catch ex As Exception
            ' The message box title differs from the fabric and trims report, which tells the two
            ' error sources apart.
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly, "Others Stock Reports")
            Exit Sub
        End Try
    End Sub

End Module
