Imports System.IO
Imports ADODB

Partial Public Class frmFilters
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the report routine from the upper-cased title, so "sor" and "SOR" run the same case.
    ''' Each case adds its own filters to StrCOnd before the optional Order by, because an Order by
    ''' clause has to come last in the condition the report routines receive.
    ''' </summary>
    Public Sub WhichReport(ByVal RptTitle As String, Optional ByVal StrCOnd As String = "", Optional ByVal StrCaption As String = "", Optional ByVal StrOrderby As String = "")
        Select Case UCase(RptTitle)
            Case "OFE"
                If Len(StrOrderby) > 0 Then StrCOnd = StrCOnd & " Order by " & StrOrderby
                OrderFinishedEntry(StrCOnd)
            ' BOR and BORC share one path, and no quantity filter is added for them.
            Case "BOR", "BORC"
                For cnt As Integer = 0 To ChkLstCol.Items.Count - 1
                    StrSel = StrSel & ChkLstCol.Items(cnt).ToString
                Next
                ' StrSel is set to the result of GetSelect, and that is the value handed to
                ' BookedOrderReport.
                StrSel = GetSelect()
                If Len(StrOrderby) > 0 Then StrCOnd = StrCOnd & " Order by " & StrOrderby
                BookedOrderReport(StrCOnd, StrCaption, StrSel)
            Case "SOR"
                ' The shipped-order report keeps only rows that have shipped something; the
                ' unqualified column matches the SOR clause that Help adds for the IPO lookup.
                StrCOnd = StrCOnd & " And ShipQty > 0"
                If Len(StrOrderby) > 0 Then StrCOnd = StrCOnd & " Order by " & StrOrderby
                For cnt As Integer = 0 To ChkLstCol.Items.Count - 1
                    StrSel = StrSel & ChkLstCol.Items(cnt).ToString
                Next
                StrSel = GetSelect()
                BookedOrderReport(StrCOnd, StrCaption, StrSel)
            Case "ASOR"
                ' ASOR qualifies its columns with the O. alias, here and in the select loop below,
                ' the same way Help does for its ASOR clause.
                StrCOnd = StrCOnd & " And O.ShipQty > 0"
                If Len(StrOrderby) > 0 Then StrCOnd = StrCOnd & " Order by " & StrOrderby
                For cnt As Integer = 0 To ChkLstCol.Items.Count - 1
                    StrSel = StrSel & "O." & ChkLstCol.Items(cnt).ToString
                Next
                StrSel = GetSelect()
                BookedOrderReport(StrCOnd, StrCaption, StrSel)
            Case "POR"
                ' Keeps orders with an open balance. For example, Qty 100 with ShipQty 60 and
                ' CancelQty 40 gives 0 and is dropped, while ShipQty 50 leaves 10 and is kept.
                StrCOnd = StrCOnd & " And (Qty -  (ShipQty+CancelQty)) > 0 "
                If Len(StrOrderby) > 0 Then StrCOnd = StrCOnd & " Order by " & StrOrderby
                For cnt As Integer = 0 To ChkLstCol.Items.Count - 1
                    StrSel = StrSel & ChkLstCol.Items(cnt).ToString
                Next
                StrSel = GetSelect()
                BookedOrderReport(StrCOnd, StrCaption, StrSel)
            Case "ORDFABSTATUS"
                ' A ticked chkStyle uses unqualified column names, and otherwise the O. alias is
                ' used; StrAlias is form state, so later code reads the choice from it.
                If chkStyle.Checked Then
                    StrAlias = ""
                Else
                    StrAlias = "O."
                End If
                ' The pending filter follows the same alias rule: it names Ordered bare when
                ' chkStyle is ticked and S.Ordered when it is not.
                If chkPending.Checked Then
                    If chkStyle.Checked Then StrCOnd = StrCOnd & " and Ordered = 0 "
                    If chkStyle.Checked = False Then StrCOnd = StrCOnd & " and S.Ordered = 0 "
                End If
                ' The field selector is validated before its tags are read. The selected tags are
                ' joined with commas, and StrFields is reset first so that no earlier list
                ' remains.
                FieldSelectorValidate()
                StrFields = "" : StrFields = FldColumn.GetSelectedTagAsString(",")
                ' The wait cursor covers only the report call; an exception there leaves it set,
                ' because this method has no Try.
                Me.Cursor = Cursors.WaitCursor
                Win_FabricOrderStatus(StrCOnd, StrCaption, StrFields, PrintHead, chkStyle.Checked, chkPending.Checked)
                Me.Cursor = Cursors.Default
            Case "ORDTRIMSTATUS"
                ' The trim report always uses S.Ordered, with no alias choice.
                If chkPending.Checked Then
                    StrCOnd = StrCOnd & " and S.Ordered = 0 "
                End If
                FieldSelectorValidate()
                StrFields = "" : StrFields = FldColumn.GetSelectedTagAsString(",")
                Me.Cursor = Cursors.WaitCursor
                Call ModReport.WIn_TrimOrderStatus(StrCOnd, StrFields, StrCaption, PrintHead, chkPending.Checked)
                Me.Cursor = Cursors.Default
        End Select
    End Sub
    ''' <summary>
    ''' Declared with no return type, so it returns an Object that is always Nothing. Its work is
    ''' the side effect of ticking ChkLstCol items from the saved OrderDetails.xml beside the
    ''' executable.
    ''' </summary>
    Private Function ReadXml(ByVal TableName As String)
        Try
            Dim FileName As String = Application.StartupPath + "\OrderDetails.xml"
            Dim fi As New FileInfo(FileName)
            ' When the file exists, XmlDs is rebuilt from it. Otherwise any XmlDs already in
            ' memory is reused, and a missing table is added with every field selected.
            If fi.Exists Then
                XmlDs = New DataSet
                XmlDs.ReadXml(FileName)
                If Not XmlDs.Tables.Contains(TableName) Then AddTable(TableName)
            Else
                If XmlDs Is Nothing Then
                    XmlDs = New DataSet
                    AddTable(TableName)
                End If
                If Not XmlDs.Tables.Contains(TableName) Then AddTable(TableName)
            End If
            ' Row cnt of the table is read for item cnt, so the rows must follow the list's order
            ' and count, as AddTable builds them. If the table has fewer rows than the list has
            ' items, the loop throws into the Catch, and items already handled keep the state they
            ' were given.
            For cnt As Integer = 0 To ChkLstCol.Items.Count - 1
                If XmlDs.Tables(TableName).Rows(cnt)("Selected") Then
                    ChkLstCol.SetItemCheckState(cnt, CheckState.Checked)
                Else
                    ChkLstCol.SetItemCheckState(cnt, CheckState.Unchecked)
                End If
            Next
        Catch ex As Exception
            ' After any failure, XmlDs and the named table still exist, so WriteXml can save
            ' later.
            If XmlDs Is Nothing Then
                XmlDs = New DataSet
                AddTable(TableName)
            End If
            If Not XmlDs.Tables.Contains(TableName) Then AddTable(TableName)
        End Try
    End Function
    ''' <summary>
    ''' Builds one row per ChkLstCol item in list order, with its display text and Selected = True.
    ''' A newly created layout therefore shows every column ticked.
    ''' </summary>
    Private Function AddTable(ByVal TableName As String)
        Dim dt As New DataTable(TableName)
        Dim dr As DataRow
        dt.Columns.Add("Field", Type.GetType("System.String"))
        dt.Columns.Add("Selected", Type.GetType("System.Boolean"))
        For cnt As Integer = 0 To ChkLstCol.Items.Count - 1
            dr = dt.NewRow
            dr("Field") = ChkLstCol.GetItemText(ChkLstCol.Items(cnt))
            dr("Selected") = True
            dt.Rows.Add(dr)
        Next
        ' The table is added to the shared XmlDs, which must already exist; each caller creates it
        ' first.
        XmlDs.Tables.Add(dt)
    End Function
    ''' <summary>
    ''' Copies each item's checked state into the row with the same index and then writes the whole
    ''' DataSet, all of its tables, back to OrderDetails.xml.
    ''' </summary>
    Private Function WriteXml(ByVal TableName As String)
        Try
            If XmlDs Is Nothing Then
                XmlDs = New DataSet
                AddTable(TableName)
            End If
            If Not XmlDs.Tables.Contains(TableName) Then AddTable(TableName)
            For cnt As Integer = 0 To ChkLstCol.Items.Count - 1
                XmlDs.Tables(TableName).Rows(cnt)("Selected") = ChkLstCol.GetItemChecked(cnt)
            Next
            XmlDs.WriteXml(Application.StartupPath + "\OrderDetails.xml")
        Catch ex As Exception

        End Try

    End Function
    Private Function PrintHeader() As String
        Dim StrSelColHead As String, I As Integer, ColsVisible As Boolean
        Dim SrlNoWidth As Single, DescWidth As Single
        Dim StrCons As String, StrEnd As String, StrEnd1 As String, StrEnd2 As String, SrlNoHead As String, DescHead As String, FinalStr As String
        StrSelColHead = "<TR bordercolordark=White  bordercolorlight=Gray>" : StrEnd = "</TR>"

        StrCons = StrCons & "<TABLE border=1 cellspacing = 0 cellpadding=0 height =5 width=675 bordercolordark=White  bordercolorlight=Gray> "

        I = 0
        ' Company counts as set only when its Tag is non-zero, following the same Val rule that
        ' Help uses for its filters.
        If Val(txtCompany.Tag) <> 0 Then
            If I = 0 Then StrCons = StrCons & StrSelColHead
            StrCons = StrCons & "<TD><Font Face=Verdana size=1 Color=Black>Company : </font></TD>"
            StrCons = StrCons & "<TD><Font Face=Verdana size=1 Color=Black>" & Trim(txtCompany.Text) & "</font></TD>"
            If I = 1 Then StrCons = StrCons & StrEnd
            If I = 1 Then
                I = 0
            Else
                I = 1
            End If
        End If
        If Val(txtBuyer.Tag) <> 0 Then
            If I = 0 Then StrCons = StrCons & StrSelColHead
            StrCons = StrCons & "<TD><Font Face=Verdana size=1 Color=Black>Buyer : </font></TD>"
            StrCons = StrCons & "<TD><Font Face=Verdana size=1 Color=Black>" & Trim(txtBuyer.Text) & "</font></TD>"
            If I = 1 Then StrCons = StrCons & StrEnd
            If I = 1 Then
                I = 0
            Else
                I = 1
            End If
        End If
        If Val(txtSeason.Tag) <> 0 Then
            If I = 0 Then StrCons = StrCons & StrSelColHead
            StrCons = StrCons & "<TD><Font Face=Verdana size=1 Color=Black>Season : </font></TD>"
            StrCons = StrCons & "<TD><Font Face=Verdana size=1 Color=Black>" & Trim(txtSeason.Text) & "</font></TD>"
            If I = 1 Then StrCons = StrCons & StrEnd
            If I = 1 Then
                I = 0
            Else
                I = 1
            End If
        End If
        If Val(txtGarment.Tag) <> 0 Then
            If I = 0 Then StrCons = StrCons & StrSelColHead
            StrCons = StrCons & "<TD><Font Face=Verdana size=1 Color=Black>Garment : </font></TD>"
            StrCons = StrCons & "<TD><Font Face=Verdana size=1 Color=Black>" & Trim(txtGarment.Text) & "</font></TD>"
            If I = 1 Then StrCons = StrCons & StrEnd
            If I = 1 Then
                I = 0
            Else
                I = 1
            End If
        End If
        ' Style is tested on Text rather than Tag, the same test Help uses for the IPO condition.
        If Trim(txtStyle.Text) <> "" Then
            If I = 0 Then StrCons = StrCons & StrSelColHead
            StrCons = StrCons & "<TD><Font Face=Verdana size=1 Color=Black>Style : </font></TD>"
            StrCons = StrCons & "<TD><Font Face=Verdana size=1 Color=Black>" & Trim(txtStyle.Text) & "</font></TD>"
            If I = 1 Then StrCons = StrCons & StrEnd
            If I = 1 Then
                I = 0
            Else
                I = 1
            End If
        End If
        ' Index 0 of CboDiv counts as no choice and is left out of the header.
        If CboDiv.SelectedIndex <> 0 Then
            If I = 0 Then StrCons = StrCons & StrSelColHead
            StrCons = StrCons & "<TD><Font Face=Verdana size=1 Color=Black>Gender : </font></TD>"
            StrCons = StrCons & "<TD><Font Face=Verdana size=1 Color=Black>" & Trim(CboDiv.Text) & "</font></TD>"
            If I = 1 Then StrCons = StrCons & StrEnd
            If I = 1 Then
                I = 0
            Else
                I = 1
            End If
        End If

        If Val(txtCountry.Tag) <> 0 Then
            If I = 0 Then StrCons = StrCons & StrSelColHead
            StrCons = StrCons & "<TD><Font Face=Verdana size=1 Color=Black>Country : </font></TD>"
            StrCons = StrCons & "<TD><Font Face=Verdana size=1 Color=Black>" & Trim(txtCountry.Text) & "</font></TD>"
            If I = 1 Then StrCons = StrCons & StrEnd
            If I = 1 Then
                I = 0
            Else
                I = 1
            End If
        End If

        ' Currency has no id in Tag, so its Text alone decides whether it appears.
        If Len(txtCurrency.Text) > 0 Then
            If I = 0 Then StrCons = StrCons & StrSelColHead
            StrCons = StrCons & "<TD><Font Face=Verdana size=1 Color=Black>Currency : </font></TD>"
            StrCons = StrCons & "<TD><Font Face=Verdana size=1 Color=Black>" & Trim(txtCurrency.Text) & "</font></TD>"
            If I = 1 Then StrCons = StrCons & StrEnd
            If I = 1 Then
                I = 0
            Else
                I = 1
            End If
        End If

        ' Val reads only the leading number, so Text "101,102" gives 101 and the row shows. The
        ' full Text is printed.
        If Val(txtIPONO.Text) > 0 Then
            If I = 0 Then StrCons = StrCons & StrSelColHead
            StrCons = StrCons & "<TD><Font Face=Verdana size=1 Color=Black>Ipono : </font></TD>"
            StrCons = StrCons & "<TD><Font Face=Verdana size=1 Color=Black>" & Trim(txtIPONO.Text) & "</font></TD>"
            If I = 1 Then StrCons = StrCons & StrEnd
            If I = 1 Then
                I = 0
            Else
                I = 1
            End If
        End If
        ' The order type is always listed, even when the box is empty.
        If I = 0 Then StrCons = StrCons & StrSelColHead
        StrCons = StrCons & "<TD><Font Face=Verdana size=1 Color=Black>Type : </font></TD>"
        StrCons = StrCons & "<TD><Font Face=Verdana size=1 Color=Black>" & Trim(cboType.Text) & "</font></TD>"
        If I = 1 Then StrCons = StrCons & StrEnd
        If I = 1 Then
            I = 0
        Else
            I = 1
        End If
        ' As with CboDiv, index 0 of cboShipMode is treated as no choice.
        If cboShipMode.SelectedIndex <> 0 Then
            If I = 0 Then StrCons = StrCons & StrSelColHead
            StrCons = StrCons & "<TD><Font Face=Verdana size=1 Color=Black>Ship Mode : </font></TD>"
            StrCons = StrCons & "<TD><Font Face=Verdana size=1 Color=Black>" & Trim(cboShipMode.Text) & "</font></TD>"
            If I = 1 Then StrCons = StrCons & StrEnd
            If I = 1 Then
                I = 0
            Else
                I = 1
            End If
        End If
        ' A visible Panel2 moves the toggle and may close a row, but it adds no cells.
        If Panel2.Visible Then
            If I = 0 Then StrCons = StrCons & StrSelColHead
            If I = 1 Then StrCons = StrCons & StrEnd
            If I = 1 Then
                I = 0
            Else
                I = 1
            End If
        End If

        ' When the last row holds only one pair, two blank cells pad it out before the row is
        ' closed.
        If I = 1 Then
            StrCons = StrCons & "<TD><Font Face=Verdana size=1 Color=Black>&nbsp;</font></TD>"
            StrCons = StrCons & "<TD><Font Face=Verdana size=1 Color=Black>&nbsp;</font></TD>"
            If I = 1 Then StrCons = StrCons & StrEnd
        End If
        ' CDate turns the picker texts into dates, so they are shown in the machine's date format.
        If chkDateFilter.Checked Then StrCons = StrCons & "<H5>Ship Date Between " & CDate(dtShipFrom.Text) & " And " & CDate(dtShipTo.Text) & "</H5>"
        StrCons = StrCons & "</Table><P></P>"
        PrintHeader = StrCons

    End Function
    ''' <summary>
    ''' Fetches finished-order rows from the web service for strcond, writes them as an HTML report
    ''' under CommonAppDataPath, and opens that file in a new frmReports window.
    ''' </summary>
    Private Sub OrderFinishedEntry(ByVal strcond As String)
        Dim xmldoc As New Xml.XmlDocument
        Dim orderService As Target.WovenServ.WovenService
        orderService = New Target.WovenServ.WovenService
        Dim ds As New DataSet
        Dim i As Integer = 0
        Cursor = Cursors.WaitCursor
        Dim strXml As String
        ' This Try covers the service call and the XML parse. On any failure it resets the cursor,
        ' shows the message and returns before any file is touched.
        Try
            strXml = orderService.OrderFinished(strcond).OuterXml
            Dim xdoc As New Xml.XmlDocument
            xdoc.LoadXml(strXml)
            ds = cnvtToDs(xdoc)
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' The rows shown in the report come from this conversion of the same XML string.
        ds = GetDataSet(strXml, "")
        Cursor = Cursors.Default

        Dim strBegin, strEnd, StrTable, StrWholeTable, StrFinalTobe, StrRepCols, StrRepColsColor As String, StrSearh, StrVal, StrCombine As String, TempStr As String
        Dim Ans As Integer, StrEnd1, StrBeg As String
        Dim BCPath As String, StrCont As String, CellCont As String
        ' Dir returns the file's name when it exists, so a non-zero length means an earlier
        ' Report.html is present, and it is deleted.
        If Len(Dir(Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) Then Kill(Application.CommonAppDataPath & "\Report.html")

        Try
            Dim objfilestream As New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            Dim streamwrite As New StreamWriter(objfilestream)
            Dim StrCommBegin, StrCommEnd, StrTableHead, StrHead, StrDetailHead As String, StrDesc As String
            StrCommBegin = "" : StrCommBegin = StrCommBegin & "<Html><Body>"
            StrCommBegin = StrCommBegin & "<H4 Align=Center > <Font Face=Verdana> Order Finished Entry</Font></H4>"
            ' The header of active filters comes from PrintHeader, so it reflects the form's boxes
            ' and not strcond.
            StrTableHead = PrintHeader()

            StrDetailHead = StrDetailHead & "<TABLE border=1 cellspacing = 0 CellPadding=0 height =5 width=825 bordercolordark=White  bordercolorlight=Gray> "
            ' The heading cells sit inside a With on row 0. With an empty table that access
            ' throws, the exception is swallowed here, and no heading cells are written, though
            ' the table tag already is.
            Try
                With ds.Tables(0).Rows(i)
                    StrDetailHead = StrDetailHead & "<TD width = 170 align = Left><Font Face=Verdana size=1 Color=Black>Buyer</FONT> </TD>"
                    StrDetailHead = StrDetailHead & "<TD width = 30><Font Face=Verdana size=1 Color=Black>IpoNo</FONT> </TD>"
                    StrDetailHead = StrDetailHead & "<TD width = 60><Font Face=Verdana size=1 Color=Black>OrderNo</FONT> </TD>"
                    StrDetailHead = StrDetailHead & "<TD width = 100><Font Face=Verdana size=1 Color=Black>Style</FONT> </TD>"
                    StrDetailHead = StrDetailHead & "<TD width = 150><Font Face=Verdana size=1 Color=Black>Garment</FONT> </TD>"
                    StrDetailHead = StrDetailHead & "<TD width = 54><Font Face=Verdana size=1 Color=Black>Assorted</FONT> </TD>"
                    StrDetailHead = StrDetailHead & "<TD width = 54><Font Face=Verdana size=1 Color=Black>FabSpec</FONT> </TD>"
                    StrDetailHead = StrDetailHead & "<TD width = 54><Font Face=Verdana size=1 Color=Black>TrimSpec</FONT> </TD>"
                    StrDetailHead = StrDetailHead & "<TD width = 54><Font Face=Verdana size=1 Color=Black>Work Order</FONT> </TD>"
                    StrDetailHead = StrDetailHead & "<TD width = 54><Font Face=Verdana size=1 Color=Black>Order CLosed</FONT> </TD>"
                End With
                StrDetailHead = StrDetailHead & "</TR>"
            Catch
            End Try
            Try
                ' Each row becomes one table row. Appending & "" turns a DBNull into an empty
                ' string before Trim.
                For i = 0 To ds.Tables(0).Rows.Count - 1
                    With ds.Tables(0).Rows(i)
                        StrDetailHead = StrDetailHead & "<TR bordercolordark=White  bordercolorlight=Gray>"
                        ' Buyer and Garment are cut to their first 25 characters.
                        StrDetailHead = StrDetailHead & "<TD Align=Left><font Face=Verdana Size=1 Color=Black>" & Mid(Trim(.Item("Buyer") & ""), 1, 25) & "&nbsp</font></TD>"
                        StrDetailHead = StrDetailHead & "<TD Align=Left><font Face=Verdana Size=1 Color=Black>" & Trim(.Item("IpoNo") & "") & "&nbsp</font></TD>"
                        StrDetailHead = StrDetailHead & "<TD Align=Left><font Face=Verdana Size=1 Color=Black>" & Trim(.Item("OrderNo") & "") & "&nbsp</font></TD>"
                        StrDetailHead = StrDetailHead & "<TD Align=Left><font Face=Verdana Size=1 Color=Black>" & Trim(.Item("Style") & "") & "&nbsp</font></TD>"
                        StrDetailHead = StrDetailHead & "<TD Align=Left><font Face=Verdana Size=1 Color=Black>" & Mid(Trim(.Item("Garment") & ""), 1, 25) & "&nbsp</font></TD>"
                        ' Only an exact "Y" shows Yes; any other value, blank included, shows No.
                        StrDetailHead = StrDetailHead & "<TD Align=Left><font Face=Verdana Size=1 Color=Black>" & IIf(Trim(.Item("Assorted") & "") = "Y", "Yes", "No") & "&nbsp</font></TD>"
                        StrDetailHead = StrDetailHead & "<TD Align=Left><font Face=Verdana Size=1 Color=Black>" & IIf(Trim(.Item("FabSpec") & "") = "Y", "Yes", "No") & "&nbsp</font></TD>"
                        StrDetailHead = StrDetailHead & "<TD Align=Left><font Face=Verdana Size=1 Color=Black>" & IIf(Trim(.Item("TrimSpec") & "") = "Y", "Yes", "No") & "&nbsp</font></TD>"
                        ' Work Order is Yes when WdQty is a number above zero; a blank gives Val
                        ' 0, which shows No.
                        StrDetailHead = StrDetailHead & "<TD Align=Left><font Face=Verdana Size=1 Color=Black>" & IIf(Val(.Item("WdQty") & "") > 0, "Yes", "No") & "&nbsp</font></TD>"
                        StrDetailHead = StrDetailHead & "<TD Align=Left><font Face=Verdana Size=1 Color=Black>" & IIf(Trim(.Item("Closed") & "") = "Y", "Yes", "No") & "&nbsp</font></TD>"
                    End With
                Next
                StrDetailHead = StrDetailHead & "</TR>"
                StrDetailHead = StrDetailHead & "</Table><P></P>"
            Catch
            End Try

            streamwrite.Write(StrCommBegin)
            streamwrite.Write(StrTableHead)
            streamwrite.Write(StrDetailHead)
            ' The writer and the stream are closed before the viewer opens the file, so all the
            ' HTML is flushed to disk.
            streamwrite.Close()
            objfilestream.Close()
            Dim x As New frmReports
            x.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            x.Show()
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

End Class
