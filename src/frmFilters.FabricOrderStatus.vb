Option Strict Off
Partial Public Class frmFilters
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds an HTML fabric order-status report and opens it in a report window. StrCOnd is raw
    ''' SQL placed after a WHERE clause, so it must be empty or begin with an AND term. StrFields is
    ''' raw select-list text, and StrHead is printed under the title. blnStyle picks the grouped
    ''' job/style/colour source. Pending only changes the title. Two result sets are fetched: the
    ''' main rows, and a purchase-order set that fills the optional PoNo_Date, DelDate and Supplier
    ''' columns for each row.
    ''' </summary>
    Public Sub Win_FabricOrderStatus(Optional ByVal StrCOnd As String = "", Optional ByVal StrCaption As String = "", Optional ByVal StrFields As String = "", Optional ByVal StrHead As String = "", Optional ByVal blnStyle As Boolean = False, Optional ByVal Pending As Boolean = False)

        ' Every query goes through this service. ExecuteQuery returns an XML node, and its
        ' OuterXml is turned back into a DataSet by modCommon.GetDataSet.
        Dim Fws As New WovenServ.WovenService
        Dim Cons As String
        Dim StrSql, StrTitle, PageHead, PageFoot, PageMar, strconstr, Str, ans, TAns, Sort_FlD As String
        Dim Ds As New DataSet
        Dim Ds1 As New DataSet
        Dim drr() As DataRow
        Dim dr As DataRow
        Dim i, j, k, l, q, OrdeNo, Ipono, Artno, Style, Content, Width, Reference, FabColor, Itemcode, ItemType, Counts As Integer
        Dim EFF As String
        Dim IpoVal As Double
        Dim colNames, Weaventype, DeliD, TotCm, Content1, Fall, WeftType, WarpType, RefName, Jacket As String
        Dim HtmlPageesCM As Integer
        Dim y As Long
        Dim js As Integer
        Dim z As Long
        Dim PoDate, Supplier As String

        Try

            strconstr = Nothing

            ' Grouped mode gives one row per Ipono, Style and Fabcolor, with Ipono exposed as
            ' JobNo. StrFields must then hold aggregates, or columns that are added to the GROUP
            ' BY below.
            If blnStyle Then
                Str = " select Ipono as JobNo,Style,FabColor," & Trim(StrFields) & " from RptOrderStatusFabric where 1=1 " & Trim(StrCOnd) & " group by Ipono,Style,Fabcolor"
                ' GarQty and cons are matched as lowercase substrings of StrFields and appended to
                ' the GROUP BY, so they can be selected without aggregation. For example,
                ' StrFields "Sum(Qty) as Qty,Cons" gives "group by Ipono,Style,Fabcolor,cons".
                If InStr(LCase(Trim(StrFields)), "garqty") > 0 Then
                    Str = Str & ",GarQty"
                End If
                If InStr(LCase(Trim(StrFields)), "cons") > 0 Then
                    Str = Str & ",cons"
                End If
            Else
                ' Detail mode selects distinct summary rows, joined to the fabric master and
                ' booked orders on fabric, job, order and style. The aliases F, S and O may appear
                ' in StrCOnd here; the O and S prefixes are stripped later for the second query.
                Str = " Select Distinct S.IpoNo,S.Style,S.color," & Trim(StrFields) & " From FabricMst as F,bOrdStatusFabSummary as S,  QryBookedOrders as O " & " Where(F.Fabid = S.Fabid And S.Ipono = O.Ipono and S.OrderNo=O.Orderno and S.Style=O.Style) " & Trim(StrCOnd)
            End If

            If Pending Then
                StrTitle = "ORDER STATUS FOR FABRIC - PENDING ORDERS"
            Else
                StrTitle = "ORDER STATUS FOR FABRIC"
            End If
            ' strconstr is reused to carry each query's XML. The DataSet is rebuilt from that text
            ' rather than handed back directly by the service.
            strconstr = Fws.ExecuteQuery(Str).OuterXml
            Ds = modCommon.GetDataSet(strconstr, "")

            ' Only an empty table collection stops here. A table with zero rows goes on to the
            ' confirmation prompt.
            If Ds.Tables.Count() = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, "Fabric Order Status")
                Exit Sub
            End If
            ' These three columns are dropped from the main table even if StrFields selected them.
            ' When requested, they are filled per row from the FabRPono lookup and appended after
            ' all main columns, so removing them here keeps them from appearing twice.
            If (Ds.Tables(0).Columns.Contains("PoNo_Date") = True) Then
                Ds.Tables(0).Columns.Remove("PoNo_Date")
            End If
            If (Ds.Tables(0).Columns.Contains("DelDate") = True) Then
                Ds.Tables(0).Columns.Remove("DelDate")
            End If

            If (Ds.Tables(0).Columns.Contains("Supplier") = True) Then
                Ds.Tables(0).Columns.Remove("Supplier")
            End If

            ' Strips the o. and s. alias prefixes, in any case, so the same condition can run
            ' against FabRPono alone. The look-behind skips matches preceded by a letter, digit,
            ' underscore or dot, so "po.x" stays intact. For example, " and O.Ipono=101 and
            ' s.Style='A'" becomes " and  Ipono=101 and  Style='A'". F. prefixes are left as they
            ' are. The ipono/style checks below inspect this stripped condition.
            StrCOnd = System.Text.RegularExpressions.Regex.Replace(StrCOnd, "(?<![\w.])o\.", " ", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            StrCOnd = System.Text.RegularExpressions.Regex.Replace(StrCOnd, "(?<![\w.])s\.", " ", System.Text.RegularExpressions.RegexOptions.IgnoreCase)

            ' Style 103 renders the PO date as dd/mm/yyyy, so PoDate is the PO number, a space,
            ' then that date. Ipono, style and color are fetched only as lookup keys for matching
            ' main rows.
            Str = " select convert(varchar(10),pono) + ' ' + convert(varchar(30),podt1,103) as PoDate,DelDt as DelDate,Vendor as Supplier,ipono,style,color from FabRPono as O where 1=1" & Trim(StrCOnd)
            strconstr = Fws.ExecuteQuery(Str).OuterXml
            ' Ds1 may come back with no tables. That case is handled per row by printing X
            ' placeholders in the optional columns.
            Ds1 = modCommon.GetDataSet(strconstr, "")

            ' PageHead starts as Nothing, which concatenation treats as an empty string. It
            ' accumulates the whole HTML document, not just the heading.
            PageHead = PageHead & "<Html><Body>"
            PageHead = PageHead & "<center><Font Face='Verdana' size=4><b>" & StrTitle & "</b></font></center><BR>"
            PageHead = PageHead & "<Font Face='Verdana' size=2><b>" & Trim(StrHead) & "</b></font><BR>"

            If Ds.Tables.Count <> 0 Then
                ' MsgBox returns a MsgBoxResult, which Option Strict Off lets land in the string
                ' Str. It is then compared with 7, the numeric value of MsgBoxResult.No, so
                ' answering No abandons the report before any HTML is written.
                Str = MsgBox("Do You Want Proceed, " & Ds.Tables(0).Rows.Count & " Records Found", MsgBoxStyle.YesNo, "Order Status For Fabric")
                If (Str = 7) Then Exit Sub
                ' Lets pending window messages be processed after the dialog closes and before the
                ' long string build begins.
                Application.DoEvents()
                dr = Ds.Tables(0).Rows(0)
                PageHead = PageHead & "<Table CellSpacing  = 0 Cellpadding=0 border=1 width = 1200 bordercolordark=white bordercolorlight=gray>"
                ' Header cells must follow the same skip rules as the body cells, or the columns
                ' shift. The ipono and jobno headers are omitted when the condition mentions
                ' ipono, and style when it mentions style. Both checks are case-insensitive
                ' substring tests on the stripped condition.
                For j = 0 To Ds.Tables(0).Columns.Count - 1
                    With Ds.Tables(0).Columns(j)
                        If Trim(.ColumnName) = "Design_Pattern" Then
                            PageHead = PageHead & "<TD align = Center><Font Face=Verdana Size=1>Design/Pattern</TD>"
                        ElseIf LCase(Trim(.ColumnName)) = "ipono" Then
                            If (InStr(StrCOnd, "ipono", CompareMethod.Text) > 0) Then

                            Else
                                PageHead = PageHead & "<TD align = Center><Font Face=Verdana Size=1>" & Trim(.ColumnName) & "&nbsp;</TD>"
                            End If
                        ElseIf LCase(Trim(.ColumnName)) = "style" Then
                            If InStr(StrCOnd, "style", CompareMethod.Text) = 0 Then
                                PageHead = PageHead & "<TD align = Center><Font Face=Verdana Size=1>" & Trim(.ColumnName) & "&nbsp;</TD>"
                            End If
                        ElseIf LCase(Trim(.ColumnName)) = "jobno" Then
                            If InStr(StrCOnd, "ipono", CompareMethod.Text) > 0 Then

                            Else
                                PageHead = PageHead & "<TD align = Center><Font Face=Verdana Size=1>" & Trim(.ColumnName) & "&nbsp;</TD>"
                            End If
                        Else
                            PageHead = PageHead & "<TD align = Center><Font Face=Verdana Size=1>" & Trim(.ColumnName) & "&nbsp;</TD>"
                        End If
                    End With
                Next
                Dim PO As Boolean
                ' The optional headers use the same InStr tests on StrFields as the body cells
                ' written later, which keeps the header and every row at the same cell count.
                If InStr(StrFields, "PoNo_Date") > 0 Then

                    PageHead = PageHead & "<td align = center ><font Face=Verdana Size=1 Color=Black>PoDate</Font></td>"
                End If

                If InStr(StrFields, "DelDate") > 0 Then
                    PageHead = PageHead & "<td align = center ><font Face=Verdana Size=1 Color=Black>DelDate</Font></td>"
                End If


                If InStr(StrFields, "Supplier") > 0 Then
                    PageHead = PageHead & "<td align = center ><font Face=Verdana Size=1 Color=Black>Supplier</Font></td>"
                End If
                PageHead = PageHead & "</tr>"
                ' PO records whether every grouped column so far in the current row matched the
                ' row above. It is False before the first row and set True at the end of each row.
                ' It is cleared as soon as a grouped column prints a new value, so grouped columns
                ' to its right print in full.
                PO = False
                ' Example: rows (JobNo 101, Style A) then (101, B). On the second row JobNo
                ' matches and shows as a blank cell. Style B differs, so it prints and clears PO.
                ' Later grouped columns in that row then print even if equal to the row above.
                For k = 0 To Ds.Tables(0).Rows.Count - 1
                    With Ds.Tables(0).Rows(k)

                        PageHead = PageHead & "<TR bordercolordark=White  bordercolorlight=Gray>"

                        For js = 0 To Ds.Tables(0).Columns.Count - 1
                            ' Caption defaults to the column name. Each grouped case remembers its
                            ' last printed value in its own variable and prints a blank cell when
                            ' PO is True and the value repeats. COMPANY, BUYER, CONS, COLOR and
                            ' unlisted columns always print and leave PO untouched.
                            Select Case UCase(Ds.Tables(0).Columns(js).Caption)
                                Case "IPONO", "JOBNO"
                                    If (InStr(StrCOnd, "ipono", CompareMethod.Text) > 0) Then

                                    Else
                                        Ipono = js
                                        ' Job numbers are compared through Val, so only their
                                        ' leading digits count. "0101" and "101" are treated as
                                        ' equal, and text with no leading digits evaluates to 0.
                                        If (PO = True And Val(IpoVal) = Val(Ds.Tables(0).Rows(k).Item(js))) Then
                                            '' ok Fine
                                            PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & "&nbsp" & "</font></TD>"
                                        Else
                                            PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(Ds.Tables(0).Rows(k).Item(js)) & "&nbsp" & "</font></TD>"
                                            IpoVal = Val(Ds.Tables(0).Rows(k).Item(js))
                                            PO = False
                                        End If
                                    End If

                                Case "ORDERNO"
                                    OrdeNo = js
                                    ' IIf(Val(k) = 0, 0, Val(k)) yields k in both branches, so
                                    ' this reads the current row. The same expression recurs in
                                    ' the grouped cases below.
                                    If (PO = True And Trim(TAns) = Trim(Ds.Tables(0).Rows(IIf(Val(k) = 0, 0, Val(k))).Item(OrdeNo))) Then
                                        '' ok Fine
                                        PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & "&nbsp" & "</font></TD>"
                                    Else
                                        PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(Ds.Tables(0).Rows(k).Item(js)) & "&nbsp" & "</font></TD>"
                                        TAns = Trim(Ds.Tables(0).Rows(k).Item(js))
                                        PO = False
                                    End If
                                Case "STYLE"
                                    ' When the condition names style, the column is left out
                                    ' entirely, matching the header rule. EFF is then never
                                    ' updated, and style plays no part in PO.
                                    If (InStr(StrCOnd, "style", CompareMethod.Text) > 0) Then

                                    Else
                                        Style = js
                                        If (PO = True And Trim(EFF) = Trim(Ds.Tables(0).Rows(IIf(Val(k) = 0, 0, Val(k))).Item(Style))) Then
                                            '' ok Fine
                                            PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & "&nbsp" & "</font></TD>"
                                        Else
                                            PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(Ds.Tables(0).Rows(k).Item(js)) & "&nbsp" & "</font></TD>"
                                            EFF = Trim(Ds.Tables(0).Rows(k).Item(js))
                                            PO = False
                                        End If
                                    End If

                                Case "ARTNO"
                                    Artno = js
                                    If (PO = True And Trim(Ans) = Trim(Ds.Tables(0).Rows(IIf(Val(k) = 0, 0, Val(k))).Item(Artno))) Then
                                        '' ok Fine
                                        PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & "&nbsp" & "</font></TD>"
                                    Else
                                        PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(Ds.Tables(0).Rows(k).Item(Artno)) & "&nbsp" & "</font></TD>"
                                        Ans = Trim(Ds.Tables(0).Rows(k).Item(js))
                                        PO = False
                                    End If

                                Case "ITEMTYPE"
                                    ItemType = js
                                    If (PO = True And Trim(TotCm) = Trim(Ds.Tables(0).Rows(IIf(Val(k) = 0, 0, Val(k))).Item(ItemType))) Then
                                        '' ok Fine
                                        PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & "&nbsp" & "</font></TD>"
                                    Else
                                        PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(Ds.Tables(0).Rows(k).Item(js)) & "&nbsp" & "</font></TD>"
                                        TotCm = Trim(Ds.Tables(0).Rows(k).Item(js))
                                        PO = False
                                    End If

                                Case "CONTENT"
                                    Content = js
                                    If (PO = True And Trim(Content1) = Trim(Ds.Tables(0).Rows(IIf(Val(k) = 0, 0, Val(k))).Item(Content))) Then
                                        '' ok Fine
                                        PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & "&nbsp" & "</font></TD>"
                                    Else
                                        PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(Ds.Tables(0).Rows(k).Item(js)) & "&nbsp" & "</font></TD>"
                                        Content1 = Trim(Ds.Tables(0).Rows(k).Item(Content))
                                        PO = False
                                    End If

                                Case "WEAVENTYPE"
                                    Weaventype = js
                                    If (PO = True And Trim(Fall) = Trim(Ds.Tables(0).Rows(IIf(Val(k) = 0, 0, Val(k))).Item(js))) Then
                                        '' ok Fine
                                        PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & "&nbsp" & "</font></TD>"
                                    Else
                                        PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(Ds.Tables(0).Rows(k).Item(js)) & "&nbsp" & "</font></TD>"
                                        Fall = Trim(Ds.Tables(0).Rows(k).Item(js))
                                        PO = False
                                    End If

                                Case "COUNTS"
                                    Counts = js
                                    If (PO = True And Trim(Cons) = Trim(Ds.Tables(0).Rows(IIf(Val(k) = 0, 0, Val(k))).Item(Counts))) Then
                                        '' ok Fine
                                        PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & "&nbsp" & "</font></TD>"
                                    Else
                                        PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(Ds.Tables(0).Rows(k).Item(js)) & "&nbsp" & "</font></TD>"
                                        Cons = Trim(Ds.Tables(0).Rows(k).Item(Counts))
                                        PO = False
                                    End If

                                Case "WIDTH"
                                    Width = js
                                    If (PO = True And Trim(WeftType) = Trim(Ds.Tables(0).Rows(IIf(Val(k) = 0, 0, Val(k))).Item(Width))) Then
                                        '' ok Fine
                                        PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & "&nbsp" & "</font></TD>"
                                    Else
                                        PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(Ds.Tables(0).Rows(k).Item(js)) & "&nbsp" & "</font></TD>"
                                        WeftType = Trim(Ds.Tables(0).Rows(k).Item(js))
                                        PO = False
                                    End If

                                Case "FABCOLOR"
                                    FabColor = js
                                    If (PO = True And Trim(WarpType) = Trim(Ds.Tables(0).Rows(IIf(Val(k) = 0, 0, Val(k))).Item(FabColor))) Then
                                        '' ok Fine
                                        PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & "&nbsp" & "</font></TD>"
                                    Else
                                        PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(Ds.Tables(0).Rows(k).Item(js)) & "&nbsp" & "</font></TD>"
                                        WarpType = Trim(Ds.Tables(0).Rows(k).Item(FabColor))
                                        PO = False
                                    End If

                                Case "REFERENCE"
                                    Reference = js
                                    If (PO = True And Trim(RefName) = Trim(Ds.Tables(0).Rows(IIf(Val(k) = 0, 0, Val(k))).Item(Reference))) Then
                                        '' ok Fine
                                        PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & "&nbsp" & "</font></TD>"
                                    Else
                                        PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(Ds.Tables(0).Rows(k).Item(js)) & "&nbsp" & "</font></TD>"
                                        RefName = Trim(Ds.Tables(0).Rows(k).Item(Reference))
                                        PO = False
                                    End If

                                Case "ITEMCODE"
                                    Itemcode = js
                                    If (PO = True And Trim(Jacket) = Trim(Ds.Tables(0).Rows(IIf(Val(k) = 0, 0, Val(k))).Item(Itemcode))) Then
                                        '' ok Fine
                                        PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & "&nbsp" & "</font></TD>"
                                    Else
                                        PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(Ds.Tables(0).Rows(k).Item(js)) & "&nbsp" & "</font></TD>"
                                        Jacket = Trim(Ds.Tables(0).Rows(k).Item(Itemcode))
                                        PO = False
                                    End If

                                Case "COMPANY", "BUYER"
                                    ' Company and buyer are cut to their first 20 characters.
                                    PageHead = PageHead & "<TD align= Left><Font size=1 NoWrap>" & Strings.Left(Trim(.Item(js)), 20) & "</Font>&nbsp;</TD>"
                                Case "CONS"
                                    ' Val turns the value into a number before formatting, so 1.5
                                    ' shows as 1.50 and non-numeric text shows as 0.00.
                                    PageHead = PageHead & "<TD align =  Right><Font size=1 NoWrap>" & Format(Val(.Item(js)), "#0.00") & "</Font>&nbsp;</TD>"
                                Case "COLOR"
                                    PageHead = PageHead & "<TD align =  LEFT><Font size=1 NoWrap>" & Trim(.Item(js)) & "</Font>&nbsp;</TD>"
                                Case Else
                                    ' Unlisted columns, such as extra fields from StrFields, are
                                    ' written right-aligned as they come.
                                    PageHead = PageHead & "<TD align =  Right><Font size=1 NoWrap>" & Trim(.Item(js)) & "</Font>&nbsp;</TD>"

                            End Select

                        Next js

                        'sample_code to find the row_value
                        If Ds1.Tables.Count > 0 Then
                            ' Looks up the PO row for this report row by job, style and colour. In
                            ' grouped mode the keys come from the JobNo, style and fabcolor
                            ' columns, otherwise from IpoNo, style and color. Single quotes are
                            ' doubled so values containing an apostrophe stay valid in the
                            ' DataTable.Select filter. Only the first match is used.
                            If blnStyle Then
                                drr = Ds1.Tables(0).Select("ipono = '" & Replace(Convert.ToString(Ds.Tables(0).Rows(k)("jobno")), "'", "''") & "' and style = '" & Replace(Convert.ToString(Ds.Tables(0).Rows(k)("style")), "'", "''") & "' and color = '" & Replace(Convert.ToString(Ds.Tables(0).Rows(k)("fabcolor")), "'", "''") & "'")
                            Else
                                drr = Ds1.Tables(0).Select("ipono = '" & Replace(Convert.ToString(Ds.Tables(0).Rows(k)("IpoNo")), "'", "''") & "' and style = '" & Replace(Convert.ToString(Ds.Tables(0).Rows(k)("style")), "'", "''") & "' and color = '" & Replace(Convert.ToString(Ds.Tables(0).Rows(k)("color")), "'", "''") & "'")
                            End If
                            If drr.Length > 0 Then
                                If InStr(StrFields, "PoNo_Date") > 0 Then
                                    ' PoDate, DeliD and Supplier hold the last value printed in
                                    ' each optional column. A repeat, compared case-insensitively,
                                    ' prints a double-quote ditto mark instead. Unlike the grouped
                                    ' columns these ignore PO, so a ditto can appear even when the
                                    ' job above differs.
                                    If (LCase(PoDate) = LCase(drr(0)("PoDate"))) Then
                                        PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & """" & "&nbsp" & "</font></TD>"
                                    Else
                                        PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & drr(0)("PoDate") & "&nbsp" & "</font></TD>"
                                        PoDate = drr(0)("PoDate")
                                    End If
                                End If


                                If InStr(StrFields, "DelDate") > 0 Then
                                    ' Convert.ToString turns a DBNull delivery date into an empty
                                    ' string before the comparison and before it is remembered.
                                    If (LCase(DeliD) = LCase(Convert.ToString(drr(0)("DelDate")))) Then
                                        PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & """" & "&nbsp" & "</font></TD>"
                                    Else
                                        PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & drr(0)("DelDate") & "&nbsp" & "</font></TD>"
                                        DeliD = Convert.ToString(drr(0)("DelDate"))
                                    End If
                                End If

                                If InStr(StrFields, "Supplier") > 0 Then
                                    If (LCase(Supplier) = LCase(drr(0)("Supplier"))) Then
                                        PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & """" & "&nbsp" & "</font></TD>"
                                    Else
                                        ' Supplier names are cut to 16 characters, but the full
                                        ' name is remembered for the next row's comparison.
                                        PageHead = PageHead & "<TD><font Face=Verdana Size=1 Color=Black>" & Strings.Left(drr(0)("Supplier"), 16) & "&nbsp" & "</font></TD>"
                                        Supplier = drr(0)("Supplier")
                                    End If
                                End If
                            Else
                                ' When no PO row matches, each requested optional column gets an X
                                ' so the row keeps the header's cell count. The remembered ditto
                                ' values are left unchanged for later rows.
                                If InStr(StrFields, "PoNo_Date") > 0 Then
                                    PageHead = PageHead & "<td align = center ><font Face=Verdana Size=1 Color=Black>" & "X" & "</Font></td>"
                                End If
                                If InStr(StrFields, "DelDate") > 0 Then
                                    PageHead = PageHead & "<td align = center ><font Face=Verdana Size=1 Color=Black>" & "X" & "</Font></td>"
                                End If
                                If InStr(StrFields, "Supplier") > 0 Then
                                    PageHead = PageHead & "<td align = center ><font Face=Verdana Size=1 Color=Black>" & "X" & "</Font></td>"
                                End If
                            End If

                        Else
                            ' Without any PO result table, every requested optional column shows X
                            ' in every row.
                            If InStr(StrFields, "PoNo_Date") > 0 Then
                                PageHead = PageHead & "<td align = center ><font Face=Verdana Size=1 Color=Black>" & "X" & "</Font></td>"
                            End If
                            If InStr(StrFields, "DelDate") > 0 Then
                                PageHead = PageHead & "<td align = center ><font Face=Verdana Size=1 Color=Black>" & "X" & "</Font></td>"
                            End If
                            If InStr(StrFields, "Supplier") > 0 Then
                                PageHead = PageHead & "<td align = center ><font Face=Verdana Size=1 Color=Black>" & "X" & "</Font></td>"
                            End If
                        End If


                        PageHead = PageHead & "</TR>"
                        ' Set after every row, so the next row starts by comparing its grouped
                        ' columns against this one.
                        PO = True
                    End With
                Next k
                dr = Nothing
            Else
                MsgBox("No Records Found", MsgBoxStyle.Information, "Order Status for Fabric")
                Exit Sub
            End If

            PageHead = PageHead & "</TABLE>"
            PageHead = PageHead & "</Body></Html>"

            ' Dir returns an empty string when the file is absent, so the old report is deleted
            ' only if it exists. The report always goes to the same path in the common application
            ' data folder, so each run replaces the previous one.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then Kill(Application.CommonAppDataPath & "\Report.html")

            ' FileMode.Create creates or truncates the file. The writer is closed before the
            ' stream so its buffered text reaches the file before the browser control loads it.
            Dim streamwriterObj As New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", System.IO.FileMode.Create)
            Dim streamWriter As New System.IO.StreamWriter(streamwriterObj)
            streamWriter.Write(PageHead)
            streamWriter.Close()
            streamwriterObj.Close()

            Try

                ' A new report window is created for each call, and its WebControl navigates to
                ' the saved file. Failures here show the full exception text, while errors
                ' elsewhere in the method reach the outer handler.
                Dim FrmRpt As New frmReports
                FrmRpt.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
                FrmRpt.Show()
            Catch er As Exception
                MsgBox(er.ToString, MsgBoxStyle.Information, "Order Status For Fabric")
            End Try
        Catch ex As Exception
            ' Earlier failures, such as a web-service or data error, end the method here with only
            ' the message shown under the form's caption and no new report opened.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

End Class
