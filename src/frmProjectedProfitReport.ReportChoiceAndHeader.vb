Imports System.Xml
Imports System.Xml.XPath
Imports System.IO
Imports ADODB
Imports System.Data
Imports System.Web.Services.Protocols
Imports Target.WovenServ
Partial Public Class frmProjectedProfitReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dispatches on the upper-cased report code to the matching report routine. StrCOnd arrives as
    ''' a chain of " And ..." terms. Each branch adds its own filter terms first and appends " Order
    ''' by ..." last, because nothing may follow the ORDER BY clause. StrCOnd is passed ByVal, so
    ''' these additions stay local to this call. A code that matches no Case does nothing.
    ''' </summary>
    Sub WhichReport(ByVal RptTitle As String, Optional ByVal StrCOnd As String = "", Optional ByVal StrCaption As String = "", Optional ByVal StrOrderby As String = "")
        Select Case UCase(RptTitle)
            Case "OFE"
                ' Len(StrOrderby) is 0 when ReportCond skipped its ordering block (the style
                ' branch), so no ORDER BY is added then.
                If Len(StrOrderby) > 0 Then
                    StrCOnd &= " Order by " & StrOrderby
                End If
                OrderFinishedEntry(StrCOnd)
            Case "BOR", "BORC"

                For I As Integer = 0 To ChkLstCol.Items.Count - 1
                    StrSel &= ChkLstCol.Items(I).ToString
                Next
                ' The column list handed to BookedOrderReport is whatever GetSelect returns from
                ' the checked items in ChkLstCol. The concatenation loop just above does not
                ' determine it.
                StrSel = GetSelect()
                If Len(StrOrderby) > 0 Then
                    StrCOnd &= " Order by " & StrOrderby
                End If
                BookedOrderReport(StrCOnd, StrCaption, StrSel)
            ' Shipped-order report: only rows with a positive ShipQty are kept. The term must come
            ' before the ORDER BY.
            Case "SOR"
                StrCOnd &= " And ShipQty > 0"
                If Len(StrOrderby) > 0 Then
                    StrCOnd &= " Order by " & StrOrderby
                End If

                For I As Integer = 0 To ChkLstCol.Items.Count - 1
                    StrSel &= ChkLstCol.Items(I).ToString
                Next
                StrSel = GetSelect()
                BookedOrderReport(StrCOnd, StrCaption, StrSel)
            ' Same as SOR, but ShipQty is qualified with the O. alias to match the aliasing
            ' ReportCond and GetSelect use for ASOR.
            Case "ASOR"
                StrCOnd &= " And O.ShipQty > 0"
                If Len(StrOrderby) > 0 Then
                    StrCOnd &= " Order by " & StrOrderby
                End If

                For I As Integer = 0 To ChkLstCol.Items.Count - 1
                    StrSel &= "O." & ChkLstCol.Items(I).ToString
                Next
                StrSel = GetSelect()
                BookedOrderReport(StrCOnd, StrCaption, StrSel)
            ' Keeps only lines with a positive open balance, Qty minus shipped and cancelled
            ' quantities. Example: Qty 100, ShipQty 60, CancelQty 40 gives 0, so that line is
            ' dropped.
            Case "POR"
                StrCOnd &= " And (Qty -  (ShipQty+CancelQty)) > 0 "
                If Len(StrOrderby) > 0 Then
                    StrCOnd &= " Order by " & StrOrderby
                End If

                For I As Integer = 0 To ChkLstCol.Items.Count - 1
                    StrSel &= ChkLstCol.Items(I).ToString
                Next
                StrSel = GetSelect()
                BookedOrderReport(StrCOnd, StrCaption, StrSel)
            Case "ORDFABSTATUS"

                ' Ticking chkStyle switches to unqualified column names. This must agree with the
                ' StrAlias choice ReportCond made when it built StrCOnd.
                If chkStyle.Checked Then
                    StrAlias = ""
                Else
                    StrAlias = "O."
                End If
                ' The pending filter uses the bare Ordered column in style mode and S.Ordered
                ' otherwise, so it matches the aliasing picked above.
                If chkPending.Checked Then
                    If chkStyle.Checked Then
                        StrCOnd &= " and Ordered = 0 "
                    End If
                    If chkStyle.Checked = False Then
                        StrCOnd &= " and S.Ordered = 0 "
                    End If
                End If
                ' The output columns come from the FldColumn selector's tags, joined by commas,
                ' rather than from ChkLstCol. StrFields is cleared before it is reassigned.
                FieldSelectorValidate()
                StrFields = ""
                StrFields = FldColumn.GetSelectedTagAsString(",")
                ' The wait cursor is shown only for the duration of the fabric-status call and is
                ' restored right after it returns.
                Me.Cursor = Cursors.WaitCursor
                Win_FabricOrderStatus(StrCOnd, StrCaption, StrFields, PrintHead(), chkStyle.Checked, chkPending.Checked)
                Me.Cursor = Cursors.Default
            Case "ORDTRIMSTATUS"
                ' Unlike the fabric branch, the trim branch always qualifies Ordered with S.,
                ' whatever chkStyle is.
                If chkPending.Checked Then
                    StrCOnd &= " and S.Ordered = 0 "
                End If
                FieldSelectorValidate()
                StrFields = ""
                StrFields = FldColumn.GetSelectedTagAsString(",")
                Me.Cursor = Cursors.WaitCursor
                WIn_TrimOrderStatus(StrCOnd, StrFields, StrCaption, PrintHead(), chkPending.Checked)
                Me.Cursor = Cursors.Default
        End Select
    End Sub
    ''' <summary>
    ''' Restores the saved checked state of ChkLstCol from OrderDetails.xml in the application's
    ''' startup folder into the shared XmlDs dataset. It guarantees that the TableName table exists,
    ''' then matches rows to list items by position, not by the Field text.
    ''' </summary>
    Private Function ReadXml(ByVal TableName As String)
        Try
            Dim FileName As String = Application.StartupPath & "\OrderDetails.xml"
            Dim Info As New FileInfo(FileName)

            ' A file on disk replaces any in-memory XmlDs. If the file lacks this table, AddTable
            ' builds a fresh one with every item selected.
            If Info.Exists Then
                XmlDs = New DataSet
                XmlDs.ReadXml(FileName)
                If Not XmlDs.Tables.Contains(TableName) Then
                    AddTable(TableName)
                End If

            Else

                ' With no file, an XmlDs left by an earlier call is reused, so check states saved
                ' by WriteXml in this session survive even if writing the file failed.
                If XmlDs Is Nothing Then
                    XmlDs = New DataSet
                    AddTable(TableName)
                End If

                If Not XmlDs.Tables.Contains(TableName) Then
                    AddTable(TableName)
                End If

            End If
            ' Any list item beyond the stored rows gets a new row with Selected True. Example: 3
            ' stored rows and 5 items means items 3 and 4 get new rows and come up checked.
            For I As Integer = 0 To ChkLstCol.Items.Count - 1
                If I >= XmlDs.Tables(TableName).Rows.Count Then
                    XmlDs.Tables(TableName).Rows.Add(ChkLstCol.GetItemText(ChkLstCol.Items(I)), True)
                End If
                If CBool(XmlDs.Tables(TableName).Rows(I).Item("Selected")) Then
                    ChkLstCol.SetItemCheckState(I, CheckState.Checked)
                Else
                    ChkLstCol.SetItemCheckState(I, CheckState.Unchecked)
                End If

            Next

        Catch ex As Exception
            ' On any error the check states are left as they are. The method only makes sure XmlDs
            ' and the table exist, so that WriteXml can still run later.
            If XmlDs Is Nothing Then
                XmlDs = New DataSet
                AddTable(TableName)
            End If

            If Not XmlDs.Tables.Contains(TableName) Then
                AddTable(TableName)
            End If
        End Try
    End Function

    ''' <summary>
    ''' Builds a Field/Selected table holding one row per current ChkLstCol item, all marked
    ''' selected, and adds it to XmlDs. XmlDs must already be non-Nothing, and every caller creates
    ''' it first.
    ''' </summary>
    Private Function AddTable(ByVal TableName As String)
        Dim Dt As New DataTable(TableName)
        Dt.Columns.Add("Field", Type.GetType("System.String"))
        Dt.Columns.Add("Selected", Type.GetType("System.Boolean"))
        Dim Row As DataRow
        For I As Integer = 0 To ChkLstCol.Items.Count - 1
            Row = Dt.NewRow
            Row("Field") = ChkLstCol.GetItemText(ChkLstCol.Items(I))
            Row("Selected") = True
            Dt.Rows.Add(Row)
        Next
        XmlDs.Tables.Add(Dt)
    End Function

    ''' <summary>
    ''' Saves the current check state of each ChkLstCol item into the row at the same index, then
    ''' writes the whole dataset back to OrderDetails.xml.
    ''' </summary>
    Private Function WriteXml(ByVal TableName As String)
        Try
            If XmlDs Is Nothing Then
                XmlDs = New DataSet
                AddTable(TableName)
            End If
            If Not XmlDs.Tables.Contains(TableName) Then
                AddTable(TableName)
            End If

            ' Rows are addressed by index. If the table has fewer rows than the list has items,
            ' Rows(I) throws, the catch swallows the error, and the file is not written.
            For I As Integer = 0 To ChkLstCol.Items.Count - 1
                XmlDs.Tables(TableName).Rows(I).Item("Selected") = ChkLstCol.GetItemChecked(I)
            Next
            XmlDs.WriteXml(Application.StartupPath & "\OrderDetails.xml")
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Builds an HTML table summarizing the active filters, with two label/value pairs per row. Ctr
    ''' records whether a row is open with one pair in it (1) or not (0). Each pair opens a row when
    ''' Ctr is 0, closes it when Ctr is 1, then flips Ctr. Example: Company and Buyer both set gives
    ''' one row holding both pairs, and Ctr ends back at 0.
    ''' </summary>
    Private Function PrintHeader() As String
        Dim RowBegin, RecBegin, Rowend As String
        Dim Ctr As Integer
        RowBegin = "<TR bordercolordark=White  bordercolorlight=Gray>"
        Rowend = "</TR>"
        ' The result is built by appending to the function's own return variable. That variable
        ' starts as Nothing, which concatenates as an empty string.
        PrintHeader &= "<TABLE border=1 cellspacing = 0 cellpadding=0 height =5 width=675 bordercolordark=White  bordercolorlight=Gray> "
        Ctr = 0
        ' A filter counts as set when the Tag of its text box holds a non-zero number. Only Style
        ' and Currency are tested on their visible text instead.
        If Val(txtCompany.Tag) <> 0 Then
            If Ctr = 0 Then
                PrintHeader &= RowBegin
            End If
            PrintHeader &= "<TD><Font Face=Verdana size=1 Color=Black>Company : </font></TD>"
            PrintHeader &= "<TD><Font Face=Verdana size=1 Color=Black>" & Trim(txtCompany.Text) & "</font></TD>"

            If Ctr = 1 Then
                PrintHeader &= Rowend
            End If
            If Ctr = 1 Then
                Ctr = 0
            Else
                Ctr = 1
            End If
        End If

        If Val(txtBuyer.Tag) <> 0 Then
            If Ctr = 0 Then
                PrintHeader &= RowBegin
            End If
            PrintHeader &= "<TD><Font Face=Verdana size=1 Color=Black>Buyer : </font></TD>"
            PrintHeader &= "<TD><Font Face=Verdana size=1 Color=Black>" & Trim(txtBuyer.Text) & "</font></TD>"

            If Ctr = 1 Then
                PrintHeader &= Rowend
            End If
            If Ctr = 1 Then
                Ctr = 0
            Else
                Ctr = 1
            End If
        End If
        If Val(txtSeason.Tag) <> 0 Then
            If Ctr = 0 Then
                PrintHeader &= RowBegin
            End If
            PrintHeader &= "<TD><Font Face=Verdana size=1 Color=Black>Season : </font></TD>"
            PrintHeader &= "<TD><Font Face=Verdana size=1 Color=Black>" & Trim(txtSeason.Text) & "</font></TD>"

            If Ctr = 1 Then
                PrintHeader &= Rowend
            End If
            If Ctr = 1 Then
                Ctr = 0
            Else
                Ctr = 1
            End If
        End If
        If Val(txtGarment.Tag) <> 0 Then
            If Ctr = 0 Then
                PrintHeader &= RowBegin
            End If
            PrintHeader &= "<TD><Font Face=Verdana size=1 Color=Black>Garment : </font></TD>"
            PrintHeader &= "<TD><Font Face=Verdana size=1 Color=Black>" & Trim(txtGarment.Text) & "</font></TD>"

            If Ctr = 1 Then
                PrintHeader &= Rowend
            End If
            If Ctr = 1 Then
                Ctr = 0
            Else
                Ctr = 1
            End If
        End If

        If Trim(txtStyle.Text) <> "" Then
            If Ctr = 0 Then
                PrintHeader &= RowBegin
            End If
            PrintHeader &= "<TD><Font Face=Verdana size=1 Color=Black>Style : </font></TD>"
            PrintHeader &= "<TD><Font Face=Verdana size=1 Color=Black>" & Trim(txtStyle.Text) & "</font></TD>"

            If Ctr = 1 Then
                PrintHeader &= Rowend
            End If
            If Ctr = 1 Then
                Ctr = 0
            Else
                Ctr = 1
            End If
        End If
        ' Gender is printed for any selection except the first entry of CboDiv.
        If CboDiv.SelectedIndex <> 0 Then
            If Ctr = 0 Then
                PrintHeader &= RowBegin
            End If
            PrintHeader &= "<TD><Font Face=Verdana size=1 Color=Black>Gender : </font></TD>"
            PrintHeader &= "<TD><Font Face=Verdana size=1 Color=Black>" & Trim(CboDiv.Text) & "</font></TD>"

            If Ctr = 1 Then
                PrintHeader &= Rowend
            End If
            If Ctr = 1 Then
                Ctr = 0
            Else
                Ctr = 1
            End If
        End If

        If Val(txtCountry.Tag) <> 0 Then
            If Ctr = 0 Then
                PrintHeader &= RowBegin
            End If
            PrintHeader &= "<TD><Font Face=Verdana size=1 Color=Black>Country : </font></TD>"
            PrintHeader &= "<TD><Font Face=Verdana size=1 Color=Black>" & Trim(txtCountry.Text) & "</font></TD>"

            If Ctr = 1 Then
                PrintHeader &= Rowend
            End If
            If Ctr = 1 Then
                Ctr = 0
            Else
                Ctr = 1
            End If
        End If
        If Len(txtCurrency.Text) > 0 Then
            If Ctr = 0 Then
                PrintHeader &= RowBegin
            End If
            PrintHeader &= "<TD><Font Face=Verdana size=1 Color=Black>Currency : </font></TD>"
            PrintHeader &= "<TD><Font Face=Verdana size=1 Color=Black>" & Trim(txtCurrency.Text) & "</font></TD>"

            If Ctr = 1 Then
                PrintHeader &= Rowend
            End If
            If Ctr = 1 Then
                Ctr = 0
            Else
                Ctr = 1
            End If
        End If
        ' The IPO number is printed only when its text parses to a number above zero, so
        ' non-numeric text is left out.
        If Val(txtIPONO.Text) > 0 Then
            If Ctr = 0 Then
                PrintHeader &= RowBegin
            End If
            PrintHeader &= "<TD><Font Face=Verdana size=1 Color=Black>Ipono : </font></TD>"
            PrintHeader &= "<TD><Font Face=Verdana size=1 Color=Black>" & Trim(txtIPONO.Text) & "</font></TD>"

            If Ctr = 1 Then
                PrintHeader &= Rowend
            End If
            If Ctr = 1 Then
                Ctr = 0
            Else
                Ctr = 1
            End If
        End If
        ' The Type pair is always printed, even when cboType is empty, so the header is never just
        ' an empty table.
        If Ctr = 0 Then
            PrintHeader &= RowBegin
        End If
        PrintHeader &= "<TD><Font Face=Verdana size=1 Color=Black>Type : </font></TD>"
        PrintHeader &= "<TD><Font Face=Verdana size=1 Color=Black>" & Trim(cboType.Text) & "</font></TD>"

        If Ctr = 1 Then
            PrintHeader &= Rowend
        End If
        If Ctr = 1 Then
            Ctr = 0
        Else
            Ctr = 1
        End If
        If cboShipMode.SelectedIndex <> 0 Then
            If Ctr = 0 Then
                PrintHeader &= RowBegin
            End If
            PrintHeader &= "<TD><Font Face=Verdana size=1 Color=Black>Ship Mode : </font></TD>"
            PrintHeader &= "<TD><Font Face=Verdana size=1 Color=Black>" & Trim(cboShipMode.Text) & "</font></TD>"

            If Ctr = 1 Then
                PrintHeader &= Rowend
            End If
            If Ctr = 1 Then
                Ctr = 0
            Else
                Ctr = 1
            End If
        End If

        ' A visible Panel2 adds no cells. It only flips Ctr, which either opens an empty row (from
        ' 0) or closes the current one early (from 1).
        If Panel2.Visible Then
            If Ctr = 0 Then
                PrintHeader &= RowBegin
            End If

            If Ctr = 1 Then
                PrintHeader &= Rowend
            End If
            If Ctr = 1 Then
                Ctr = 0
            Else
                Ctr = 1
            End If
        End If
        ' A half-filled last row is padded with two blank cells and closed, so every row has four
        ' cells.
        If Ctr = 1 Then
            PrintHeader &= "<TD><Font Face=Verdana size=1 Color=Black>&nbsp;</font></TD>"
            PrintHeader &= "<TD><Font Face=Verdana size=1 Color=Black>&nbsp;</font></TD>"

            If Ctr = 1 Then
                PrintHeader &= Rowend
            End If
        End If
        ' The ship-date range is written as an H5 heading before the closing table tag. CDate
        ' throws if either date box holds text that is not a valid date.
        If chkDateFilter.Checked = True Then
            PrintHeader = PrintHeader & "<H5>Ship Date Between " & CDate(dtShipFrom.Text) & " And " & CDate(dtShipTo.Text) & "</H5>"
        End If

        PrintHeader &= "</Table><P></P>"
    End Function
    ''' <summary>
    ''' Fetches order-finished data from the web service for the given condition and writes it as an
    ''' HTML report to Report.html in the common application data folder. It then opens that file in
    ''' a frmReports window. Any failure in the fetch or the file writing shows a message, restores
    ''' the cursor and ends the method.
    ''' </summary>
    Private Sub OrderFinishedEntry(ByVal strcond As String)
        Dim DocQtr As System.Xml.XmlDocument = New XmlDocument()
        Dim RepSer As WovenService = New WovenService
        Dim SchemaDs As DataSet = New DataSet
        Dim I As Long
        Const RowBegin As String = "<TR bordercolordark=White  bordercolorlight=Gray>"
        Const Rowend As String = "</TR>"
        Dim RecBegin, ColBegin, ColEnd As String

        Dim Ctr As Integer = 0
        Dim J As Integer

        Me.Cursor = Cursors.WaitCursor
        Dim retval As String
        Try
            ' The service returns an XML node whose OuterXml is parsed here. A parse or call
            ' failure reaches the catch before any file is touched.
            retval = RepSer.OrderFinished(strcond).OuterXml

            Dim xmlD As XmlDocument
            xmlD = New XmlDocument
            xmlD.LoadXml(retval)
            SchemaDs = cnvtToDs(xmlD)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try


        ' The dataset used for the report is the one GetDataSet builds from the raw XML string,
        ' replacing the one set inside the Try.
        SchemaDs = GetDataSet(retval, "")
        Me.Cursor = Cursors.Default

        ' Dir returns an empty string when the file is missing, so the old report is deleted only
        ' when it exists.
        If Len(Dir(Application.CommonAppDataPath & "\Report.html")) Then Kill(Application.CommonAppDataPath & "\Report.html")
        Try
            Dim FS As FileStream = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)

            Dim SW As StreamWriter = New StreamWriter(FS)

            Dim TxtHead As String = ""
            TxtHead &= "<Html><Body>"
            TxtHead &= "<H4 Align=Center > <Font Face=Verdana> Order Finished Entry</Font></H4>"

            ' The filter summary is computed before the data rows, and it is written between the
            ' title and the data table.
            Dim Header As String = PrintHeader()
            Dim RowData As String
            Dim ColHead As String
            RowData &= ("<TABLE border=1 cellspacing = 0 CellPadding=0 height =5 width=825 bordercolordark=White  bordercolorlight=Gray> ")
            Try
                With SchemaDs.Tables(0).Rows(I)
                    RowData &= ("<TD width = 170 align = Left><Font Face=Verdana size=1 Color=Black>Buyer</FONT> </TD>")
                    RowData &= ("<TD width = 30><Font Face=Verdana size=1 Color=Black>IpoNo</FONT> </TD>")
                    RowData &= ("<TD width = 60><Font Face=Verdana size=1 Color=Black>OrderNo</FONT> </TD>")
                    RowData &= ("<TD width = 100><Font Face=Verdana size=1 Color=Black>Style</FONT> </TD>")
                    RowData &= ("<TD width = 150><Font Face=Verdana size=1 Color=Black>Garment</FONT> </TD>")
                    RowData &= ("<TD width = 54><Font Face=Verdana size=1 Color=Black>Assorted</FONT> </TD>")
                    RowData &= ("<TD width = 54><Font Face=Verdana size=1 Color=Black>FabSpec</FONT> </TD>")
                    RowData &= ("<TD width = 54><Font Face=Verdana size=1 Color=Black>TrimSpec</FONT> </TD>")
                    RowData &= ("<TD width = 54><Font Face=Verdana size=1 Color=Black>Work Order</FONT> </TD>")
                    RowData &= ("<TD width = 54><Font Face=Verdana size=1 Color=Black>Order CLosed</FONT> </TD>")
                End With
                RowData &= Rowend
            Catch ex As Exception

            End Try
            Try
                With SchemaDs.Tables(0)
                    For I = 0 To .Rows.Count - 1

                        With .Rows(I)

                            RowData &= RowBegin
                            ' Buyer and Garment are trimmed and then cut to 25 characters with Mid
                            ' to keep the column widths. The other text fields are only trimmed.
                            RowData &= ("<TD Align=Left><font Face=Verdana Size=1 Color=Black>" & Mid(Trim(!Buyer), 1, 25) & "&nbsp</font></TD>")
                            RowData &= ("<TD Align=Left><font Face=Verdana Size=1 Color=Black>" & Trim(!IpoNo) & "&nbsp</font></TD>")
                            RowData &= ("<TD Align=Left><font Face=Verdana Size=1 Color=Black>" & Trim(!OrderNo) & "&nbsp</font></TD>")
                            RowData &= ("<TD Align=Left><font Face=Verdana Size=1 Color=Black>" & Trim(!Style) & "&nbsp</font></TD>")
                            RowData &= ("<TD Align=Left><font Face=Verdana Size=1 Color=Black>" & Mid(Trim(!Garment), 1, 25) & "&nbsp</font></TD>")
                            ' The three flag columns and Closed show Yes only for an exact Y after
                            ' trimming. Any other value, including blank, shows No.
                            RowData &= ("<TD Align=Left><font Face=Verdana Size=1 Color=Black>" & IIf(Trim(!Assorted) = "Y", "Yes", "No") & "&nbsp</font></TD>")
                            RowData &= ("<TD Align=Left><font Face=Verdana Size=1 Color=Black>" & IIf(Trim(!FabSpec) = "Y", "Yes", "No") & "&nbsp</font></TD>")
                            RowData &= ("<TD Align=Left><font Face=Verdana Size=1 Color=Black>" & IIf(Trim(!TrimSpec) = "Y", "Yes", "No") & "&nbsp</font></TD>")
                            ' Work Order shows Yes when the numeric value of WdQty is above 0. Val
                            ' turns non-numeric text into 0, which shows No.
                            RowData &= ("<TD Align=Left><font Face=Verdana Size=1 Color=Black>" & IIf(Val(!WdQty) > 0, "Yes", "No") & "&nbsp</font></TD>")
                            RowData &= ("<TD Align=Left><font Face=Verdana Size=1 Color=Black>" & IIf(Trim(!Closed) = "Y", "Yes", "No") & "&nbsp</font></TD>")
                        End With
                    Next
                End With
                RowData &= Rowend

                RowData &= ("</Table><P></P>")
            Catch ex As Exception
                ' On an error while building rows, the row and table are still closed so the
                ' partial page renders. The error is reported as a warning rather than aborting
                ' the report.
                RowData &= Rowend & "</Table><P></P>"
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, Me.Text)

            End Try
            SW.Write(TxtHead)
            SW.Write(Header)
            SW.Write(RowData)
            SW.Close()
            FS.Close()
            ' A new report window is opened each time, pointed at the file just written.
            Dim Frm As frmReports = New frmReports
            Frm.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            Frm.Show()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub

        End Try

    End Sub
End Class
