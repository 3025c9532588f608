' Shows a time-and-action tracking grid. On load the form takes a dataset from its Tag and fills
' the header labels. When the dataset is named "Track", LoadHeader builds one three-column group
' per track from table 0, then LoadGrid fills one block of rows per order from table 1, with
' per-track entries from table 2. Selecting a row in the first six columns lists order details
' from tables 3 and 1 in ListView1, while clicking a track cell lists history from table 4, using
' keys kept in cell tags. Printing exports the grid to HTML, adds a summary header built from the
' labels and opens the result in a report form.
Imports System.IO
Imports FPSpreadADO.ItemDataTypeConstants
Imports FPSpreadADO.ImeModeConstants
Imports FPSpreadADO.BackColorStyleConstants
Imports FPSpreadADO.VAlignConstants
Imports FPSpreadADO.CellTypeConstants
Imports FPSpreadADO.ProtectConstants
Imports FPSpreadADO.TypeHAlignConstants
Imports FPSpreadADO.TypeVAlignConstants
Imports FPSpreadADO.BorderStyleConstants

Public Class frmTandATracking

    ''' <summary>
    ''' Columns 1 to 6 hold per-order fields and track groups start at column 7, which is why the
    ''' header and grid code begin at 7 and ActiveColumnAndRow tests ActiveCol &gt; 6.
    ''' </summary>
    Private Const ColIpono As Integer = 1
    Private Const ColStyle As Integer = 2
    Private Const ColBuyer As Integer = 3
    Private Const ColShipDt As Integer = 4
    Private Const ColToGo As Integer = 5
    Private Const ColOrdQty As Integer = 6

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
    End Sub

    Private Sub LoadHeader(ByVal ds As DataSet)
        GridDetail.MaxCols = 6 + Val(ds.Tables(0).Rows.Count)

        With GridDetail
            Dim frow As Integer
            Dim fcol As Integer
            Dim i As Integer

            ' Each track row in table 0 needs three columns, so 4 tracks give 6 + 4 * 3 = 18
            ' columns.
            .MaxCols = 6 + Val(ds.Tables(0).Rows.Count) * 3
            ' frow cycles 1, 2, 3 and is reset to 0 after the third label, so row 1 repeats the
            ' plan, actual and deviation labels across each group; with 2 tracks fcol runs 0 to 5
            ' and labels columns 7 to 12.
            For fcol = 0 To Val(ds.Tables(0).Rows.Count) * 3 - 1
                frow += 1
                .Row = 1
                .Col = fcol + 7
                .set_ColWidth(.Col, 10)
                .CellType = CellTypeStaticText
                .FontBold = True
                .TypeHAlign = TypeHAlignCenter
                .ForeColor = Color.DarkRed


                If frow = 1 Then
                    .Text = "PlanDate"
                End If

                If frow = 2 Then
                    .Text = "Actual"
                End If

                If frow = 3 Then
                    .Text = "Devation"
                    frow = 0
                End If

            Next
            ' Row 0 is the column header row, and each track name spans the three header cells of
            ' its group, starting at columns 7, 10, 13 and so on.
            i = 7
            For frow = 0 To ds.Tables(0).Rows.Count - 1

                .Row = 0
                .Col = i


                .AddCellSpan(i, 0, 3, 1)

                .FontBold = True
                .TypeHAlign = TypeHAlignCenter
                .Text = ds.Tables(0).Rows(frow)("TrackName")

                ' The track id is tagged on all three row-1 cells of the group, so
                ' ActiveColumnAndRow can read it from whichever of the three columns is clicked.
                .Row = 1
                .Col = i
                .CellTag = ds.Tables(0).Rows(frow)("Trackid")

                .Col = i + 1
                .CellTag = ds.Tables(0).Rows(frow)("Trackid")

                .Col = i + 2
                .CellTag = ds.Tables(0).Rows(frow)("Trackid")

                i = i + 3

            Next
            ' Freezing row 1 keeps the plan, actual and deviation labels visible while the data
            ' rows scroll.
            .RowsFrozen = 1
        End With

        ' LoadGrid writes into the track columns and reads the tags sized and set above, so it
        ' runs only after the header is built.
        LoadGrid(ds)

    End Sub

    ''' <summary>
    ''' Calls the service procedure, converts its XML into a dataset through cnvtToDs and returns
    ''' that dataset only when at least five tables exist and tables 0 to 4 all have rows; any
    ''' failed check leaves through Exit Try, so the function ends with its default Nothing, and
    ''' service errors are shown in a message box instead.
    ''' </summary>
    Private Function LoadDs() As DataSet

        Dim Ds As New DataSet
        Dim objTask As New WovenServ.WovenService
        Dim xmlDoc As New Xml.XmlDocument
        Dim strXmlOut As String

        Try
            Dim objDs As DataSet

            strXmlOut = objTask.FillDatasetFromProcedure("bTimeandAction", Nothing).OuterXml
            xmlDoc.LoadXml(strXmlOut)
            Ds = cnvtToDs(xmlDoc)

            ' check if all the tables have records
            If Ds.Tables.Count < 5 Then Exit Try
            If Ds.Tables(0).Rows.Count = 0 Then Exit Try
            If Ds.Tables(1).Rows.Count = 0 Then Exit Try
            If Ds.Tables(2).Rows.Count = 0 Then Exit Try
            If Ds.Tables(3).Rows.Count = 0 Then Exit Try
            If Ds.Tables(4).Rows.Count = 0 Then Exit Try
            Return Ds
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Function

    ''' <summary>
    ''' An order takes as many grid rows as its largest per-track entry count, so several TaNo
    ''' entries for one track stack vertically under that track's group, and shorter tracks leave
    ''' the lower rows blank.
    ''' </summary>
    Private Function LoadGrid(ByVal Ds As DataSet)
        Dim dsTrack As New DataSet
        Dim rowNos As Integer = 2
        Dim colN0 As Integer = 6
        Dim i As Integer = 0
        Dim IsIpoFound As Boolean = False
        Dim IsTAFound As Boolean = False
        Dim IpoRowId As Integer = 0
        Dim TaNo As Integer = 0 ' Value for each Row depends upon the Track
        Dim PrvTaNo As Integer = 0
        Dim TrackId As Integer = 0

        dsTrack = Ds

        If dsTrack.Tables.Count = 0 Then Exit Function

        With GridDetail
            ' Row 1 holds the labels from LoadHeader, so data starts at row 2; MaxRows grows by
            ' one row per order plus any extra rows needed by tracks with several entries.
            .MaxRows = 1
            ' IPONO, STYLE, PLANDT, ACTDT,(Remar/Dev)
            rowNos = 1

            For IpoRowId = 0 To dsTrack.Tables(1).Rows.Count - 1

                .MaxRows = .MaxRows + 1 'MAKE MaxRows = MaxRows + 1
                rowNos = rowNos + 1
                .Row = rowNos
                .Col = ColIpono
                .Text = Val(dsTrack.Tables(1).Rows(IpoRowId)("Ipono"))
                ' The first row of each order carries the order's TaNo in its column-1 tag; extra
                ' rows get their own TaNo tag inside the track loop, and ActiveColumnAndRow reads
                ' this tag back for the history lookup.
                .CellTag = Val(dsTrack.Tables(1).Rows(IpoRowId)("TaNo")) ' This is TaNo Temporarily

                .Col = ColStyle
                .Text = Trim(dsTrack.Tables(1).Rows(IpoRowId)("Style"))

                .Col = ColBuyer
                .Text = Trim(dsTrack.Tables(1).Rows(IpoRowId)("Buyer"))

                .Col = ColShipDt
                .Text = Trim(dsTrack.Tables(1).Rows(IpoRowId)("ShipDDt"))

                .Col = ColToGo
                .Text = Val(dsTrack.Tables(1).Rows(IpoRowId)("ToGo"))

                Dim ToGo As Integer
                ToGo = Val(dsTrack.Tables(1).Rows(IpoRowId)("ToGo"))
                ' Color Cells Based on Number of Days Remaining
                If ToGo > 30 Then
                    .Col = ColToGo
                    .BackColor = Color.LightGreen
                ElseIf ToGo <= 30 Then
                    .Col = ColToGo
                    .BackColor = Color.Yellow

                ElseIf ToGo = 0 Then
                    .Col = ColToGo
                    .BackColor = Color.White

                End If


                .Col = ColOrdQty
                .Text = Val(dsTrack.Tables(1).Rows(IpoRowId)("OrderQty"))
                ' colN0 restarts at 7 and PrvTaNo at 0 for each order, so its track groups line up
                ' with the header and the extra-row count starts fresh.
                colN0 = 7 ' Initialize
                PrvTaNo = 0

                For i = 0 To dsTrack.Tables(0).Rows.Count - 1 ' TRACKS

                    TrackId = dsTrack.Tables(0).Rows(i)("TrackId")

                    Dim dRow As DataRow()
                    ' Matches table 2 rows for this order and track, with both values written as
                    ' quoted literals in the filter.
                    dRow = dsTrack.Tables(2).Select("IPONO= '" & dsTrack.Tables(1).Rows(IpoRowId)("Ipono") & "' And Trackid= '" & TrackId & "'")
                    ' TIME and ACTION

                    If dRow.Length > 0 Then
                        ' Difference in RowCount Table and DetailCount Table
                        If PrvTaNo < dRow.Length - 1 Then
                            ' PrvTaNo counts the extra rows already added for this order, so only
                            ' the shortfall is added: a track with 3 entries adds 2 rows, a later
                            ' track with 2 entries adds none and one with 4 entries adds 1 more.
                            .MaxRows = .MaxRows + (dRow.Length - 1 - PrvTaNo)
                            ' IF we Insert Rows We will have to assign PrvTaNo again to maxno of rows
                            PrvTaNo = PrvTaNo + (dRow.Length - 1 - PrvTaNo)
                        End If

                        ' Entry 0 goes on the order's first row and each later entry goes one row
                        ' further down, within the same three columns.
                        For TaNo = 0 To dRow.Length - 1

                            .Row = rowNos + TaNo
                            .Col = 1
                            ' Only later rows get a tag here, because the first row's column-1 tag
                            ' already holds the order's TaNo from table 1.
                            If TaNo > 0 Then .CellTag = dRow(TaNo)("TaNo")

                            ' SetBackColor colours the whole three-column group for this row from
                            ' the entry's status and deviation before the text is written.
                            SetBackColor(.Row, colN0, Trim(dRow(TaNo)("Status")), Val(dRow(TaNo)("Devation")))

                            .Col = colN0
                            ' Hovering shows a tip: the plan cell shows UserName and the actual
                            ' cell shows Remarks; the UserId tag in all three cells is what the
                            ' history lookup reads from the clicked cell.
                            .Text = dRow(TaNo)("PlanDt")
                            .TextTip = 1
                            .CellNote = dRow(TaNo)("UserName")
                            .CellTag = dRow(TaNo)("UserId")

                            .Col = colN0 + 1
                            .Text = dRow(TaNo)("ActualDt")
                            .TextTip = 1
                            .CellNote = dRow(TaNo)("Remarks")
                            .CellTag = dRow(TaNo)("UserId")

                            .Col = colN0 + 2
                            .Text = dRow(TaNo)("Devation")
                            .TextTip = 1
                            .CellTag = dRow(TaNo)("UserId")

                        Next

                        ' Moves to the next track's three-column group.
                        colN0 = colN0 + 3
                    Else
                        colN0 = colN0  ' NO Tracks for an IPONO
                        ' A track with no entries for this order is shaded gray on the order's
                        ' first row only, and the column still advances by three to stay aligned.
                        SetBackColor(rowNos, colN0, "G", 0)
                        colN0 = colN0 + 3
                    End If
                Next
                ' MaxRows is now the last row this order used, extra rows included; the next
                ' order's pass adds one row and starts after it.
                rowNos = .MaxRows
            Next
        End With
    End Function

    ''' <summary>
    ''' Maps a status to a colour for three adjacent cells: G gives gray, N gives white, and Y gives
    ''' light green for a deviation of 0 or more and yellow for a negative one; for example Y with
    ''' -2 gives yellow and Y with 0 gives light green.
    ''' </summary>
    Public Sub SetBackColor(ByVal IntRow As Integer, ByVal IntCol As Integer, ByVal StrStatus As String, Optional ByVal IntDev As Integer = 0)
        Dim SColor As Color

        With GridDetail
            If StrStatus = "G" Then SColor = Color.Gray
            If StrStatus = "Y" And IntDev >= 0 Then SColor = Color.LightGreen
            If StrStatus = "Y" And IntDev < 0 Then SColor = Color.Yellow
            If StrStatus = "N" Then SColor = Color.White

            .Row = IntRow
            .Col = IntCol
            .BackColor = SColor
            .Col = IntCol + 1
            .BackColor = SColor
            .Col = IntCol + 2
            .BackColor = SColor
        End With

    End Sub

    Private Sub frmTandATracking_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The data comes from the form's Tag rather than from a button, so the load button is
        ' hidden.
        btnLoad.Visible = False

        Try

            ' The Tag is taken as the dataset and then cleared, so afterwards only DS refers to
            ' it.
            DS = Tag
            Tag = Nothing
            lblbuyer.Text = ovs.Buyer 'show the buyer
            lblseason.Text = ovs.season 'show the season
            lblstyle.Text = ovs.style 'show the style
            lblipono.Text = ovs.ipono 'show the ipono
            lblUser.Text = ovs.User
            lblfrom.Text = ovs.fromdt
            lblto.Text = ovs.todt
            lblTrackName.Text = ovs.TrackName
            lblTrackNo.Text = ovs.TrackNo

            ' Only a dataset named "Track" builds the grid; any error while reading the Tag or the
            ' labels shows a message and closes the form.
            If DS.DataSetName = "Track" Then LoadHeader(DS)
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Close()
        End Try
    End Sub


    ''' <summary>
    ''' A click in a track column (after ColOrdQty) shows history for that cell; a click in the
    ''' fixed columns reads Ipono and Style from the active row and shows order details.
    ''' </summary>
    Private Sub GridDetail_ClickEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_ClickEvent) Handles GridDetail.ClickEvent

        Dim Ipono As Integer = 0
        Dim Style As String = ""

        If GridDetail.ActiveCol > ColOrdQty Then
            ActiveColumnAndRow()
            Exit Sub
        End If

        ' ListView.Clear removes columns as well as items, which LoadView needs because it adds
        ' its columns again on every call.
        Me.ListView1.Clear()
        Me.ListView1.Items.Clear()

        With GridDetail
            .Row = .ActiveRow
            .Col = 1
            Ipono = Val(.Text)
            .Col = 2
            Style = Trim(.Text)
            LoadView(Ipono, Style)
        End With

    End Sub

    ''' <summary>
    ''' Selects detail rows from table 3 and the order row from table 1 by Ipono and Style, doubling
    ''' any apostrophes in the style so they stay inside the quoted filter value.
    ''' </summary>
    Private Sub LoadView(ByVal IpoNo As Integer, ByVal style As String)
        Dim dr1, dr2 As DataRow()

        Dim tablecount As Integer = DS.Tables.Count
        Dim dt As DataTable = DS.Tables(3)
        dr1 = dt.Select("IPONO= '" & IpoNo & "' And Style= '" & style.Replace("'", "''") & "'")

        Dim dt1 As DataTable = DS.Tables(1)
        dr2 = dt1.Select("IPONO= '" & IpoNo & "' And Style= '" & style.Replace("'", "''") & "'")

        Dim i As Integer
        If dr1.Length > 0 Then
            group1.Visible = True
            Me.ListView1.Columns.Add("OrderNo", 60, HorizontalAlignment.Left)
            Me.ListView1.Columns.Add("OrderDt", 90, HorizontalAlignment.Left)
            Me.ListView1.Columns.Add("Season", 90, HorizontalAlignment.Left)
            Me.ListView1.Columns.Add("Garment", 100, HorizontalAlignment.Left)
            Me.ListView1.Columns.Add("Qty", 60, HorizontalAlignment.Right)
            Me.ListView1.Columns.Add("ShipDt", 90, HorizontalAlignment.Left)
            Me.ListView1.Columns.Add("ToGo", 60, HorizontalAlignment.Right)
            Me.ListView1.Columns.Add("ShipMode", 60, HorizontalAlignment.Left)
            Me.ListView1.Columns.Add("Country", 60, HorizontalAlignment.Left)
            Me.ListView1.Columns.Add("FabSpec", 60, HorizontalAlignment.Left)
            Me.ListView1.Columns.Add("TrimSpec", 60, HorizontalAlignment.Left)
            Me.ListView1.Columns.Add("WDQty", 60, HorizontalAlignment.Right)

            For i = 0 To dr1.Length - 1

                Me.ListView1.Items.Add(dr1(i)("OrderNo").ToString())
                Me.ListView1.Items(i).SubItems.Add(dr1(i)("OrderDt").ToString())
                Me.ListView1.Items(i).SubItems.Add(dr1(i)("Season").ToString())
                Me.ListView1.Items(i).SubItems.Add(dr1(i)("Garment").ToString())

                ' Every detail line shows the ordered quantity from the first matching table-1
                ' row, so a matching table-1 row must exist whenever table 3 has matches.
                Me.ListView1.Items(i).SubItems.Add(dr2(0)("OrderQty").ToString())
                Me.ListView1.Items(i).SubItems.Add(dr1(i)("ShipDt").ToString())
                Me.ListView1.Items(i).SubItems.Add(dr1(i)("ToGo").ToString())

                Me.ListView1.Items(i).SubItems.Add(dr1(i)("ShipMode").ToString())
                Me.ListView1.Items(i).SubItems.Add(dr1(i)("Country").ToString())
                Me.ListView1.Items(i).SubItems.Add(dr1(i)("FabSpec").ToString())
                Me.ListView1.Items(i).SubItems.Add(dr1(i)("TrimSpec").ToString())
                Me.ListView1.Items(i).SubItems.Add(dr1(i)("WDQty").ToString())

            Next
        Else

            ' With no detail rows the panel is hidden and the list left empty.
            group1.Visible = False
            Me.ListView1.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Closes the detail panel by hiding it, emptying the list and blanking the two labels.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        group1.Visible = False
        Me.ListView1.Clear()
        lblcutting.Text = ""
        lblextra.Text = ""
    End Sub

    Private Sub GridDetail_Advance(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_AdvanceEvent) Handles GridDetail.Advance

    End Sub

    ''' <summary>
    ''' Only the Down key refreshes the detail list, using the grid's active row at the time of the
    ''' key press.
    ''' </summary>
    Private Sub GridDetail_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetail.KeyDownEvent
        Dim Ipono As Integer = 0
        Dim Style As String = ""
        Dim KeyCode As Integer = e.keyCode

        If KeyCode = Keys.Down Then

            Me.ListView1.Clear()
            Me.ListView1.Items.Clear()

            With GridDetail
                .Row = .ActiveRow
                .Col = 1
                Ipono = Val(.Text)
                .Col = 2
                Style = Trim(.Text)
                LoadView(Ipono, Style)

            End With

        End If

    End Sub

    ''' <summary>
    ''' Uses e.newRow so the detail list follows the row being entered rather than the one being
    ''' left.
    ''' </summary>
    Private Sub GridDetail_LeaveRow(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_LeaveRowEvent) Handles GridDetail.LeaveRow
        Dim Ipono As Integer = 0
        Dim Style As String = ""

        Me.ListView1.Clear()
        Me.ListView1.Items.Clear()

        With GridDetail
            .Row = e.newRow
            .Col = 1
            Ipono = Val(.Text)
            .Col = 2
            Style = Trim(.Text)
            LoadView(Ipono, Style)

        End With

    End Sub

    Private Sub GridDetail_KeyPressEvent(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyPressEvent) Handles GridDetail.KeyPressEvent

    End Sub

    ''' <summary>
    ''' For a data row (row &gt; 1) in a track column, reads TaNo from column 1 of that row, UserId
    ''' from the clicked cell and TrackId from row 1 of the same column. Elsewhere all three stay 0
    ''' and the lookup still runs with zeros. For example, a click at row 3, column 11 takes TrackId
    ''' from the tag at row 1, column 11.
    ''' </summary>
    Private Function ActiveColumnAndRow()
        Dim TrackId As Integer = 0
        Dim UserId As Integer = 0
        Dim TaNo As Integer = 0
        Me.ListView1.Clear()

        Me.ListView1.Items.Clear()

        With GridDetail
            If .ActiveRow > 1 And .ActiveCol > 6 Then
                .Row = .ActiveRow
                .Col = 1
                TaNo = Val(.CellTag)
                .Col = .ActiveCol
                UserId = Val(.CellTag)
                .Row = 1
                .Col = .ActiveCol
                TrackId = Val(.CellTag)
            End If
        End With
        ShowHistoryDtl(TaNo, UserId, TrackId)
    End Function

    ''' <summary>
    ''' Filters table 4 on the three keys, each written as a quoted literal; the TaNo column has
    ''' width 0, so it stays hidden while still holding each item's text.
    ''' </summary>
    Private Function ShowHistoryDtl(ByVal TaNo As Integer, ByVal UserId As Integer, ByVal TrackId As Integer)
        Dim Dr As DataRow()
        Dim i As Integer

        Dr = DS.Tables(4).Select("TaNo= '" & TaNo & "' And UserId= '" & UserId & "' And TrackId= '" & TrackId & "'")
        If Dr.Length > 0 Then
            group1.Visible = True
            Me.ListView1.Columns.Add("TaNo", 0, HorizontalAlignment.Left)
            Me.ListView1.Columns.Add("WorkDt", 100, HorizontalAlignment.Left)
            Me.ListView1.Columns.Add("WorkDesc", 200, HorizontalAlignment.Left)

            For i = 0 To Dr.Length - 1
                Me.ListView1.Items.Add(Dr(i)("TaNo").ToString())
                Me.ListView1.Items(i).SubItems.Add(Dr(i)("WorkDt").ToString())
                Me.ListView1.Items(i).SubItems.Add(Dr(i)("WorkDesc").ToString())

            Next
        Else

            group1.Visible = False
            Me.ListView1.Clear()

        End If

    End Function


    ''' <summary>
    ''' Asks for confirmation, builds the summary header, exports the whole grid from row 0 and
    ''' column 0 to Report.html, reads it back, wraps it and rewrites the same file, then shows it
    ''' in a report form.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Try
            Dim htmlfile, str1 As String
            If MsgBox("Print Preview Process will take Some Minutes,Do you Want Continue", MsgBoxStyle.YesNo, "Overall Status Report") = vbNo Then Exit Sub
            str1 = Rep()
            Dim Value As Boolean = GridDetail.ExportRangeToHTML(0, 0, GridDetail.MaxCols, GridDetail.MaxRows, Application.CommonAppDataPath & "\Report.html", False, "")
            Dim fst As New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Open)
            Dim Str As New StreamReader(fst)
            htmlfile = Str.ReadToEnd
            Str.Close()
            fst.Close()
            ' Puts the summary tables before the exported grid inside a single html element.
            htmlfile = "<html>" & str1 & htmlfile & "</html>"
            FileWrite(htmlfile, Application.CommonAppDataPath & "\Report.html")
            Dim frm As New frmReports()
            frm.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            frm.Show()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' FileMode.Create truncates an existing file, so the wrapped report replaces the raw export at
    ''' the same path.
    ''' </summary>
    Function FileWrite(ByVal str As String, ByVal FilePath As String)
        Dim fs As New FileStream(FilePath, FileMode.Create)
        Dim W As New StreamWriter(fs)
        W.Write(str)
        W.Close()
        fs.Close()
    End Function

    ''' <summary>
    ''' Builds a title table and then a four-row table of label values in label/value pairs, with
    ''' Style spanning the last three cells; the label text is inserted as it stands.
    ''' </summary>
    Function Rep()
        Dim strSql As String
        Dim strbu As New Text.StringBuilder
        Dim buyer As String = lblbuyer.Text
        Dim season As String = lblseason.Text
        Dim style As String = lblstyle.Text
        Dim ipono As String = Trim(lblipono.Text)
        Dim userid As String = lblUser.Text
        Dim TrackName As String = lblTrackName.Text
        Dim TrackNo As String = lblTrackNo.Text

        strbu.Append("<Table width=1000 border=0 CellSpacing  = 0 CellPadding=0 bordercolordark=White  bordercolorlight=Gray>")
        strbu.Append("<br>")
        strbu.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        strbu.Append("<td width=1000 Align=Center>&nbsp;T & A Tracking Status &nbsp;</td>")
        strbu.Append("</tr>")
        strbu.Append("<br>")
        strbu.Append("</table>")
        strbu.Append("<Table width=1000 border=1 CellSpacing  = 0>")
        strbu.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        strbu.Append("<td Width=15%>IpoNo</td>")
        strbu.Append("<td Width=35%>&nbsp;" & ipono & "</td>")
        strbu.Append("<td Width=15%>User</td>")
        strbu.Append("<td Width=35%>&nbsp;" & userid & "</td>")
        strbu.Append("</tr>")
        strbu.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        strbu.Append("<td>Buyer</td>")
        strbu.Append("<td>&nbsp;" & buyer & "</td>")
        strbu.Append("<td>TrackName</td>")
        strbu.Append("<td>&nbsp;" & TrackName & "</td>")
        strbu.Append("</tr>")
        strbu.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        strbu.Append("<td>Season</td>")
        strbu.Append("<td>&nbsp;" & season & "</td>")
        strbu.Append("<td>TrackNo</td>")
        strbu.Append("<td>&nbsp;" & TrackNo & "</td>")
        strbu.Append("</tr>")
        strbu.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        strbu.Append("<td>Style</td>")
        strbu.Append("<td Colspan=3>&nbsp;" & style & "</td>")
        strbu.Append("</tr>")
        strbu.Append("<br>")
        strbu.Append("<br>")
        strbu.Append("</table>")
        Return strbu.ToString
    End Function

    Private Sub PanelGrid_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelGrid.Paint

    End Sub
End Class
