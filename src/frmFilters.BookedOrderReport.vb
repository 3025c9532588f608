Imports System.Data.SqlClient
Imports System.Math
Imports System.Web.Mail
Imports System.IO
Imports System.Windows.Forms.ListView
Imports System.Globalization.DateTimeFormatInfo
Imports Microsoft.Office.Interop

Partial Public Class frmFilters
    Inherits System.Windows.Forms.Form


#Region "Booked Order Report"
    ''' <summary>
    ''' Builds one of several order reports as an HTML file and opens it in a new frmReports window.
    ''' The form's Tag picks the report kind, StrSel is the select list, Strcond is the filter text
    ''' appended after "Where 1 = 1", and StrCap is not read here. It runs one query through the web
    ''' service for the detail grid and a second one for a per-currency summary. The output file is
    ''' written in this order: title, PrintHeader output, table header row, totals row, data rows,
    ''' totals row again, then the currency table.
    ''' </summary>
    Private Sub BookedOrderReport(ByVal Strcond As String, ByVal StrCap As String, ByVal StrSel As String)
        Dim rsData As DataSet
        Dim strBOR As String
        Dim hd As String
        Dim Content As String
        Dim s As FileStream
        Dim sw As StreamWriter
        Dim ObjReport As frmReports
        Dim ObjXml As New Xml.XmlDocument
        Dim Dp As DataRow
        Dim i As Integer
        Dim ArrCond() As String
        ' Running totals for the Amount and ColorQty columns. Every row adds to them, including
        ' split-up continuation rows, and they are printed in the closing totals row.
        Dim totAmt, totColMrk As Double
        Dim strTot As String
        Dim countinvno As String
        Dim Str As String
        ' Column totals that grow as each data row is rendered. Like every local here, they start
        ' at zero on each call because they are declared inside the method.
        Dim totShipQty, totBalQty, totTotfob, totHoldqty, totCancelqty As Double
        Dim intFirst As Long
        Dim intlast As Long
        Dim intchk As Integer
        ' TotQty sums the Qty column. PrevFOB sums both TotalFOB and FoB cells, and its total is
        ' shown only under a TotalFOB column.
        Dim TotQty, PrevFOB As Double
        ' IpoNo, Style and OrdNo hold column indexes, not values. The Ipono, Style and OrderNo
        ' cases set them while a row is rendered, and the OrderNo case reads them back.
        Dim IpoNo As Integer
        Dim Style As Integer
        Dim OrdNo As Integer
        Dim Wsxml As String
        Dim DOC As Xml.XmlDocument
        Dim WServ As New WovenServ.WovenService
        Dim sqlstr As String
        Dim xmlstring As String
        ' These hold the last value actually printed in each suppressible column. A repeat of that
        ' value is rendered as a blank cell, so the report shows each group's value only once.
        Dim PrevStyle As String
        Dim PrevBuyer As String
        Dim PrevOrderNo As String
        Dim PrevCountry As String
        ' In the split-up loop this is an offset of 0 or 1, not an order id. It is 0 only for the
        ' first row, so the row is compared with itself, and 1 afterwards, so each row is compared
        ' with the row before it.
        Dim PrevOrderId As Integer = 0
        Dim PrevCompany As String
        Dim PrevIpoNo As String
        rsData = New DataSet
        ' The wait cursor is reset to default on both the query-failure path and the normal path
        ' before any message box appears.
        Cursor = Cursors.WaitCursor
        Try
            ' "set DateFormat dmy" goes in front of the select in the same batch, so date literals
            ' inside Strcond are read as day-month-year. For example, '03/04/2024' means 3 April.
            ' sqlstr starts as Nothing, which concatenates as an empty string.
            sqlstr = sqlstr & "set DateFormat dmy"

            ' Tag is upper-cased here, but the title Select further down compares it as it stands.
            Select Case UCase(Tag)
                Case "BORC"
                    ' Strcond must begin with a connector such as " And ..." because it is
                    ' appended directly after "Where 1 = 1".
                    sqlstr = sqlstr & " Select " & StrSel & " From  QryCountryOrders Where 1 = 1 " & Strcond
                    ' Every DelvDt in the whole statement becomes FacDelDt, in the select list and
                    ' in the filter alike. The header loop later shows a FacDelDt column under the
                    ' caption DelDt.
                    sqlstr = sqlstr.Replace("DelvDt", "FacDelDt")
                    ' ",OrderId" is appended after Strcond, at the very end of the statement. It
                    ' only makes valid SQL when Strcond ends with a list it can extend, such as a
                    ' trailing Order by clause.
                    Wsxml = sqlstr + ",OrderId"
                Case "POR"
                    ' BalQty is computed in the query rather than read from a column. For example,
                    ' Qty 1000, CancelQty 100 and ShipQty 850 give BalQty 50.
                    StrSel = StrSel.Replace("BalQty", "(Qty-(CancelQty+ShipQty)) as BalQty")
                    sqlstr = sqlstr & " Select " & StrSel & " From  QryBookedOrders O Where 1 = 1 " & Strcond
                    sqlstr = sqlstr.Replace("DelvDt", "FacDelDt")
                    Wsxml = sqlstr
                Case "SOR", "BOR"
                    StrSel = StrSel.Replace("BalQty", "(Qty-(CancelQty+ShipQty)) as BalQty")
                    sqlstr = sqlstr & " Select " & StrSel & " From  QryBookedOrders Where 1 = 1 " & Strcond
                    sqlstr = sqlstr.Replace("DelvDt", "FacDelDt")
                    Wsxml = sqlstr
                Case "ASOR"
                    ' ASOR joins orders to shipment detail and master rows, so the select list
                    ' uses the O. alias. The replacement therefore targets "O.BalQty".
                    StrSel = StrSel.Replace("O.BalQty", "(O.Qty-(O.CancelQty+O.ShipQty)) as BalQty")
                    ' With chkSuppress checked, the split-up layout is used. One order appears on
                    ' several rows, one per shipment detail line, and only the first of them shows
                    ' the order columns.
                    If chkSuppress.Checked = True Then  'Splitup
                        ' Six shipment columns are appended, then O.OrderId as the last column.
                        ' The split-up renderer relies on this exact tail: it compares OrderId to
                        ' detect a new order and treats the six columns before it as the invoice
                        ' part of the row.
                        sqlstr = sqlstr & " Select " & StrSel & " ,InvNo,convert(varchar(10),InvDt,103) as InvDt,D.Color,D.ShipQty as ColorQty,D.Rate as InvRate ,D.Amount,O.OrderId From  QryBookedOrders O,tblshipmentDtl D,tblShipmentMst H Where O.OrderId=D.OrderId And H.ShipNo=D.shipNo " & Strcond
                    Else
                        ' Same join without the trailing OrderId. The flat renderer then prints
                        ' every detail row in full.
                        sqlstr = sqlstr & " Select " & StrSel & " ,InvNo,convert(varchar(10),InvDt,103) as InvDt,D.Color,D.ShipQty as ColorQty,D.Rate as InvRate ,D.Amount From  QryBookedOrders O,tblshipmentDtl D,tblShipmentMst H Where O.OrderId=D.OrderId And H.ShipNo=D.shipNo " & Strcond
                    End If
                    sqlstr = sqlstr.Replace("DelvDt", "FacDelDt")
                    Wsxml = sqlstr
                Case "BOR"
                    sqlstr = sqlstr & " Select " & StrSel & " From  QryBookedOrders Where 1 = 1 " & Strcond
                    sqlstr = sqlstr.Replace("DelvDt", "FacDelDt")
                    Wsxml = sqlstr
                Case Else
                    ' Unlike the named report kinds, this case leaves DelvDt in the statement as
                    ' it is.
                    sqlstr = sqlstr & " Select " & StrSel & " From  QryBookedOrders  Where 1 = 1 " & Strcond
                    Wsxml = sqlstr
            End Select
            ' The statement runs on the server through the web service. The returned XML text is
            ' kept in xmlstring and parsed again just below.
            xmlstring = WServ.ExecuteQuery(Wsxml).OuterXml
            DOC = New Xml.XmlDocument
            DOC.LoadXml(xmlstring)
            ' A failure in building, running or parsing the query ends the method after showing
            ' the message. No file is written and no window is opened.
            rsData = cnvtToDs(DOC)
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
            Exit Sub
        End Try
        ' The dataset used from here on is rebuilt by GetDataSet from the same XML text, replacing
        ' the one produced by cnvtToDs just above.
        rsData = GetDataSet(xmlstring, "")
        Cursor = Cursors.Default
        Try
            hd = ""
            hd = hd & " <Html><Body>"
            ' Only the five listed Tag values get a title. Any other Tag leaves hd with just the
            ' opening Html and Body tags.
            Select Case Tag
                Case "BOR"
                    hd = hd & "<H4 Align=Center > <Font Face=Verdana> Booked Order Report</Font></H4>"
                Case "BORC"
                    hd = hd & "<H4 Align=Center > <Font Face=Verdana> Booked Order Report (CountryWise)</Font></H4>"
                Case "SOR"
                    hd = hd & "<H4 Align=Center > <Font Face=Verdana> Shipped Order Report</Font></H4>"
                Case "ASOR"
                    hd = hd & "<H4 Align=Center > <Font Face=Verdana> Shipped Order Report(ColorWise)</Font></H4>"
                Case "POR"
                    hd = hd & "<H4 Align=Center > <Font Face=Verdana> Pending Order Report</Font></H4>"
            End Select
            ' The PrintHeader output is written between the title and the grid.
            Str = PrintHeader()
            ' strBOR is still Nothing here, so Content starts with the table's opening tag.
            Content = strBOR & "<TABLE border=1 cellspacing = 0 Cellpadding=0  height =5 width=675 bordercolordark=White  bordercolorlight=Gray> "

            Try
                ' "No Records Found" is shown only when the result has no table at all. A table
                ' with zero rows goes on to the header code.
                If rsData.Tables.Count > 0 Then
                    Content = Content & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    ' intFirst is still 0 here, so this reads the first row. With an empty table
                    ' the index throws, and the inner Catch shows the exception text before
                    ' rendering goes on.
                    Dp = rsData.Tables(0).Rows(intFirst)

                    ' Columns Headings

                    For i = 0 To rsData.Tables(0).Columns.Count - 1
                        ' Header cells are chosen by column caption. This decides which result
                        ' columns get a visible heading.
                        Select Case rsData.Tables(0).Columns(i).Caption
                            ' Id columns get no heading cell.
                            Case "CompanyID", "BuyerId", "GarmentID", "SeasonID", "CountryId"
                            Case "FacDelDt"
                                Content = Content & "<TD Height=23 Align=center><Font Face=Verdana size=1 Color=Black>DelDt</FONT> </TD>"
                            Case "Company"
                                ' The Company heading appears only when txtCompany.Tag evaluates
                                ' to 0. The row loops apply the same test before emitting a
                                ' Company cell, which keeps the columns aligned.
                                If Val(txtCompany.Tag) = 0 Then
                                    Content = Content & "<TD Height=23 Align=center><Font Face=Verdana size=1 Color=Black>" & Trim(rsData.Tables(0).Columns(i).Caption) & "&nbsp;</FONT> </TD>"
                                End If
                            Case "Buyer"
                                If Val(txtBuyer.Tag) = 0 Then
                                    Content = Content & "<TD Height=23 Align=center><Font Face=Verdana size=1 Color=Black>" & Trim(rsData.Tables(0).Columns(i).Caption) & "&nbsp;</FONT> </TD>"
                                End If
                            ' OrderId is never given a heading. It only exists in the split-up
                            ' ASOR query, where it serves to tell orders apart.
                            Case "OrderId"
                            Case Else
                                Content = Content & "<TD Height=23 Align=center><Font Face=Verdana size=1 Color=Black>" & Trim(rsData.Tables(0).Columns(i).Caption) & "&nbsp;</FONT> </TD>"
                        End Select
                    Next

                    Dp = Nothing

                    Content = Content & "</TR>"
                Else
                    ' Exit Sub here leaves Report.html as it was. The cursor was already reset
                    ' before this point.
                    MsgBox("No Records Found", MsgBoxStyle.Information, Tag)
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Critical, "Orders")
            End Try

            ' PrevVdc collects the HTML of the totals row, which is built after all data rows are
            ' rendered.
            Dim PrevVdc As String = ""
            strTot = ""
            strBOR = ""
            Dim PrevOrdID As Integer = 0
            Try
                ' Split-up layout only applies to ASOR with chkSuppress checked, which is exactly
                ' when the query added OrderId as the last column. Every other case uses the flat
                ' loop below.
                If UCase(Tag) = "ASOR" And chkSuppress.Checked = True Then 'split up
                    PrevOrderId = 0
                    intlast = 0
                    ' Rows are walked by index so that each row can be compared with the one
                    ' before it.
                    While intlast <= rsData.Tables(0).Rows.Count - 1
                        strBOR = strBOR & "<TR bordercolordark=White  bordercolorlight=Gray>"
                        ' A full row is printed for the first row and whenever OrderID differs
                        ' from the previous row. For example, OrderIDs 7, 7, 9 produce a full row,
                        ' a continuation row, then a full row.
                        If Val(rsData.Tables(0).Rows(intlast - PrevOrderId).Item("OrderID")) <> Val(rsData.Tables(0).Rows(intlast).Item("OrderID")) Or intlast = 0 Then
                            ' From the second row onwards, intlast - PrevOrderId points at the
                            ' previous row.
                            PrevOrderId = 1
                            ' Full row: every column is rendered through the same caption rules as
                            ' the flat layout, plus handling for OrderId, which gets no cell.
                            For intchk = 0 To rsData.Tables(0).Columns.Count - 1
                                Select Case Trim(rsData.Tables(0).Columns(intchk).Caption)
                                    Case "OrderId"
                                    Case "Company"
                                        If Val(txtCompany.Tag) = 0 Then
                                            ' blnNoSuppress forces the company to print on every
                                            ' row. Otherwise a company equal to the last one
                                            ' printed becomes a blank cell. Printed names are cut
                                            ' to 15 characters.
                                            If Not (Trim(PrevCompany) = Trim(rsData.Tables(0).Rows(intlast).Item(intchk))) Or blnNoSuppress Then
                                                strBOR = strBOR & "<TD Align=Left NoWrap Height=23><font Face=Verdana Size=1 Color=Black>" & Mid(Trim(rsData.Tables(0).Rows(intlast).Item(intchk)), 1, 15) & "&nbsp</font></TD>"
                                                PrevCompany = Trim(rsData.Tables(0).Rows(intlast).Item(intchk))
                                            Else
                                                strBOR = strBOR & "<TD Align=Left NoWrap Height=23><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                            End If
                                        End If
                                    Case "Buyer"
                                        ' The supress checkbox controls blanking of repeated
                                        ' Buyer, Country and Style values. When it is off, every
                                        ' row prints them in full.
                                        If supress.Checked = True Then
                                            If Not (Trim(PrevBuyer) = Trim(rsData.Tables(0).Rows(intlast).Item(intchk))) Then
                                                strBOR = strBOR & "<TD Align=Left NoWrap Height=23><font Face=Verdana Size=1 Color=Black>" & Mid(Trim(rsData.Tables(0).Rows(intlast).Item(intchk)), 1, 15) & "&nbsp</font></TD>"
                                                PrevBuyer = Trim(rsData.Tables(0).Rows(intlast).Item(intchk))
                                            Else
                                                strBOR = strBOR & "<TD Align=Left NoWrap Height=23><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                            End If
                                        Else
                                            strBOR = strBOR & "<TD Align=Left NoWrap Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "&nbsp</font></TD>"
                                        End If
                                    Case "Country"
                                        If supress.Checked = True Then
                                            If Not (Trim(PrevCountry) = Trim(rsData.Tables(0).Rows(intlast).Item(intchk))) Then
                                                strBOR = strBOR & "<TD Align=Left NoWrap><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "&nbsp</font></TD>"
                                                PrevCountry = Trim(rsData.Tables(0).Rows(intlast).Item(intchk))
                                            Else
                                                strBOR = strBOR & "<TD Align=Left NoWrap Height=23><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                            End If
                                        Else
                                            strBOR = strBOR & "<TD Align=Left NoWrap Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "&nbsp</font></TD>"
                                        End If
                                    ' Date columns are converted to Date and then concatenated, so
                                    ' they appear in the current culture's date format. A value
                                    ' that cannot be converted throws and drops into the outer
                                    ' catch of this block.
                                    Case "OrderDt", "ShipDt", "FacDelDt"
                                        strBOR = strBOR & "<TD Height=23><font Face=Verdana Size=1 Color=Black>" & CType(rsData.Tables(0).Rows(intlast).Item(intchk), Date) & "</font></TD>"
                                    Case "TotalFOB", "FoB"
                                        strBOR = strBOR & "<TD Align=Right Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                        ' FoB and TotalFOB cells both add to PrevFOB.
                                        PrevFOB = PrevFOB + Val(rsData.Tables(0).Rows(intlast).Item(intchk))
                                    Case "Qty"
                                        strBOR = strBOR & "<TD Align=Right Height=23><font Face=Verdana Size=1 Color=Black>" & Val(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                        TotQty = TotQty + Val(rsData.Tables(0).Rows(intlast).Item(intchk))
                                    Case "CancelQty"
                                        ' Non-zero cancelled quantities are printed in red. All
                                        ' values still add to totCancelqty.
                                        If Val(rsData.Tables(0).Rows(intlast).Item(intchk)) > 0 Then
                                            strBOR = strBOR & "<TD Align=Right Height=23><font Face=Verdana Size=1 Color=Red>" & Val(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                        Else
                                            strBOR = strBOR & "<TD Align=Right Height=23><font Face=Verdana Size=1 Color=Black>" & Val(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                        End If
                                        totCancelqty = totCancelqty + Val(rsData.Tables(0).Rows(intlast).Item(intchk))
                                    Case "HoldQty"
                                        If Val(rsData.Tables(0).Rows(intlast).Item(intchk)) > 0 Then
                                            strBOR = strBOR & "<TD Align=Right Height=23><font Face=Verdana Size=1 Color=Red>" & Val(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                        Else
                                            strBOR = strBOR & "<TD Align=Right Height=23><font Face=Verdana Size=1 Color=Black>" & Val(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                        End If
                                        totHoldqty = totHoldqty + Val(rsData.Tables(0).Rows(intlast).Item(intchk))
                                    Case "ShipQty"
                                        strBOR = strBOR & "<TD Align=Right Height=23><font Face=Verdana Size=1 Color=Black>" & Val(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                        totShipQty = totShipQty + Val(rsData.Tables(0).Rows(intlast).Item(intchk))
                                    Case "InvNo"
                                        strBOR = strBOR & "<TD Nowrap Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                    Case "InvDt"
                                        strBOR = strBOR & "<TD Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                    Case "Color"
                                        strBOR = strBOR & "<TD Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                    Case "Amount"
                                        strBOR = strBOR & "<TD align  =  Right Height=23><font Face=Verdana Size=1 Color=Black>" & Val(rsData.Tables(0).Rows(intlast).Item(intchk)) & "&nbsp</font></TD>"
                                        totAmt = totAmt + Val(rsData.Tables(0).Rows(intlast).Item(intchk))
                                    Case "ColorQty"
                                        strBOR = strBOR & "<TD Height=23 Align=Right><font Face=Verdana Size=1 Color=Black>" & Val(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                        totColMrk = totColMrk + Val(rsData.Tables(0).Rows(intlast).Item(intchk))
                                    Case "InvRate"
                                        strBOR = strBOR & "<TD Height=23 Align=Right><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                    Case "Ipono"
                                        IpoNo = intchk
                                        ' blnNoSuppress forces every IPO number to print.
                                        ' Otherwise a repeat of the last printed value shows as
                                        ' blank.
                                        If Not (Trim(PrevIpoNo) = Trim(rsData.Tables(0).Rows(intlast).Item(intchk))) Or blnNoSuppress Then
                                            strBOR = strBOR & "<TD Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                            PrevIpoNo = Trim(rsData.Tables(0).Rows(intlast).Item(intchk))
                                        Else
                                            strBOR = strBOR & "<TD Height=23><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                        End If
                                    Case "Rate"
                                        strBOR = strBOR & "<TD align  =  Right Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "&nbsp</font></TD>"
                                    Case "BalQty"
                                        ' Only a positive balance is printed and added to
                                        ' totBalQty. A zero or negative result is shown as 0, so
                                        ' over-shipping does not reduce the total. For example,
                                        ' Qty 1000 with ShipQty 1100 gives -100 and prints 0.
                                        If Val(rsData.Tables(0).Rows(intlast).Item(intchk)) > 0 Then
                                            strBOR = strBOR & "<TD align  =  Right Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                            totBalQty = totBalQty + Val(rsData.Tables(0).Rows(intlast).Item(intchk))
                                        Else
                                            strBOR = strBOR & "<TD align  =  Right Height=23><font Face=Verdana Size=1 Color=Black>" & 0 & "&nbsp</font></TD>"
                                        End If
                                    Case "TotalValue", "ShippedValue"
                                        strBOR = strBOR & "<TD align  =  Right Height=23><font Face=Verdana Size=1 Color=Black>" & Val(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                        totTotfob = totTotfob + Val(rsData.Tables(0).Rows(intlast).Item(intchk))
                                    ' The Style column's index is stored for the OrderNo rule,
                                    ' which needs it when it looks at the previous row.
                                    Case "Style"
                                        Style = intchk
                                        If supress.Checked = True Then
                                            If Not (Trim(PrevStyle) = Trim(rsData.Tables(0).Rows(intlast).Item(intchk))) Then
                                                strBOR = strBOR & "<TD Align=Left NoWrap Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "&nbsp</font></TD>"
                                                PrevStyle = Trim(rsData.Tables(0).Rows(intlast).Item(intchk))
                                            Else
                                                strBOR = strBOR & "<TD Align=Left NoWrap Height=23><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                            End If
                                        Else
                                            strBOR = strBOR & "<TD Align=Left NoWrap Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "&nbsp</font></TD>"
                                        End If
                                    ' Unless blnNoSuppress is set, the order number is blanked
                                    ' when the previous row's IPO number, style and order number
                                    ' all equal the last printed values. That means it prints only
                                    ' when one of the three changes.
                                    Case "OrderNo" 'Split up
                                        OrdNo = intchk
                                        If blnNoSuppress Then
                                            strBOR = strBOR & "<TD Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "&nbsp</font></TD>"
                                            PrevOrderNo = Trim(rsData.Tables(0).Rows(intlast).Item(intchk))
                                        Else
                                            ' The row before is intlast - 1, or row 0 for the
                                            ' first row. IpoNo and Style hold this row's indexes
                                            ' only if those columns come before OrderNo in the
                                            ' select list; otherwise they keep an earlier row's
                                            ' value or 0.
                                            If Trim(PrevIpoNo) = Trim(rsData.Tables(0).Rows(IIf(Val(intlast) = 0, 0, Val(intlast - 1))).Item(IpoNo)) And Trim(PrevStyle) = Trim(rsData.Tables(0).Rows(IIf(Val(intlast) = 0, 0, Val(intlast - 1))).Item(Style)) And Trim(PrevOrderNo) = Trim(rsData.Tables(0).Rows(IIf(Val(intlast) = 0, 0, Val(intlast - 1))).Item(OrdNo)) Then
                                                strBOR = strBOR & "<TD Height=23><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                            Else
                                                strBOR = strBOR & "<TD Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "&nbsp</font></TD>"
                                                PrevOrderNo = Trim(rsData.Tables(0).Rows(intlast).Item(intchk))
                                            End If
                                        End If
                                    Case Else
                                        strBOR = strBOR & "<TD Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "&nbsp</font></TD>"
                                End Select
                                ' Recorded for every column of the full row. It reads the same
                                ' OrderID on each pass.
                                PrevOrdID = Val(rsData.Tables(0).Rows(intlast).Item("OrderID"))
                            Next intchk
                        Else
                            ' Continuation row: the last column, OrderId, is excluded. Cells are
                            ' emitted only for the invoice part of the row.
                            For intchk = 0 To rsData.Tables(0).Columns.Count - 2
                                ' Only the six columns just before OrderId pass this test. With 15
                                ' columns, Count - 8 is 7, so indexes 8 to 13 are the six invoice
                                ' columns, 14 is OrderId, and 0 to 7 are printed as blank cells.
                                If intchk > rsData.Tables(0).Columns.Count - 8 Then
                                    Select Case Trim(rsData.Tables(0).Columns(intchk).Caption)
                                        Case "InvNo"
                                            strBOR = strBOR & "<TD Nowrap Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                        Case "InvDt"
                                            strBOR = strBOR & "<TD Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                        Case "Color"
                                            strBOR = strBOR & "<TD Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                        Case "Amount"
                                            strBOR = strBOR & "<TD align  =  Right Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "&nbsp</font></TD>"
                                            ' Continuation rows still add to the Amount and
                                            ' ColorQty totals, so the totals cover every shipment
                                            ' line of an order.
                                            totAmt = totAmt + Val(rsData.Tables(0).Rows(intlast).Item(intchk))
                                        Case "ColorQty"
                                            strBOR = strBOR & "<TD Height=23 Align=Right><font Face=Verdana Size=1 Color=Black>" & Val(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                            totColMrk = totColMrk + Val(rsData.Tables(0).Rows(intlast).Item(intchk))
                                        Case "InvRate"
                                            strBOR = strBOR & "<TD Height=23 Align=Right><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                    End Select
                                Else
                                    ' Blank cells take the place of the order columns so the
                                    ' invoice columns stay under their headings.
                                    strBOR = strBOR & "<TD Height=23 ><font Face=Verdana Size=1 Color=Black> &nbsp;</font></TD>"
                                End If
                            Next intchk
                            ' Recorded here too. The loop's comparison itself uses row indexes,
                            ' not this value.
                            PrevOrdID = Val(rsData.Tables(0).Rows(intlast).Item("OrderID"))
                        End If
                        strBOR = strBOR & "</TR>"
                        intlast = intlast + 1
                    End While
                Else
                    ' Flat layout: every row gets a full set of cells. It uses the same caption
                    ' rules as the split-up full row, but without the Height attribute and without
                    ' special handling for OrderId.
                    While intlast <= rsData.Tables(0).Rows.Count - 1
                        strBOR = strBOR & "<TR bordercolordark=White  bordercolorlight=Gray>"
                        For intchk = 0 To rsData.Tables(0).Columns.Count - 1
                            Select Case Trim(rsData.Tables(0).Columns(intchk).Caption)
                                Case "Company"
                                    If Val(txtCompany.Tag) = 0 Then
                                        ' Repeated companies are blanked unless blnNoSuppress is
                                        ' set. The cell is emitted only when the Company heading
                                        ' was shown, so the columns stay aligned.
                                        If Not (Trim(PrevCompany) = Trim(rsData.Tables(0).Rows(intlast).Item(intchk))) Or blnNoSuppress Then
                                            strBOR = strBOR & "<TD Align=Left NoWrap><font Face=Verdana Size=1 Color=Black>" & Mid(Trim(rsData.Tables(0).Rows(intlast).Item(intchk)), 1, 15) & "&nbsp</font></TD>"
                                            PrevCompany = Trim(rsData.Tables(0).Rows(intlast).Item(intchk))
                                        Else
                                            strBOR = strBOR & "<TD Align=Left NoWrap><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                        End If
                                    End If
                                Case "Buyer"
                                    If supress.Checked = True Then
                                        If Not (Trim(PrevBuyer) = Trim(rsData.Tables(0).Rows(intlast).Item(intchk))) Then
                                            ' With suppression on, Buyer is cut to its first 15
                                            ' characters. With suppression off, the full name is
                                            ' printed.
                                            strBOR = strBOR & "<TD Align=Left NoWrap><font Face=Verdana Size=1 Color=Black>" & Mid(Trim(rsData.Tables(0).Rows(intlast).Item(intchk)), 1, 15) & "&nbsp</font></TD>"
                                            PrevBuyer = Trim(rsData.Tables(0).Rows(intlast).Item(intchk))
                                        Else
                                            strBOR = strBOR & "<TD Align=Left NoWrap><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                        End If
                                    Else
                                        strBOR = strBOR & "<TD Align=Left NoWrap><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "&nbsp</font></TD>"
                                    End If
                                Case "Country"
                                    If supress.Checked = True Then
                                        If Not (Trim(PrevCountry) = Trim(rsData.Tables(0).Rows(intlast).Item(intchk))) Then
                                            strBOR = strBOR & "<TD Align=Left NoWrap><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "&nbsp</font></TD>"
                                            PrevCountry = Trim(rsData.Tables(0).Rows(intlast).Item(intchk))
                                        Else
                                            strBOR = strBOR & "<TD Align=Left NoWrap><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                        End If
                                    Else
                                        strBOR = strBOR & "<TD Align=Left NoWrap><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "&nbsp</font></TD>"
                                    End If
                                Case "OrderDt", "ShipDt", "FacDelDt"
                                    strBOR = strBOR & "<TD><font Face=Verdana Size=1 Color=Black>" & CType(rsData.Tables(0).Rows(intlast).Item(intchk), Date) & "</font></TD>"
                                Case "TotalFOB", "FoB"
                                    strBOR = strBOR & "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                    PrevFOB = PrevFOB + Val(rsData.Tables(0).Rows(intlast).Item(intchk))
                                Case "Qty"
                                    strBOR = strBOR & "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Val(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                    TotQty = TotQty + Val(rsData.Tables(0).Rows(intlast).Item(intchk))
                                Case "CancelQty"
                                    If Val(rsData.Tables(0).Rows(intlast).Item(intchk)) > 0 Then
                                        strBOR = strBOR & "<TD Align=Right><font Face=Verdana Size=1 Color=Red>" & Val(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                    Else
                                        strBOR = strBOR & "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Val(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                    End If
                                    totCancelqty = totCancelqty + Val(rsData.Tables(0).Rows(intlast).Item(intchk))
                                Case "HoldQty"
                                    If Val(rsData.Tables(0).Rows(intlast).Item(intchk)) > 0 Then
                                        strBOR = strBOR & "<TD Align=Right><font Face=Verdana Size=1 Color=Red>" & Val(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                    Else
                                        strBOR = strBOR & "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Val(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                    End If
                                    totHoldqty = totHoldqty + Val(rsData.Tables(0).Rows(intlast).Item(intchk))
                                Case "ShipQty"
                                    strBOR = strBOR & "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Val(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                    totShipQty = totShipQty + Val(rsData.Tables(0).Rows(intlast).Item(intchk))
                                Case "InvNo"
                                    strBOR = strBOR & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                Case "InvDt"
                                    strBOR = strBOR & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                Case "Color"
                                    strBOR = strBOR & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                Case "Amount"
                                    strBOR = strBOR & "<TD align  =  Right><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "&nbsp</font></TD>"
                                    totAmt = totAmt + Val(rsData.Tables(0).Rows(intlast).Item(intchk))
                                Case "ColorQty"
                                    strBOR = strBOR & "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Val(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                    totColMrk = totColMrk + Val(rsData.Tables(0).Rows(intlast).Item(intchk))
                                Case "InvRate"
                                    strBOR = strBOR & "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                Case "Ipono"
                                    IpoNo = intchk
                                    If Not (Trim(PrevIpoNo) = Trim(rsData.Tables(0).Rows(intlast).Item(intchk))) Or blnNoSuppress Then
                                        strBOR = strBOR & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                        PrevIpoNo = Trim(rsData.Tables(0).Rows(intlast).Item(intchk))
                                    Else
                                        strBOR = strBOR & "<TD><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                    End If
                                Case "Rate"
                                    strBOR = strBOR & "<TD align  =  Right><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "&nbsp</font></TD>"
                                ' The same rule as in the split-up loop applies: a BalQty of 0 or
                                ' less prints 0 and is left out of totBalQty.
                                Case "BalQty"
                                    If Val(rsData.Tables(0).Rows(intlast).Item(intchk)) > 0 Then
                                        strBOR = strBOR & "<TD align  =  Right><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                        totBalQty = totBalQty + Val(rsData.Tables(0).Rows(intlast).Item(intchk))
                                    Else
                                        strBOR = strBOR & "<TD align  =  Right><font Face=Verdana Size=1 Color=Black>" & 0 & "&nbsp</font></TD>"
                                    End If
                                Case "TotalValue", "ShippedValue"
                                    strBOR = strBOR & "<TD align  =  Right><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "</font></TD>"
                                    totTotfob = totTotfob + Val(rsData.Tables(0).Rows(intlast).Item(intchk))
                                Case "Style"
                                    Style = intchk
                                    If supress.Checked = True Then
                                        If Not (Trim(PrevStyle) = Trim(rsData.Tables(0).Rows(intlast).Item(intchk))) Then
                                            strBOR = strBOR & "<TD Align=Left NoWrap><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "&nbsp</font></TD>"
                                            PrevStyle = Trim(rsData.Tables(0).Rows(intlast).Item(intchk))
                                        Else
                                            strBOR = strBOR & "<TD Align=Left NoWrap><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                        End If
                                    Else
                                        strBOR = strBOR & "<TD Align=Left NoWrap><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "&nbsp</font></TD>"
                                    End If
                                Case "OrderNo"
                                    OrdNo = intchk
                                    If blnNoSuppress Then
                                        strBOR = strBOR & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "&nbsp</font></TD>"
                                        PrevOrderNo = Trim(rsData.Tables(0).Rows(intlast).Item(intchk))
                                    Else
                                        ' The same three-way test as in the split-up loop. The
                                        ' order number repeats only when the IPO number, style or
                                        ' order number of the previous row changes.
                                        If Trim(PrevIpoNo) = Trim(rsData.Tables(0).Rows(IIf(Val(intlast) = 0, 0, Val(intlast - 1))).Item(IpoNo)) And Trim(PrevStyle) = Trim(rsData.Tables(0).Rows(IIf(Val(intlast) = 0, 0, Val(intlast - 1))).Item(Style)) And Trim(PrevOrderNo) = Trim(rsData.Tables(0).Rows(IIf(Val(intlast) = 0, 0, Val(intlast - 1))).Item(OrdNo)) Then
                                            strBOR = strBOR & "<TD><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                        Else
                                            strBOR = strBOR & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "&nbsp</font></TD>"
                                            PrevOrderNo = Trim(rsData.Tables(0).Rows(intlast).Item(intchk))
                                        End If
                                    End If
                                Case Else
                                    strBOR = strBOR & "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(rsData.Tables(0).Rows(intlast).Item(intchk)) & "&nbsp</font></TD>"
                            End Select
                        Next intchk
                        strBOR = strBOR & "</TR>"
                        intlast = intlast + 1
                    End While
                End If
                'Tot OF Total
                PrevVdc = "<TR bordercolordark=White  bordercolorlight=Gray>"
                ' The totals row is built from the final accumulators, with one cell for each
                ' result column, so it lines up under the headings.
                For intchk = 0 To rsData.Tables(0).Columns.Count - 1
                    Select Case Trim(rsData.Tables(0).Columns(intchk).Caption)
                        Case "ShipQty"
                            PrevVdc = PrevVdc & "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Val(totShipQty) & "</font></TD>"
                        Case "ColorQty"
                            PrevVdc = PrevVdc & "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Val(totColMrk) & "</font></TD>"
                        Case "Amount"
                            PrevVdc = PrevVdc & "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Val(totAmt) & "</font></TD>"
                        Case "TotalValue"
                            ' A TotalValue total of zero or less is printed as a blank cell
                            ' instead of the number.
                            If Val(totTotfob) > 0 Then
                                PrevVdc = PrevVdc & "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Val(totTotfob) & "</font></TD>"
                            Else
                                PrevVdc = PrevVdc & "<TD Align=Right><font Face=Verdana Size=1 Color=Black> &nbsp;</font></TD>"
                            End If
                        Case "BalQty"
                            PrevVdc = PrevVdc & "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Val(totBalQty) & "</font></TD>"
                        Case "Qty"
                            PrevVdc = PrevVdc & "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Val(TotQty) & "</font></TD>"
                        Case "CancelQty"
                            PrevVdc = PrevVdc & "<TD Align=Right><font Face=Verdana Size=1 Color=Red>" & Val(totCancelqty) & "</font></TD>"
                        Case "HoldQty"
                            PrevVdc = PrevVdc & "<TD Align=Right><font Face=Verdana Size=1 Color=Red>" & Val(totHoldqty) & "</font></TD>"
                        Case "TotalFOB"
                            ' The FOB total is formatted with two decimals. For example, 1234.5
                            ' prints as "1234.50", and 0 prints as ".00".
                            PrevVdc = PrevVdc & "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Format(PrevFOB, "#.00") & "</font></TD>"
                        ' No cell for OrderId, matching the header row.
                        Case "OrderId"
                        Case Else
                            PrevVdc = PrevVdc & "<TD>&nbsp;</TD>"
                    End Select
                Next
                PrevVdc = PrevVdc & "</TR>"
                ' The same totals row is kept in strTot, which is written right after the header
                ' row, and it is also appended to strBOR after the data rows. The report therefore
                ' shows the totals above and below the grid.
                strTot = PrevVdc
                strBOR = strBOR & PrevVdc

                strBOR = strBOR & "</Table><P></P>"

                i = InStr(1, Trim(Strcond), "O")
                ' Only the text before "Order by" is reused, so the filter can sit in front of a
                ' Group by. The match is case-sensitive: " And Buyer='X' Order by Style" gives "
                ' And Buyer='X' ".
                ArrCond = Split(Strcond, "Order by")
                xmlstring = Nothing
                WServ = New WovenServ.WovenService
                ObjXml = New Xml.XmlDocument
                rsData = New DataSet
                sqlstr = ""
                ' The second query totals Rate times a quantity for each currency. The quantity
                ' matches the report kind: ordered Qty by default and for BORC, ShipQty for SOR
                ' and ASOR, and the open balance for POR.
                Select Case UCase(Tag)
                    Case "BORC"
                        sqlstr = "select Curr,sum((Rate * Qty)) as TotalAmount from qryCountryorders where 1=1 " & ArrCond(0) & " group by Curr"
                    Case "SOR"
                        sqlstr = "select Curr,sum((Rate * ShipQty)) as TotalAmount from qrybookedorders where 1=1 " & ArrCond(0) & " group by Curr"
                    Case "ASOR"
                        ' For ASOR, the filter is placed inside an EXISTS over the shipment
                        ' tables, so each order is counted once however many shipment lines it
                        ' has.
                        sqlstr = "select O.Curr,sum((O.Rate * O.ShipQty)) as TotalAmount from qrybookedorders O where exists (select 1 from tblshipmentDtl D,tblShipmentMst H where O.OrderId=D.OrderId And H.ShipNo=D.shipNo " & ArrCond(0) & ") group by Curr"
                    Case "POR"
                        ' POR's balance is Qty-(ShipQty+CancelQty). For example, Rate 2.5 on a
                        ' balance of 40 adds 100 to its currency.
                        sqlstr = "select Curr,sum((Rate * (Qty-(ShipQty+CancelQty)))) as TotalAmount from qrybookedorders where 1=1 " & ArrCond(0) & " group by Curr"
                        ' This query has no O alias, so every "O." in the filter is removed. The
                        ' replacement also applies to any "O." that appears inside other text in
                        ' the filter.
                        sqlstr = sqlstr.Replace("O.", "")
                    Case Else
                        sqlstr = "select Curr,sum((Rate * Qty)) as TotalAmount from qrybookedorders where 1=1 " & ArrCond(0) & " group by Curr"
                End Select

                ' The summary query is sent without the dmy prefix.
                xmlstring = WServ.ExecuteQuery(sqlstr).OuterXml
                Dim TxtObj As New Xml.XmlDocument
                TxtObj.LoadXml(xmlstring)
                ' Any failure from here to the end of the summary is caught below. The report is
                ' still written, just without the currency table.
                rsData = cnvtToDs(TxtObj)

                If rsData.Tables.Count > 0 Then
                    ' The summary is a separate small table, built only when the second query
                    ' returns a table.
                    countinvno = countinvno & "<Align = Center><Table Width  = 30% border =1 CellSpacing = 0 CellPadding=0 bordercolordark=White  bordercolorlight=Gray>Currency Summary"
                    countinvno = countinvno & "<TR bordercolordark=White  bordercolorlight=Gray><TD width = 60%> Curr </TD>"
                    countinvno = countinvno & "<TD Width = 40%> Amount </TR>"
                    intFirst = 0
                    ' intFirst and intlast are reused as loop bounds over the summary rows. They
                    ' no longer refer to the detail grid.
                    intlast = rsData.Tables(0).Rows.Count - 1
                    While intFirst <= intlast
                        Dp = rsData.Tables(0).Rows(intFirst)
                        countinvno = countinvno & "<TR bordercolordark=White  bordercolorlight=Gray><Td width = 60%> " & Trim(Dp.Item("Curr")) & " </Td>"
                        countinvno = countinvno & "<Td width = 40%> " & Trim(Dp.Item("TotalAmount")) & " </TR>"
                        Dp = Nothing
                        intFirst = intFirst + 1
                    End While
                    ' Two closing Table tags end the currency table.
                    countinvno = countinvno & "</Table></Table><P></P>"
                End If

            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Critical, "Orders")
            End Try

            ' Any existing Report.html in the common application data folder is deleted before a
            ' new one is created. Each run therefore overwrites the last report.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html", vbNormal)) <> 0 Then
                Kill(Application.CommonAppDataPath + "\Report.html")
            End If
            ' FileMode.Create would replace the file anyway. The writer uses the StreamWriter
            ' default encoding.
            s = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            sw = New StreamWriter(s)
            ' Pieces are written in display order: title, PrintHeader output, table start with the
            ' header row, totals row, data rows with totals again and the closing tag, then the
            ' currency summary.
            sw.Write(hd)
            sw.Write(Str)
            sw.Write(Content)
            sw.Write(strTot)
            sw.Write(strBOR)
            sw.Write(countinvno)
            ' The writer is closed before the stream so that buffered text reaches the file before
            ' the browser control loads it.
            sw.Close()
            s.Close()
            ObjReport = New frmReports
            ' Each call opens a new frmReports window on the same file path.
            ObjReport.WebControl.Navigate2(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html")
            ObjReport.Show()
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
        End Try
    End Sub
#End Region
End Class
