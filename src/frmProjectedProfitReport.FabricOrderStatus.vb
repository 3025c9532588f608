Option Strict Off
Option Explicit On


Imports System.IO
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Imports ADODB
Imports System.Web.Mail
Imports System.Drawing.Printing
Imports System.Drawing
Imports Target.UtilFacility

Partial Public Class frmProjectedProfitReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the fabric order status report as one HTML string from two queries run through
    ''' WovenService, writes it to Report.html under CommonAppDataPath, and opens it in a new
    ''' frmReports window. StrCOnd is appended directly after the base WHERE clause, so it must
    ''' begin with its own connector. StrFields is spliced into the SELECT list as written. StrHead
    ''' is printed as a bold line under the title.
    ''' </summary>
    Public Sub Win_FabricOrderStatus(Optional ByVal StrCOnd As String = "", Optional ByVal StrCaption As String = "", Optional ByVal StrFields As String = "", Optional ByVal StrHead As String = "", Optional ByVal blnStyle As Boolean = False, Optional ByVal Pending As Boolean = False)
        ' PoDate, DelDate and SupName remember the last PO values printed, across all rows. The
        ' chk* strings remember the last value printed in each grouping column so that repeats can
        ' be blanked.
        Dim PoDate, DelDate, SupName, WeaveType, chkFabColor, chkReference As String
        ' Despite its name this is a Double, so job numbers are compared numerically through Val.
        Dim strchkJobNo As Double
        ' False means the next grouping cell must be printed. It is set True after each row and
        ' set back to False whenever a grouping column prints a new value.
        Dim strcess As Boolean
        Dim strTitle As String
        Dim chkOrdNo, chkStyle, chkArtNo, chkItemType As String
        Dim chkContent, chkWeavetype, chkCount, chkWidth, chkItemCode As String
        Dim ItemCode, lnReference As Integer
        Dim Loc1, Loc2, Loc3, Loc4, Loc5, Loc6, Loc7, Loc8, Loc9, Loc11, Loc12 As Integer
        Dim Width As Integer
        Dim xmlPrinter As String
        Dim ab() As DataRow
        Dim strQry As String
        Dim ds As DataSet, dsPO As DataSet
        ' ExecuteQuery takes the SQL text and returns a node whose OuterXml is turned into a
        ' DataSet by GetDataSet.
        Dim WovenService As New Target.WovenServ.WovenService

        ds = New DataSet
        dsPO = New DataSet

        Try
            Dim xmlFabOrderStatus As String = Nothing
            If blnStyle = True Then

                ' strQry is still Nothing here, and concatenating with Nothing gives a plain
                ' string. In style mode Ipono is renamed JobNo, and rows are grouped per job,
                ' style and fabric colour.
                strQry = strQry & " select Ipono as JobNo,Style,FabColor," & Trim(StrFields) & " from RptOrderStatusFabric where 1=1 " & Trim(StrCOnd) & " group by Ipono,Style,Fabcolor"
                ' The match is a case-insensitive substring test on the field list, so any field
                ' text containing "garqty" or "cons" adds that column to the GROUP BY.
                If InStr(LCase(Trim(StrFields)), "garqty") > 0 Then
                    strQry = strQry & ",GarQty"
                End If
                If InStr(LCase(Trim(StrFields)), "cons") > 0 Then
                    strQry = strQry & ",cons"
                End If
            Else
                ' Detail mode joins fabric, summary and booked-order rows on IpoNo, OrderNo and
                ' Style. DISTINCT removes duplicate joined rows. The caller's condition may use
                ' the S. and O. aliases.
                strQry = strQry & " Select Distinct S.IpoNo,S.Style,S.color," & Trim(StrFields) & " From FabricMst as F,bOrdStatusFabSummary as S,  QryBookedOrders as O  Where(F.Fabid = S.Fabid And S.Ipono = O.Ipono and S.OrderNo=O.Orderno and S.Style=O.Style) " & Trim(StrCOnd)
            End If

            If Pending = True Then
                strTitle = "ORDER STATUS FOR FABRIC - PENDING ORDERS"
            Else

                strTitle = "ORDER STATUS FOR FABRIC"
            End If
            ' A result with no tables is treated as no records, and the method stops before any
            ' HTML or file is produced.
            xmlFabOrderStatus = WovenService.ExecuteQuery(strQry).OuterXml
            ds = GetDataSet(xmlFabOrderStatus, "")
            If ds.Tables.Count = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, "Fabric Order Status")
                Exit Sub
            End If

            ' The PO columns are dropped from the main table because their values are taken from
            ' the second query. They are appended after the data columns of each row.
            If ds.Tables(0).Columns.Contains("PoNo_Date") Then
                ds.Tables(0).Columns.Remove("PoNo_Date")
            End If
            If ds.Tables(0).Columns.Contains("DelDate") Then
                ds.Tables(0).Columns.Remove("DelDate")
            End If
            If ds.Tables(0).Columns.Contains("Supplier") Then
                ds.Tables(0).Columns.Remove("Supplier")
            End If


            ' The condition is lowercased, and every "o." and "s." is replaced by a space, so that
            ' columns become unqualified. The same text is then reused against FabRPono. The later
            ' InStr checks for "ipono" and "style" also read this lowercased text.
            StrCOnd = Replace(LCase(StrCOnd), "o.", " ")
            StrCOnd = Replace(LCase(StrCOnd), "s.", " ")

            ' PoDate joins the PO number and podt1 with a space between them, and style 103
            ' formats the date as day/month/year. Each PO row carries ipono, style and color so it
            ' can be matched to a report row later.
            strQry = " select convert(varchar(10),pono) + ' ' + convert(varchar(30),podt1,103) as PoDate,DelDt as DelDate,Vendor as Supplier,ipono,style,color" & " from FabRPono as O where 1=1" & Trim(StrCOnd)
            xmlFabOrderStatus = WovenService.ExecuteQuery(strQry).OuterXml
            dsPO = GetDataSet(xmlFabOrderStatus, "")

            ' xmlPrinter starts as Nothing and the whole page is built by string concatenation.
            ' Cell values are inserted as they come from the data.
            xmlPrinter = xmlPrinter + "<Html><Body>"
            xmlPrinter = xmlPrinter + "<center><Font Face='Verdana' size=4><b>" & strTitle & "</b></font></center><BR>"
            xmlPrinter = xmlPrinter + "<Font Face='Verdana' size=2><b>" & Trim(StrHead) & "</b></font><BR>"

            If ds.Tables.Count <> 0 Then
                Dim Confirm As String
                ' The row count is shown first. Answering No ends the method before any file is
                ' written. With Option Strict off, the String result is compared numerically with
                ' vbNo.
                Confirm = MsgBox("Do You Want Proceed, " & ds.Tables(0).Rows.Count & " Records Found", MsgBoxStyle.YesNo, "Order Status For Fabric")
                If Confirm = vbNo Then Exit Sub
                ' Lets the form repaint after the dialog closes and before the long row loop runs.
                System.Windows.Forms.Application.DoEvents()
                Dim Row3 As DataRow = ds.Tables(0).Rows(0)
                xmlPrinter = xmlPrinter + "<Table CellSpacing  = 0 Cellpadding=0 border=1 width = 1200 bordercolordark=white bordercolorlight=gray>"
                Dim Column As DataColumn
                ' One header cell is written per remaining column, in table order. The data cells
                ' below follow the same order, with the PO headers added at the end.
                For Loc1 = 0 To ds.Tables(0).Columns.Count - 1
                    Column = ds.Tables(0).Columns.Item(Loc1)
                    If Trim(Column.ColumnName) = "Design_Pattern" Then
                        xmlPrinter = xmlPrinter + "<TD align = Center><Font Face=Verdana Size=1>" & "Design/Pattern" & "</TD>"
                    ElseIf LCase(Trim(Column.ColumnName)) = "ipono" Then
                        ' The job number header is left out when the condition already filters on
                        ' ipono. The match here is case-insensitive because of CompareMethod.Text.
                        If InStr(StrCOnd, "ipono", CompareMethod.Text) > 0 Then
                        Else
                            xmlPrinter = xmlPrinter + "<TD align = Center><Font Face=Verdana Size=1>" & Trim(Column.ColumnName) & "&nbsp;</TD>"
                        End If
                    ElseIf LCase(Trim(Column.ColumnName)) = "jobno" Then
                        If InStr(StrCOnd, "ipono", CompareMethod.Text) > 0 Then
                        Else
                            xmlPrinter = xmlPrinter + "<TD align = Center><Font Face=Verdana Size=1>" & Trim(Column.ColumnName) & "&nbsp;</TD>"
                        End If
                    Else


                        xmlPrinter = xmlPrinter + "<TD align = Center><Font Face=Verdana Size=1>" & Trim(Column.ColumnName) & "&nbsp;</TD>"
                    End If
                    Column = Nothing
                Next Loc1

                ' These checks are case-sensitive against the unmodified field list, and the same
                ' three tests decide whether each row gets its PO cells.
                If InStr(StrFields, "PoNo_Date") > 0 Then
                    xmlPrinter = xmlPrinter + "<td align = center ><font Face=Verdana Size=1 Color=Black>PoDate</Font></td>"
                End If
                If InStr(StrFields, "DelDate") > 0 Then
                    xmlPrinter = xmlPrinter + "<td align = center ><font Face=Verdana Size=1 Color=Black>DelDate</Font></td>"
                End If
                If InStr(StrFields, "Supplier") > 0 Then
                    xmlPrinter = xmlPrinter + "<td align = center ><font Face=Verdana Size=1 Color=Black>Supplier</Font></td>"
                End If

                xmlPrinter = xmlPrinter + "</tr>"

                ' Clearing the flag before the first row makes every grouping column print its
                ' value on row 0. For example, given rows (job 10, style A), (10, A) and (10, B),
                ' the second row blanks both cells and the third blanks the job but prints B.
                strcess = False
                For Loc2 = 0 To ds.Tables(0).Rows.Count - 1
                    Dim Row1 As DataRow = ds.Tables(0).Rows(Loc2)
                    xmlPrinter = xmlPrinter + "<TR bordercolordark=White  bordercolorlight=Gray>"
                    For Loc3 = 0 To ds.Tables(0).Columns.Count - 1
                        ' Blanking only affects columns to the right of a change, because a
                        ' printed value resets the flag for the rest of the row. If the job
                        ' changes, a style after it prints even when it repeats, while columns
                        ' before the change stay blank.
                        Select Case UCase(ds.Tables(0).Columns(Loc3).Caption)

                            Case "IPONO", "JOBNO"
                                ' The job cell is left out entirely when the condition filters on
                                ' ipono, matching the omitted header.
                                If InStr(StrCOnd, "ipono", CompareMethod.Text) > 0 Then
                                Else
                                    Loc6 = Loc3
                                    ' Both values pass through Val, so "10" and "10.0" count as
                                    ' equal and the cell is blanked.
                                    If (strcess = True) And Val(strchkJobNo) = Val(ds.Tables(0).Rows(Loc2)(Loc3)) Then
                                        xmlPrinter = xmlPrinter + "<TD><font Face=Verdana Size=1 Color=Black>" & "&nbsp" & "</font></TD>"
                                    Else
                                        xmlPrinter = xmlPrinter & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(ds.Tables(0).Rows(Loc2)(Loc3)) & "&nbsp" & "</font></TD>"
                                        strchkJobNo = Val(ds.Tables(0).Rows(Loc2)(Loc3))
                                        strcess = False

                                    End If
                                End If

                            Case "ORDERNO"
                                Loc8 = Loc3
                                ' The IIf yields Loc2 in both branches, so the current row's
                                ' OrderNo is compared with the last printed one.
                                If (strcess = True) And Trim(chkOrdNo) = Trim(ds.Tables(0).Rows(IIf(Val(Loc2) = 0, 0, Val(Loc2)))(Loc8)) Then
                                    xmlPrinter = xmlPrinter + "<TD><font Face=Verdana Size=1 Color=Black>" & "&nbsp" & "</font></TD>"
                                Else
                                    xmlPrinter = xmlPrinter & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(ds.Tables(0).Rows(Loc2)(Loc3)) & "&nbsp" & "</font></TD>"
                                    chkOrdNo = Trim(ds.Tables(0).Rows(Loc2)(Loc3))
                                    strcess = False
                                End If
                            Case "STYLE"
                                ' The Style cell is left out whenever the lowercased condition
                                ' contains "style" anywhere.
                                If InStr(StrCOnd, "style", CompareMethod.Text) > 0 Then
                                Else
                                    Loc11 = Loc3
                                    If (strcess = True) And Trim(chkStyle) = Trim(ds.Tables(0).Rows(IIf(Val(Loc2) = 0, 0, Val(Loc2)))(Loc11)) Then
                                        xmlPrinter = xmlPrinter + "<TD><font Face=Verdana Size=1 Color=Black>" & "&nbsp" & "</font></TD>"
                                    Else
                                        xmlPrinter = xmlPrinter & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(ds.Tables(0).Rows(Loc2)(Loc3)) & "&nbsp" & "</font></TD>"
                                        chkStyle = Trim(ds.Tables(0).Rows(Loc2)(Loc3))
                                        strcess = False
                                    End If
                                End If
                            Case "ARTNO"
                                Loc4 = Loc3
                                If (strcess = True) And Trim(chkArtNo) = Trim(ds.Tables(0).Rows(IIf(Val(Loc2) = 0, 0, Val(Loc2)))(Loc4)) Then
                                    xmlPrinter = xmlPrinter + "<TD><font Face=Verdana Size=1 Color=Black>" & "&nbsp" & "</font></TD>"
                                Else
                                    xmlPrinter = xmlPrinter & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(ds.Tables(0).Rows(Loc2)(Loc4)) & "&nbsp" & "</font></TD>"
                                    chkArtNo = Trim(ds.Tables(0).Rows(Loc2)(Loc4))
                                    strcess = False
                                End If
                            Case "ITEMTYPE"
                                Loc9 = Loc3
                                If (strcess = True) And Trim(chkItemType) = Trim(ds.Tables(0).Rows(IIf(Val(Loc2) = 0, 0, Val(Loc2)))(Loc9)) Then
                                    xmlPrinter = xmlPrinter + "<TD><font Face=Verdana Size=1 Color=Black>" & "&nbsp" & "</font></TD>"
                                Else
                                    xmlPrinter = xmlPrinter & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(ds.Tables(0).Rows(Loc2)(Loc3)) & "&nbsp" & "</font></TD>"
                                    chkItemType = Trim(ds.Tables(0).Rows(Loc2)(Loc3))
                                    strcess = False
                                End If
                            Case "CONTENT"
                                Loc5 = Loc3
                                If (strcess = True) And Trim(chkContent) = Trim(ds.Tables(0).Rows(IIf(Val(Loc2) = 0, 0, Val(Loc2)))(Loc5)) Then
                                    xmlPrinter = xmlPrinter + "<TD><font Face=Verdana Size=1 Color=Black>" & "&nbsp" & "</font></TD>"
                                Else
                                    xmlPrinter = xmlPrinter & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(ds.Tables(0).Rows(Loc2)(Loc3)) & "&nbsp" & "</font></TD>"
                                    chkContent = Trim(ds.Tables(0).Rows(Loc2)(Loc5))
                                    strcess = False
                                End If


                            Case "WEAVENTYPE"
                                WeaveType = Loc3
                                If (strcess = True) And Trim(chkWeavetype) = Trim(ds.Tables(0).Rows(IIf(Val(Loc2) = 0, 0, Val(Loc2)))(Loc3)) Then
                                    xmlPrinter = xmlPrinter + "<TD><font Face=Verdana Size=1 Color=Black>" & "&nbsp" & "</font></TD>"
                                Else
                                    xmlPrinter = xmlPrinter & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(ds.Tables(0).Rows(Loc2)(Loc3)) & "&nbsp" & "</font></TD>"
                                    chkWeavetype = Trim(ds.Tables(0).Rows(Loc2)(Loc3))
                                    strcess = False
                                End If

                            Case "COUNTS"
                                Loc7 = Loc3
                                If (strcess = True) And Trim(chkCount) = Trim(ds.Tables(0).Rows(IIf(Val(Loc2) = 0, 0, Val(Loc2)))(Loc7)) Then
                                    xmlPrinter = xmlPrinter + "<TD><font Face=Verdana Size=1 Color=Black>" & "&nbsp" & "</font></TD>"
                                Else
                                    xmlPrinter = xmlPrinter & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(ds.Tables(0).Rows(Loc2)(Loc3)) & "&nbsp" & "</font></TD>"
                                    chkCount = Trim(ds.Tables(0).Rows(Loc2)(Loc7))
                                    strcess = False
                                End If
                            Case "WIDTH"
                                Width = Loc3
                                If (strcess = True) And Trim(chkWidth) = Trim(ds.Tables(0).Rows(IIf(Val(Loc2) = 0, 0, Val(Loc2)))(Width)) Then
                                    xmlPrinter = xmlPrinter + "<TD><font Face=Verdana Size=1 Color=Black>" & "&nbsp" & "</font></TD>"
                                Else
                                    xmlPrinter = xmlPrinter & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(ds.Tables(0).Rows(Loc2)(Loc3)) & "&nbsp" & "</font></TD>"
                                    chkWidth = Trim(ds.Tables(0).Rows(Loc2)(Loc3))
                                    strcess = False
                                End If

                            Case "FABCOLOR"
                                Loc12 = Loc3
                                If (strcess = True) And Trim(chkFabColor) = Trim(ds.Tables(0).Rows(IIf(Val(Loc2) = 0, 0, Val(Loc2)))(Loc12)) Then
                                    xmlPrinter = xmlPrinter + "<TD><font Face=Verdana Size=1 Color=Black>" & "&nbsp" & "</font></TD>"
                                Else
                                    xmlPrinter = xmlPrinter & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(ds.Tables(0).Rows(Loc2)(Loc3)) & "&nbsp" & "</font></TD>"
                                    chkFabColor = Trim(ds.Tables(0).Rows(Loc2)(Loc12))
                                    strcess = False
                                End If


                            Case "REFERENCE"
                                lnReference = Loc3
                                If (strcess = True) And Trim(chkReference) = Trim(ds.Tables(0).Rows(IIf(Val(Loc2) = 0, 0, Val(Loc2)))(lnReference)) Then
                                    xmlPrinter = xmlPrinter + "<TD><font Face=Verdana Size=1 Color=Black>" & "&nbsp" & "</font></TD>"
                                Else
                                    xmlPrinter = xmlPrinter & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(ds.Tables(0).Rows(Loc2)(Loc3)) & "&nbsp" & "</font></TD>"
                                    chkReference = Trim(ds.Tables(0).Rows(Loc2)(lnReference))
                                    strcess = False
                                End If
                            Case "ITEMCODE"
                                ItemCode = Loc3
                                If (strcess = True) And Trim(chkItemCode) = Trim(ds.Tables(0).Rows(IIf(Val(Loc2) = 0, 0, Val(Loc2)))(ItemCode)) Then
                                    xmlPrinter = xmlPrinter + "<TD><font Face=Verdana Size=1 Color=Black>" & "&nbsp" & "</font></TD>"
                                Else
                                    xmlPrinter = xmlPrinter & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(ds.Tables(0).Rows(Loc2)(Loc3)) & "&nbsp" & "</font></TD>"
                                    chkItemCode = Trim(ds.Tables(0).Rows(Loc2)(ItemCode))
                                    strcess = False
                                End If
                            ' Company and buyer are never blanked, and are cut to their first 20
                            ' characters.
                            Case "COMPANY", "BUYER"
                                xmlPrinter = xmlPrinter + "<TD align= Left><Font size=1 NoWrap>" & Strings.Left(Trim(Row1(Loc3)), 20) & "</Font>&nbsp;</TD>"

                            Case "CONS"
                                ' Val turns non-numeric text into 0, and the value is shown with
                                ' two decimals. For example, 1.5 prints as "1.50".
                                xmlPrinter = xmlPrinter + "<TD align =  Right><Font size=1 NoWrap>" & Format(Val(Row1(Loc3)), "#0.00") & "</Font>&nbsp;</TD>"

                            Case "COLOR"
                                xmlPrinter = xmlPrinter + "<TD align =  LEFT><Font size=1 NoWrap>" & Trim(Row1(Loc3)) & "</Font>&nbsp;</TD>"

                            ' Any column without its own case is printed right-aligned and
                            ' unchanged, with no repeat blanking.
                            Case Else
                                xmlPrinter = xmlPrinter + "<TD align =  Right><Font size=1 NoWrap>" & Trim(Row1(Loc3)) & "</Font>&nbsp;</TD>"

                        End Select

                    Next Loc3

                    ' The PO row is found by ipono, style and color. Style mode reads the JobNo
                    ' and FabColor columns, since that query renamed them. Single quotes in style
                    ' and colour are doubled for the Select filter. Only the first match is used.
                    If dsPO.Tables.Count > 0 Then
                        If blnStyle = True Then
                            ab = dsPO.Tables(0).Select("ipono = '" & ds.Tables(0).Rows(Loc2)("jobno") & "' and style = '" & Replace(Convert.ToString(ds.Tables(0).Rows(Loc2)("style")), "'", "''") & "' and color = '" & Replace(Convert.ToString(ds.Tables(0).Rows(Loc2)("fabcolor")), "'", "''") & "'")
                        Else
                            ab = dsPO.Tables(0).Select("ipono = '" & ds.Tables(0).Rows(Loc2)("IpoNo") & "' and style = '" & Replace(Convert.ToString(ds.Tables(0).Rows(Loc2)("style")), "'", "''") & "' and color = '" & Replace(Convert.ToString(ds.Tables(0).Rows(Loc2)("color")), "'", "''") & "'")
                        End If
                        If ab.Length > 0 Then
                            If InStr(StrFields, "PoNo_Date") > 0 Then
                                ' A PO value equal to the last one printed, ignoring case, prints
                                ' a double-quote character instead. This memory is separate from
                                ' strcess, so it carries across job changes.
                                If LCase(PoDate) = LCase(ab(0)("PoDate")) Then
                                    xmlPrinter = xmlPrinter + "<TD><font Face=Verdana Size=1 Color=Black>" & """&nbsp" & "</font></TD>"
                                Else
                                    xmlPrinter = xmlPrinter & "<TD><font Face=Verdana Size=1 Color=Black>" & ab(0)("PoDate") & "&nbsp" & "</font></TD>"
                                    PoDate = ab(0)("PoDate")
                                End If
                            End If

                            If InStr(StrFields, "DelDate") > 0 Then
                                If LCase(DelDate) = LCase(Convert.ToString(ab(0)("DelDate"))) Then
                                    xmlPrinter = xmlPrinter + "<TD><font Face=Verdana Size=1 Color=Black>" & """&nbsp" & "</font></TD>"
                                Else
                                    xmlPrinter = xmlPrinter & "<TD><font Face=Verdana Size=1 Color=Black>" & ab(0)("DelDate") & "&nbsp" & "</font></TD>"
                                    DelDate = Convert.ToString(ab(0)("DelDate"))
                                End If
                            End If

                            If InStr(StrFields, "Supplier") > 0 Then
                                If LCase(SupName) = LCase(ab(0)("Supplier")) Then
                                    xmlPrinter = xmlPrinter + "<TD><font Face=Verdana Size=1 Color=Black>" & """&nbsp" & "</font></TD>"
                                Else
                                    ' Supplier names are cut to 16 characters, but the full name
                                    ' is kept for the next comparison.
                                    xmlPrinter = xmlPrinter & "<TD><font Face=Verdana Size=1 Color=Black>" & Strings.Left(ab(0)("Supplier"), 16) & "&nbsp" & "</font></TD>"
                                    SupName = ab(0)("Supplier")
                                End If
                            End If

                        Else
                            ' A row with no matching PO gets an X in each requested PO column.
                            ' This keeps the row aligned with the headers and leaves the
                            ' remembered PO values unchanged.
                            If InStr(StrFields, "PoNo_Date") > 0 Then
                                xmlPrinter = xmlPrinter + "<td align = center ><font Face=Verdana Size=1 Color=Black>X</Font></td>"
                            End If
                            If InStr(StrFields, "DelDate") > 0 Then
                                xmlPrinter = xmlPrinter + "<td align = center ><font Face=Verdana Size=1 Color=Black>X</Font></td>"
                            End If
                            If InStr(StrFields, "Supplier") > 0 Then
                                xmlPrinter = xmlPrinter + "<td align = center ><font Face=Verdana Size=1 Color=Black>X</Font></td>"
                            End If
                        End If
                    Else
                        ' With no PO table at all, every row gets X cells in the same way.
                        If InStr(StrFields, "PoNo_Date") > 0 Then
                            xmlPrinter = xmlPrinter + "<td align = center ><font Face=Verdana Size=1 Color=Black>X</Font></td>"
                        End If
                        If InStr(StrFields, "DelDate") > 0 Then
                            xmlPrinter = xmlPrinter + "<td align = center ><font Face=Verdana Size=1 Color=Black>X</Font></td>"
                        End If
                        If InStr(StrFields, "Supplier") > 0 Then
                            xmlPrinter = xmlPrinter + "<td align = center ><font Face=Verdana Size=1 Color=Black>X</Font></td>"
                        End If

                    End If
                    xmlPrinter = xmlPrinter + "</TR>"
                    Row1 = Nothing
                    ' Set after each row, so from the second row on, any grouping value that
                    ' matches the one above it is blanked.
                    strcess = True
                Next Loc2
                Row3 = Nothing
            Else
                MsgBox("No Records Found", MsgBoxStyle.Information, "Order Status for Fabric")
                Exit Sub
            End If
            xmlPrinter = xmlPrinter + "</TABLE>"
            xmlPrinter = xmlPrinter + "</Body></Html>"

            ' Every run writes to the same shared path, so each report replaces the previous one.
            If Len(Dir(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html")) <> 0 Then
                Kill(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html")
            End If
            ' The StreamWriter writes the HTML with its default encoding, and closing it also
            ' closes the underlying FileStream.
            Dim fs As New FileStream(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            Dim sw As New StreamWriter(fs)
            sw.Write(xmlPrinter)   'write to Disk
            sw.Close()
            fs.Close()

            Try
                Dim Rprt As New frmReports
                ' The window is shown without waiting, so the method returns while the report
                ' stays open.
                Rprt.WebControl.Navigate2(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html")
                Rprt.Show()
                Exit Sub
            Catch ex As Exception
                ' Failures while opening the report show the full exception text. Errors anywhere
                ' earlier reach the outer handler, which shows only the message.
                MsgBox(ex.ToString, MsgBoxStyle.Information, "Order Status For Fabric")
                Exit Sub
            End Try

        Catch ex As Exception
            ' Query, dataset or file errors end up here and are reported with the form's caption,
            ' with no report shown.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
    End Sub

End Class
