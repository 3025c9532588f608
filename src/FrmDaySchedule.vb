' Shows a month calendar of booked-order shipment dates. From it the user can open a day's orders,
' see which months have orders, export the month to an Excel workbook and draw a pie of one day's
' shipment states. loadDS fetches the open booked orders into DS and the holiday list into HDS.
' Every other method then filters those cached tables in memory with DataTable.Select. The filters
' use dd/mm/yyyy date strings, plus the buyer and merchandiser ids held in the text boxes' Tag
' values and a status picked by radio buttons. check paints the day grid sp, LoadYr paints the
' twelve-month grid SpMth, and open, GoBack and LoadSpread move the detail and holiday panels and
' fill the order list. loadDS must run before any of them, and check must set mth and yrs before
' clicks, export or the pie read them.
Option Infer Off
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Xml
Imports System.Math
Imports Microsoft.Office.Core
Imports System.Drawing.Drawing2D
Imports IsstNumberintoWords.NumberIntoWords

Public Class FrmDaySchedule
    ''' <summary>
    ''' mth and yrs hold the month and year now drawn in sp; check writes them, and open, LoadYr,
    ''' XLf and DrawPie read them to build their date filters.
    ''' </summary>
    Dim mth, yrs As Integer
    ''' <summary>
    ''' First keeps sp hidden until check draws the first month, so the empty grid is never shown.
    ''' </summary>
    Dim First As Boolean
    ''' <summary>
    ''' Set by open(True) and cleared by GoBack, so SpClick knows whether the order panel must slide
    ''' back before the holiday panel opens.
    ''' </summary>
    Dim pnlDtlOpened As Boolean
    ''' <summary>
    ''' Shared scratch array for Select results; check, LoadYr and XLf overwrite it on each query,
    ''' so its contents only hold meaning right after the line that filled it.
    ''' </summary>
    Dim Dtr() As DataRow
    ''' <summary>
    ''' DS holds the booked orders and HDS the holidays; loadDS replaces both whole, and every
    ''' filter reads their first table.
    ''' </summary>
    Dim DS As DataSet
    Dim HDS As DataSet
    ''' <summary>
    ''' Month and year last drawn through mthC1_DateChanged; both start at 0, so the first date
    ''' event always redraws.
    ''' </summary>
    Dim PrMon As Integer
    Dim PrYer As Integer
    ''' <summary>
    ''' Opens the buyer search with the typed text; only a confirmed pick (Ret True) changes the
    ''' box, putting the name in Text and the id in Tag, which every filter appends as BuyerId. The
    ''' month grid and then the year markers are redrawn so both follow the new buyer.
    ''' </summary>
    Private Sub BuyerHelp()
        Dim BType As clsGblSearch.BuyerType
        Dim ClsH As New clsGblSearch
        BType = Nothing
        BType = ClsH.BuyerHelp(Trim(TxtBuyer.Text), False, 0)
        If BType.Ret = True Then
            TxtBuyer.Text = BType.Buyer
            TxtBuyer.Tag = BType.BuyerId
            Call check(mth, yrs)
            Call LoadYr()
        End If
    End Sub
    Private Sub LLblBuyer_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLblBuyer.LinkClicked
        Try
            Call BuyerHelp()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub TxtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyDown
        Try
            ' Enter and F2 both open the search, so a partial name typed first narrows it.
            If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then Call BuyerHelp()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub TxtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyUp
        Try
            ' Any Backspace wipes the whole buyer rather than one letter and resets Tag to 0 so
            ' filters drop the buyer; LoadYr rebuilds the year markers here, while the emptied
            ' text raises TextChanged, which redraws the month.
            If e.KeyCode = Keys.Back Or Len(TxtBuyer.Text) = 0 Then
                TxtBuyer.Text = ""
                TxtBuyer.Tag = 0
                Call LoadYr()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as BuyerHelp for the merchandiser: a confirmed pick puts the user name in Text and
    ''' the user id in Tag, which filters add as userid, and both grids are redrawn.
    ''' </summary>
    Private Sub MerchHelp()
        Dim BType As clsGblSearch.UsersType
        Dim ClsH As New clsGblSearch
        BType = Nothing
        BType = ClsH.UsersHelp(Trim(TxtMerch.Text), 1, "Y", "Users Help")
        If BType.Ret = True Then
            TxtMerch.Text = BType.UserName
            TxtMerch.Tag = BType.userid
            Call check(mth, yrs)
            Call LoadYr()
        End If
    End Sub
    Private Sub LLblMerch_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLblMerch.LinkClicked
        Try
            Call MerchHelp()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub TxtMerch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtMerch.KeyDown
        Try
            If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then Call MerchHelp()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub TxtMerch_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtMerch.KeyUp
        Try
            ' Mirrors TxtBuyer_KeyUp: Backspace clears the merchandiser entirely, LoadYr rebuilds
            ' the month markers and TxtMerch_TextChanged redraws the day grid.
            If e.KeyCode = Keys.Back Or Len(TxtMerch.Text) = 0 Then
                TxtMerch.Text = ""
                TxtMerch.Tag = 0
                Call LoadYr()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Fetches both cached tables through OServ: each query result's XML is loaded into an
    ''' XmlDocument and turned into a DataSet by cnvtToDs. A refresh must go through here before
    ''' check or LoadYr can see new data.
    ''' </summary>
    Public Sub loadDS()

        Me.Cursor = Cursors.WaitCursor

        Dim OServ As New WovenServ.WovenService
        Dim qry As String
        Dim d As New XmlDocument

        ' Only booked orders (OrderType B) that are neither cancelled nor closed are loaded.
        ' ShipDt is converted with style 103, giving dd/mm/yyyy text, which is why every filter in
        ' this form compares ShipDt as a quoted dd/mm/yyyy string rather than as a date.
        qry = "Select  company,companyid,season,userid,BShCode,UserName ,Buyer,ipono ," & _
              "orderid,BuyerId,OrderNo,Style+'/'+ArtNo as Sty_ArtNo,convert(varchar(20),ShipDt,103)  as ShipDt," & _
              "Qty as OrderQty,ShipQty,Garment  From  QryBookedOrders Where 1 = 1  And Cancelled = 'N' And Closed='N' And OrderType = 'B'   " & _
              " Order by ShipDt,Buyer,Style,ArtNo "
        d.LoadXml(OServ.ExecuteQuery(qry).OuterXml)
        DS = Nothing
        DS = cnvtToDs(d)

        ' Holiday dates use the same style 103 text, so check and XLf can match them with the same
        ' dd/mm/yyyy string they build for ShipDt.
        qry = "select HoliName,convert(varchar(20),HoliDt,103) as HoliDt from tblpayholidaymst"
        d.LoadXml(OServ.ExecuteQuery(qry).OuterXml)
        HDS = Nothing
        HDS = cnvtToDs(d)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub FrmDaySchedule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The form opens on today's month and year.
            mth = Today.Month
            yrs = Today.Year
            First = True
            pnlDtlOpened = False
            sp.Visible = False
            ' Seven weekdays by six weeks, the size that check wraps its weeks at.
            sp.MaxCols = 7 : sp.MaxRows = 6
            SpMth.TopRow = 1
            ' DoEvents lets the form paint before the blocking service calls in loadDS.
            Application.DoEvents()
            ' The data must be loaded before RbtnAll is checked below, because that handler runs
            ' LoadYr and check, which read DS and HDS.
            Call loadDS()
            BtnRefresh.Visible = False
            ' Checking RbtnAll raises its CheckedChanged handler, which draws the year markers and
            ' the current month; if the button were already checked, no event would fire from this
            ' line.
            RbtnAll.Checked = True
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Resets every sp cell to the empty look: grey background, white text and tag N, the tag
    ''' SpClick treats as a day with nothing to show.
    ''' </summary>
    Private Sub clear()
        With sp
            .ClearRange(1, 1, sp.MaxCols, sp.MaxRows, True)
            For i As Integer = 1 To .MaxRows
                For j As Integer = 1 To .MaxCols
                    .Row = i
                    .Col = j
                    .BackColor = Color.DarkGray
                    .ForeColor = Color.White
                    .Text = ""
                    .CellTag = "N"
                Next
            Next
        End With
    End Sub
    ''' <summary>
    ''' Draws month Mnth of year Yr into sp, one cell per day, and picks each cell's colour and tag
    ''' from holidays and the filtered orders. If either cached table has no tables, it returns at
    ''' once and leaves the grid as it was.
    ''' </summary>
    Private Sub check(ByVal Mnth As Integer, ByVal Yr As Integer)
        Me.Cursor = Cursors.WaitCursor
        If DS.Tables.Count = 0 Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        If HDS.Tables.Count = 0 Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim Tpn As Boolean
        Tpn = False

        Dim Chkdat As DateTime
        Dim i As Integer
        Dim DR As DataRow
        Dim str As String
        Dim Qstr As String

        ' Closing the panels first keeps a detail list from an earlier month from staying on show
        ' under a new grid.
        GoBack()
        If First = True Then
            First = False
            sp.Visible = True
        End If

        ' The old month's row in SpMth is set back to white before mth is overwritten below, then
        ' the new month is highlighted in blue; swapping these steps would leave the old month
        ' blue.
        With SpMth
            .Row = mth
            .Col = 1
            .ForeColor = Color.White
            .Row = Mnth
            .Col = 1
            .ForeColor = Color.Blue
        End With
        Me.mth = Mnth
        Me.yrs = Yr
        BtnRefresh.Visible = True
        ' Setting LblYear raises its TextChanged handler, which rebuilds the month markers only
        ' when the year text actually changes.
        LblYear.Text = yrs
        ' Export is enabled only for months LoadYr tagged Y, that is, months with at least one
        ' matching order.
        With SpMth
            .Row = Mnth
            .Col = 1
            If .CellTag = "Y" Then
                BtnExcel.Enabled = True
            Else
                BtnExcel.Enabled = False
            End If
        End With

        Call clear()

        ' The first of the month fixes the starting column: DayOfWeek counts Sunday as 0, so a
        ' month starting on a Wednesday (3) puts day 1 in column 4 of row 1.
        Chkdat = DateSerial(Val(Yr), Val(Mnth), 1)
        sp.Col = Val(Chkdat.DayOfWeek) + 1

        sp.Row = 1

        ' Each day fills the current cell, then the cursor moves right and wraps to column 1 of
        ' the next row after Saturday. For a Wednesday start, days 1 to 4 take columns 4 to 7 of
        ' row 1, and day 5 wraps to column 1 of row 2, a Sunday.
        For i = 1 To System.DateTime.DaysInMonth(Chkdat.Year, Chkdat.Month)
            With sp
                ' Column 1 is Sunday, so Sundays are known by position alone and never tested for
                ' holidays or orders.
                If .Col = 1 Then
                    .BackColor = Color.DarkGray
                    .ForeColor = Color.Red
                    .CellTag = "SUN"
                Else

                    ' A holiday match wins over orders: the cell turns pink and its tag holds the
                    ' holiday name, which SpClick shows.
                    Qstr = "HoliDt = '" & Format(i, "00") & "/" & Format(Mnth, "00") & "/" & Yr.ToString & "'"
                    Dtr = HDS.Tables(0).Select(Qstr)
                    If Dtr.Length <> 0 Then
                        .BackColor = Color.Pink
                        .ForeColor = Color.White
                        .CellTag = Dtr(0).Item("HoliName")
                    Else
                        ' Qstr keeps the date, buyer and merchandiser part before the status
                        ' clause is added, so the colour tests below see every order of the day
                        ' whatever radio button is set.
                        str = "ShipDt = '" & Format(i, "00") & "/" & Format(Mnth, "00") & "/" & Yr.ToString & "'"
                        If TxtBuyer.Tag <> 0 Then str += " and BuyerId = " & Val(TxtBuyer.Tag).ToString
                        If TxtMerch.Tag <> 0 Then str += " and userid = " & Val(TxtMerch.Tag).ToString
                        Qstr = str
                        ' The status radio buttons narrow the match: To Be needs quantity still
                        ' unshipped, Shipped needs some quantity shipped, and Partial needs both;
                        ' All adds nothing.
                        If RbtnToBe.Checked = True Then
                            str += " and OrderQty > ShipQty "
                        ElseIf RbtnShipped.Checked = True Then
                            str += " and ShipQty > '0'"
                        ElseIf RbtnPartial.Checked = True Then
                            str += " and OrderQty > ShipQty and ShipQty >'0'"
                        End If

                        ' The status-filtered query only decides whether the day counts as a
                        ' shipment day; the colour comes from the day's rows without the status
                        ' clause.
                        Dtr = DS.Tables(0).Select(str)
                        str = Qstr
                        If Dtr.Length <> 0 Then
                            ' Any order on the day with nothing shipped makes the whole day red.
                            Qstr = str & " and ShipQty = 0"
                            Dtr = Nothing
                            Dtr = DS.Tables(0).Select(Qstr)
                            If Dtr.Length <> 0 Then
                                .BackColor = Color.Red
                                .ForeColor = Color.White
                            Else
                                ' Otherwise the day starts green and turns yellow if any order
                                ' still has more ordered than shipped; for example 100/100 plus
                                ' 50/20 gives yellow, while 100/100 alone stays green. Tpn is
                                ' cleared on use so the next day starts afresh.
                                .BackColor = Color.Green
                                .ForeColor = Color.White
                                Dtr = DS.Tables(0).Select(str)
                                For Each DR In Dtr
                                    If Val(DR.Item("OrderQty")) > Val(DR.Item("ShipQty")) Then
                                        Tpn = True
                                        Exit For
                                    End If
                                Next
                                If Tpn = True Then
                                    Tpn = False
                                    .BackColor = Color.Yellow
                                    .ForeColor = Color.SteelBlue
                                End If

                            End If
                            ' Tag S makes a click open the order list; days with no matching
                            ' orders keep the N set by clear.
                            .CellTag = "S"

                        End If
                    End If
                End If
                ' The day number goes into every cell, Sundays and holidays included; open later
                ' reads it back from sp.Text.
                .Text = i.ToString

                .Col = .Col + 1
                If .Col > .MaxCols Then
                    .Col = 1
                    .Row = .Row + 1
                End If
            End With
        Next
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' With Grid True, slides the order panel down and lists the orders of the clicked day; with
    ''' Grid False, slides the holiday panel down instead. It relies on SpClick having made the
    ''' clicked cell current, since the day number is read from sp.Text.
    ''' </summary>
    Public Sub open(ByVal Grid As Boolean)
        If Grid = True Then
            Dim ptDtl As Point = Panel1.Location
            Dim d As Integer
            ' The panel moves one pixel per step, with the empty loop as the only delay, until its
            ' top reaches 280; the form is then enlarged to 525 to show it.
            While Panel1.Location.Y < 280
                For d = 0 To 299999
                Next
                ptDtl.Y = ptDtl.Y + 1
                Panel1.Location = ptDtl
            End While
            Dim str As String
            Dim shipdt As String
            ' The list uses the buyer and merchandiser filters but not the status radio button, so
            ' it shows every such order shipping that day.
            str = "ShipDt = '" & Format(Val(sp.Text), "00") & "/" & Format(mth, "00") & "/" & yrs.ToString & "'"

            shipdt = Format(Val(sp.Text), "00") & "/" & Format(mth, "00") & "/" & yrs.ToString
            lblShipon.Text = "Shipment On  : " & shipdt

            If TxtBuyer.Tag <> 0 Then str += " and BuyerId = " & Val(TxtBuyer.Tag).ToString
            If TxtMerch.Tag <> 0 Then str += " and userid = " & Val(TxtMerch.Tag).ToString
            Dim Dtr() As DataRow
            Dtr = DS.Tables(0).Select(str)
            Dim Total As Integer
            Dim DR As DataRow
            Dim Tab As New DataTable
            Total = 0

            ' Cloning gives an empty table with DS's columns, so matching rows can be copied in
            ' without touching DS; Total sums their OrderQty for the label.
            Tab = DS.Tables(0).Clone
            For Each DR In Dtr
                Tab.ImportRow(DR)
                Total = Total + DR.Item("OrderQty")
            Next

            LabeltotalPcs.Text = " Total Pcs : " & Total
            Dim Dt As New DataTable
            Dt = Tab
            ' Columns are dropped by name from the copy only. Buyer and UserName go when their
            ' filter is set, since they would repeat one value on every row. ShipQty and OrderQty
            ' must stay, because LoadSpread reads them by name for its colours.
            If Val(TxtBuyer.Tag) > 0 Then
                Dt.Columns.RemoveAt(Dt.Columns.IndexOf("Buyer"))
            End If
            Dt.Columns.RemoveAt(Dt.Columns.IndexOf("userid"))
            Dt.Columns.RemoveAt(Dt.Columns.IndexOf("BShCode"))
            Dt.Columns.RemoveAt(Dt.Columns.IndexOf("orderid"))
            Dt.Columns.RemoveAt(Dt.Columns.IndexOf("Buyerid"))
            Dt.Columns.RemoveAt(Dt.Columns.IndexOf("ShipDt"))
            Dt.Columns.RemoveAt(Dt.Columns.IndexOf("company"))
            Dt.Columns.RemoveAt(Dt.Columns.IndexOf("companyid"))
            Dt.Columns.RemoveAt(Dt.Columns.IndexOf("season"))
            If Val(TxtMerch.Tag) > 0 Then
                Dt.Columns.RemoveAt(Dt.Columns.IndexOf("UserName"))
            End If

            Dim Datr As New DataTable
            Datr = Dt
            Call LoadSpread(Datr)
            pnlDtlOpened = True
            Me.Height = 525
        Else

            ' The holiday panel slides down to 256 with twice the delay per pixel.
            Dim ptDtl As Point = PnlHoliday.Location
            Dim d As Integer
            While PnlHoliday.Location.Y < 256
                For d = 0 To 599999
                Next
                ptDtl.Y = ptDtl.Y + 1
                PnlHoliday.Location = ptDtl
            End While
            Me.Height = 362
        End If
    End Sub
    ''' <summary>
    ''' Slides both panels back up, the order panel to 64 and the holiday panel to 72, one pixel at
    ''' a time, and shrinks the form to 362. When both are already up it only resets the flag and
    ''' the height.
    ''' </summary>
    Public Sub GoBack()
        Dim ptDtl As Point = Panel1.Location
        While Panel1.Location.Y > 64
            ptDtl.Y = ptDtl.Y - 1
            For d As Integer = 0 To 299999
            Next
            Panel1.Location = ptDtl
        End While
        ptDtl = PnlHoliday.Location
        While PnlHoliday.Location.Y > 72
            For d As Integer = 0 To 299999
            Next
            ptDtl.Y = ptDtl.Y - 1
            PnlHoliday.Location = ptDtl
        End While
        pnlDtlOpened = False
        Me.Height = 362
    End Sub

    Private Sub sp_ClickEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_ClickEvent) Handles sp.ClickEvent
        Try
            ' Row 0 is the header, so clicks there are ignored.
            If e.row <> 0 Then Call SpClick(e.col, e.row)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Makes the clicked cell current and acts on its tag: N closes the panels, S opens the order
    ''' list, and SUN or any other value opens the holiday panel after closing an open order list.
    ''' </summary>
    Private Sub SpClick(ByVal col As Integer, ByVal row As Integer)
        sp.Col = col
        sp.Row = row

        If sp.CellTag = "N" Then
            GoBack()
        ElseIf sp.CellTag = "S" Then
            open(True)
        ElseIf sp.CellTag = "SUN" Then
            If pnlDtlOpened = True Then GoBack()
            LblHoli.Text = "Holiday for Sunday"
            LblHoli.ForeColor = Color.Red
            open(False)
        Else
            If pnlDtlOpened = True Then GoBack()
            ' Any tag other than N, S or SUN can only be a holiday name written by check.
            LblHoli.Text = "Holiday for " + Trim(sp.CellTag)
            LblHoli.BackColor = Color.Pink

            open(False)
        End If
    End Sub

    Private Sub TxtBuyer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBuyer.TextChanged
        Try
            ' Emptying the buyer box by any means drops the buyer id and redraws the month; a
            ' non-empty change leaves Tag alone until a search pick sets it.
            If Len(TxtBuyer.Text) = 0 Then
                TxtBuyer.Tag = 0
                Call check(mth, yrs)
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Marks each month of yrs in SpMth with the same buyer, merchandiser and status filters as
    ''' check: orange-red with tag Y if any day matches, otherwise grey with tag N. Days 1 to 31 are
    ''' tested in turn and the day loop stops at the first match; days past a month's end build
    ''' dates no row holds and simply miss.
    ''' </summary>
    Private Sub LoadYr()
        Me.Cursor = Cursors.WaitCursor
        If DS.Tables.Count = 0 Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        If HDS.Tables.Count = 0 Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim str As String
        For i As Integer = 1 To 12
            For j As Integer = 1 To 31
                str = "ShipDt = '" & Format(j, "00") & "/" & Format(i, "00") & "/" & yrs.ToString & "'"
                If TxtBuyer.Tag <> 0 Then str += " and BuyerId = " & Val(TxtBuyer.Tag).ToString
                If TxtMerch.Tag <> 0 Then str += " and userid = " & Val(TxtMerch.Tag).ToString
                If RbtnToBe.Checked = True Then
                    str += " and OrderQty > ShipQty "
                ElseIf RbtnShipped.Checked = True Then
                    str += " and ShipQty > '0'"
                ElseIf RbtnPartial.Checked = True Then
                    str += " and OrderQty > ShipQty and ShipQty >'0'"
                End If

                Dtr = DS.Tables(0).Select(str)
                SpMth.Row = i
                SpMth.Col = 1
                If Dtr.Length <> 0 Then
                    SpMth.BackColor = Color.OrangeRed
                    SpMth.CellTag = "Y"
                    Exit For
                Else
                    SpMth.BackColor = Color.DarkGray
                    SpMth.CellTag = "N"
                End If
            Next
        Next
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub SpMth_ClickEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_ClickEvent) Handles SpMth.ClickEvent
        Try
            If e.row <> 0 Then
                Dim Chkdat As DateTime
                ' Moving the calendar to the first of the clicked month raises mthC1_DateChanged
                ' when the date changes, and that handler redraws sp; the year stays yrs, so the
                ' month rows only change the month.
                Chkdat = DateSerial(Val(yrs), e.row, 1)
                mthC1.SetDate(Chkdat)
                With SpMth
                    ' The Excel button follows the tag of the active row, Y meaning the month has
                    ' orders.
                    .Row = .ActiveRow
                    .Col = 1
                    If .CellTag = "Y" Then
                        BtnExcel.Enabled = True
                    Else
                        BtnExcel.Enabled = False
                    End If
                End With
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub LblYear_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblYear.TextChanged
        Try
            ' LoadYr runs whenever check writes a new year into the label, keeping the month
            ' markers in step with the year on show.
            Call LoadYr()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub mthC1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles mthC1.DateChanged
        Try
            ' The calendar raises DateChanged for any day picked, so the redraw is limited to a
            ' real change of month or year.
            If PrMon <> e.Start.Month Or e.Start.Year <> PrYer Then
                check(e.Start.Month, e.Start.Year)
                PrMon = e.Start.Month
                PrYer = e.Start.Year
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Fills SpDtl with Dt, column names in row 0 and one grid row per data row, and colours each
    ''' whole row by its quantities, as traced in the branches below. An empty table returns before
    ''' the grid is touched; open never passes one, since a day tagged S always has rows under
    ''' open's looser filter.
    ''' </summary>
    Private Sub LoadSpread(ByVal Dt As DataTable)
        If Dt.Rows.Count = 0 Then Exit Sub
        With SpDtl
            ' Setting MaxRows to 0 first drops the old rows before the grid is sized to the new
            ' count.
            .MaxRows = 0
            .MaxRows = Dt.Rows.Count
            .MaxCols = Dt.Columns.Count
            For I As Integer = 0 To Dt.Rows.Count - 1
                For J As Integer = 0 To Dt.Columns.Count - 1
                    .Col = J + 1
                    If I = 0 Then
                        .Row = 0
                        .Text = Dt.Columns(J).ColumnName
                    End If
                    .Row = I + 1

                    .Text = Dt.Rows(I)(J)
                    ' Red when nothing is shipped; otherwise green, turned yellow while the
                    ' ordered quantity is still above the shipped one.
                    If Val(Dt.Rows(I)("ShipQty")) = 0 Then
                        .BackColor = Color.Red
                        .ForeColor = Color.White
                    Else
                        .BackColor = Color.Green
                        .ForeColor = Color.White
                        If Val(Dt.Rows(I)("OrderQty")) > Val(Dt.Rows(I)("ShipQty")) Then
                            .BackColor = Color.Yellow
                            .ForeColor = Color.Black
                        End If
                    End If

                Next
            Next

        End With
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExcel.Click
        Try
            ' XLf handles its own errors and a cancelled save, so HistorySave runs after the
            ' export either way.
            XLf()

            Call HistorySave()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Maps 1 to 12 to English month names for the sheet heading; any other value leaves the result
    ''' Nothing. It is only given mth, which check sets from a real date.
    ''' </summary>
    Private Function Month(ByVal Mnth As Integer) As String
        Select Case Mnth
            Case 1
                Month = "January"
            Case 2
                Month = "February"
            Case 3
                Month = "March"
            Case 4
                Month = "April"
            Case 5
                Month = "May"
            Case 6
                Month = "June"
            Case 7
                Month = "July"
            Case 8
                Month = "August"
            Case 9
                Month = "September"
            Case 10
                Month = "October"
            Case 11
                Month = "November"
            Case 12
                Month = "December"
        End Select
    End Function

    ''' <summary>
    ''' Builds a month calendar in a new Excel workbook. Each weekday takes four columns, so a week
    ''' spans 28 columns (A to AB), and each week takes a header row plus one row per order of its
    ''' busiest day. Day colours follow the same rules as check. The user then picks a file: the
    ''' workbook is saved and opened, or closed unsaved on cancel.
    ''' </summary>
    Private Sub XLf()
        If DS.Tables.Count = 0 Then
            Exit Sub
        End If

        If HDS.Tables.Count = 0 Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        ' Starting value only; the dialog's file name replaces it before saving.
        Dim fpath As String = "C:\excel\ExcelReport.xls"

        Dim xlsApp As Excel.Application = New Excel.ApplicationClass

        Dim osheet As Excel.Worksheet

        Dim Chkdat As DateTime
        Chkdat = DateSerial(yrs, mth, 1)

        Dim DR As DataRow
        Dim DayRows() As DataRow
        Dim fsci, MaxRow As Integer
        Dim str, HoliDt, Qstr As String
        Dim Rng As Excel.Range
        Dim CellRng As Object
        Dim WeekRng As Excel.Range
        Dim LastRng As Excel.Range
        Dim RestRng As Object
        ' ctr is the width of one day in columns: the day in weekday slot s fills columns 4s-3 to
        ' 4s, so Tuesday (s 3) spans columns 9 to 12.
        Dim ctr As Integer = 4
        Dim Tpn As Boolean
        Try
            ' Adds a fresh workbook and a sheet in it; most formatting below acts on
            ' xlsApp.Selection, so each Select must come before the lines that style what it
            ' picked.
            osheet = xlsApp.Workbooks.Add.Worksheets.Add

            ' The title merges A1:AB1, exactly the 28 columns of seven day blocks.
            osheet.Range("A1:AB1").Select()
            xlsApp.Selection.COLUMNS.MERGE()
            xlsApp.Selection.font.fontstyle = "Bold"
            xlsApp.Selection.Interior.ColorIndex = 5
            xlsApp.Selection.Font.ColorIndex = 2

            ' The heading names the month, the status filter when one is set, and the buyer and
            ' merchandiser when their ids are set.
            Dim head As String
            If RbtnPartial.Checked = True Then
                head = "DELIVERY SHEDULE FOR " & Month(mth) & "," & yrs.ToString & " - PARTIALLY SHIPPED "
            ElseIf RbtnShipped.Checked = True Then
                head = "DELIVERY SHEDULE FOR " & Month(mth) & "," & yrs.ToString & " - SHIPPED "
            ElseIf RbtnToBe.Checked = True Then
                head = "DELIVERY SHEDULE FOR " & Month(mth) & "," & yrs.ToString & " - TO BE SHIPPED "
            Else
                head = "DELIVERY SHEDULE FOR " & Month(mth) & "," & yrs.ToString
            End If

            If TxtBuyer.Tag <> 0 Then head = head & "    Buyer : " & TxtBuyer.Text
            If TxtMerch.Tag <> 0 Then head = head & "    Merchandiser : " & TxtMerch.Text

            osheet.Cells(1, 1).VALUE = head
            xlsApp.Selection.HORIZONTALALIGNMENT = Excel.XlHAlign.xlHAlignCenter
            With xlsApp.Selection.Borders(Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlMedium
                .ColorIndex = 1
            End With

            ' fsci is the header row of the current week, starting at row 2 under the title;
            ' scpoint is day 1's weekday slot, from 1 for Sunday to 7 for Saturday.
            fsci = 2
            Dim scpoint As Integer = Val(Chkdat.DayOfWeek) + 1
            ' Slots before day 1 in the first week get a grey merged block with the weekday name;
            ' a month starting on a Sunday skips this loop.
            For i As Integer = 1 To scpoint - 1
                osheet.Range(osheet.Cells(fsci, i * ctr - (ctr - 1)), osheet.Cells(fsci, i * ctr)).Select()

                xlsApp.Selection.COLUMNS.MERGE()
                xlsApp.Selection.font.fontstyle = "Bold"
                With xlsApp.Selection.Borders(Excel.XlBordersIndex.xlEdgeLeft)
                    .LineStyle = Excel.XlLineStyle.xlContinuous
                    .Weight = Excel.XlBorderWeight.xlThin
                    .ColorIndex = 1
                End With

                Select Case i
                    Case 1
                        osheet.Cells(fsci, i * ctr - (ctr - 1)).value = "Sun"
                    Case 2
                        osheet.Cells(fsci, i * ctr - (ctr - 1)).value = "Mon"
                    Case 3
                        osheet.Cells(fsci, i * ctr - (ctr - 1)).value = "Tue"
                    Case 4
                        osheet.Cells(fsci, i * ctr - (ctr - 1)).value = "Wed"
                    Case 5
                        osheet.Cells(fsci, i * ctr - (ctr - 1)).value = "Thu"
                    Case 6
                        osheet.Cells(fsci, i * ctr - (ctr - 1)).value = "Fri"
                    Case 7
                        osheet.Cells(fsci, i * ctr - (ctr - 1)).value = "Sat"

                End Select
                xlsApp.Selection.HORIZONTALALIGNMENT = Excel.XlHAlign.xlHAlignCenter
                With xlsApp.Selection.interior
                    .ColorIndex = 16
                End With
            Next

            For i As Integer = 1 To System.DateTime.DaysInMonth(Chkdat.Year, Chkdat.Month)
                ' Each day styles its whole four-column header block, then merges only the first
                ' three for the date label and leaves the fourth for the day's total.
                Rng = osheet.Range(osheet.Cells(fsci, scpoint * ctr - (ctr - 1)), osheet.Cells(fsci, scpoint * ctr))
                Rng.Select()
                xlsApp.Selection.font.fontstyle = "Bold"

                With xlsApp.Selection.Interior
                    ' Slot 1 is Sunday: grey with red text, as in check, and no order test for its
                    ' colour.
                    If scpoint = 1 Then
                        .ColorIndex = 16
                        xlsApp.Selection.Font.ColorIndex = 3

                    Else
                        ' Holidays get colour index 38 and no order colour, though their orders
                        ' are still listed below.
                        HoliDt = " HoliDt = '" & Format(i, "00") & "/" & Format(mth, "00") & "/" & yrs.ToString & "'"
                        DayRows = HDS.Tables(0).Select(HoliDt)
                        If DayRows.Length <> 0 Then
                            .colorindex = 38
                        Else

                            ' Same test as check: the status-filtered query decides whether the
                            ' day counts, and the unfiltered day rows pick red (3), yellow (6) or
                            ' green (10); a day with no matching orders stays grey (16).
                            str = "ShipDt = '" & Format(i, "00") & "/" & Format(mth, "00") & "/" & yrs.ToString & "'"
                            If TxtBuyer.Tag <> 0 Then str += " and BuyerId = " & Val(TxtBuyer.Tag).ToString
                            If TxtMerch.Tag <> 0 Then str += " and userid = " & Val(TxtMerch.Tag).ToString
                            Qstr = str
                            If RbtnToBe.Checked = True Then
                                str += " and OrderQty > ShipQty "
                            ElseIf RbtnShipped.Checked = True Then
                                str += " and ShipQty > '0'"
                            ElseIf RbtnPartial.Checked = True Then
                                str += " and OrderQty > ShipQty and ShipQty >'0'"
                            End If

                            Dtr = DS.Tables(0).Select(str)
                            str = Qstr
                            If Dtr.Length <> 0 Then
                                Qstr = str & " and ShipQty = 0"
                                Dtr = DS.Tables(0).Select(Qstr)
                                If Dtr.Length <> 0 Then
                                    .colorindex = 3

                                Else
                                    Dtr = DS.Tables(0).Select(str)
                                    For Each DR In Dtr
                                        If Val(DR.Item("OrderQty")) > Val(DR.Item("ShipQty")) Then
                                            Tpn = True

                                            Exit For
                                        End If

                                    Next
                                    If Tpn = True Then
                                        ' Tpn is cleared on use so it does not carry into the next
                                        ' day.
                                        Tpn = False

                                        .colorindex = 6

                                    Else
                                        .colorindex = 10
                                    End If
                                End If
                            Else

                                .ColorIndex = 16
                            End If
                        End If
                    End If
                    .Pattern = Excel.XlPattern.xlPatternSolid
                    .PatternColorIndex = Excel.XlPattern.xlPatternAutomatic
                End With

                With xlsApp.Selection.Borders(Excel.XlBordersIndex.xlEdgeLeft)
                    .LineStyle = Excel.XlLineStyle.xlContinuous
                    .Weight = Excel.XlBorderWeight.xlThin
                    .ColorIndex = 1
                End With

                Rng = osheet.Range(osheet.Cells(fsci, scpoint * ctr - (ctr - 1)), osheet.Cells(fsci, scpoint * ctr - 1))
                Rng.Select()
                xlsApp.Selection.COLUMNS.MERGE()
                ' Chkdat moves forward one day at the end of each pass, so its DayOfWeek names day
                ' i here.
                osheet.Cells(fsci, scpoint * ctr - (ctr - 1)).value = i.ToString & " - " & Chkdat.DayOfWeek.ToString.Substring(0, 3)
                xlsApp.Selection.HORIZONTALALIGNMENT = Excel.XlHAlign.xlHAlignCenter
                ' Like the detail panel, the order list ignores the status radio buttons and lists
                ' every order of the day for the chosen buyer and merchandiser.
                HoliDt = " ShipDt = '" & Format(i, "00") & "/" & Format(mth, "00") & "/" & yrs.ToString & "'"
                Dim Tab As New DataTable
                If TxtBuyer.Tag <> 0 Then HoliDt += " and BuyerId = " & Val(TxtBuyer.Tag).ToString
                If TxtMerch.Tag <> 0 Then HoliDt += " and userid = " & Val(TxtMerch.Tag).ToString
                DayRows = DS.Tables(0).Select(HoliDt)
                Tab = DS.Tables(0).Clone
                For Each DR In DayRows
                    Tab.ImportRow(DR)
                Next
                ' MaxRow keeps the most orders on any day of this week, which sets how many rows
                ' the week takes.
                If MaxRow < Tab.Rows.Count Then MaxRow = Tab.Rows.Count
                Dim TtlPcs As Integer = 0

                ' Order j goes to row fsci + j. Column 4s-3 takes buyer and ipono, 4s-2 the order
                ' number with the style in a hidden note, 4s-1 the user name and 4s a quantity.
                For j As Integer = 1 To Tab.Rows.Count
                    CellRng = osheet.Range(osheet.Cells(fsci + j, scpoint * ctr - (ctr - 1)), osheet.Cells(fsci + j, scpoint * ctr))
                    CellRng.select()
                    osheet.Cells(fsci + j, scpoint * ctr - 1).horizontalalignment = Excel.XlHAlign.xlHAlignRight
                    CellRng.currentregion.columns.SHRINKTOFIT = True

                    ' Nothing shipped: red, and the ordered quantity is shown and counted, with
                    ' the shipped quantity in a hidden note.
                    If Val(Tab.Rows(j - 1)("ShipQty")) = 0 Then
                        With xlsApp.Selection.Interior
                            .ColorIndex = 3
                            .Pattern = Excel.XlPattern.xlPatternSolid
                            .PatternColorIndex = Excel.XlPattern.xlPatternAutomatic
                        End With
                        xlsApp.Selection.Font.ColorIndex = 2

                        osheet.Cells(fsci + j, scpoint * ctr - (ctr - 4)).value = Tab.Rows(j - 1)("OrderQty")
                        TtlPcs = TtlPcs + Tab.Rows(j - 1)("OrderQty")

                        With osheet.Range(osheet.Cells(fsci + j, scpoint * ctr - (ctr - 4)), osheet.Cells(fsci + j, scpoint * ctr - (ctr - 4))).AddComment
                            .Visible = False
                            .Text(" Shipped Qty : " & Tab.Rows(j - 1)("ShipQty"))
                        End With

                    Else

                        ' Part shipped: yellow, and the shipped quantity is shown and counted,
                        ' with the ordered quantity in a note; fully and over-shipped rows below
                        ' are green with the same layout.
                        If Val(Tab.Rows(j - 1)("OrderQty")) > Val(Tab.Rows(j - 1)("ShipQty")) Then

                            With xlsApp.Selection.Interior
                                .ColorIndex = 6
                                .Pattern = Excel.XlPattern.xlPatternSolid
                                .PatternColorIndex = Excel.XlPattern.xlPatternAutomatic
                            End With
                            xlsApp.Selection.Font.ColorIndex = 1
                            osheet.Cells(fsci + j, scpoint * ctr - (ctr - 4)).value = Tab.Rows(j - 1)("ShipQty")
                            TtlPcs = TtlPcs + Tab.Rows(j - 1)("ShipQty")

                            With osheet.Range(osheet.Cells(fsci + j, scpoint * ctr - (ctr - 4)), osheet.Cells(fsci + j, scpoint * ctr - (ctr - 4))).AddComment
                                .Visible = False
                                .Text("Order Qty : " & Tab.Rows(j - 1)("OrderQty"))
                            End With

                        ElseIf Val(Tab.Rows(j - 1)("OrderQty")) < Val(Tab.Rows(j - 1)("ShipQty")) Then

                            With xlsApp.Selection.Interior
                                .ColorIndex = 10
                                .Pattern = Excel.XlPattern.xlPatternSolid
                                .PatternColorIndex = Excel.XlPattern.xlPatternAutomatic
                            End With
                            xlsApp.Selection.Font.ColorIndex = 2

                            osheet.Cells(fsci + j, scpoint * ctr - (ctr - 4)).value = Tab.Rows(j - 1)("ShipQty")

                            TtlPcs = TtlPcs + Tab.Rows(j - 1)("ShipQty")

                            With osheet.Range(osheet.Cells(fsci + j, scpoint * ctr - (ctr - 4)), osheet.Cells(fsci + j, scpoint * ctr - (ctr - 4))).AddComment
                                .Visible = False
                                .Text("Order Qty : " & Tab.Rows(j - 1)("OrderQty"))
                            End With
                        ElseIf Val(Tab.Rows(j - 1)("OrderQty")) = Val(Tab.Rows(j - 1)("ShipQty")) Then

                            With xlsApp.Selection.Interior
                                .ColorIndex = 10
                                .Pattern = Excel.XlPattern.xlPatternSolid
                                .PatternColorIndex = Excel.XlPattern.xlPatternAutomatic
                            End With
                            xlsApp.Selection.Font.ColorIndex = 2

                            osheet.Cells(fsci + j, scpoint * ctr - (ctr - 4)).value = Tab.Rows(j - 1)("ShipQty")

                            TtlPcs = TtlPcs + Tab.Rows(j - 1)("ShipQty")

                            With osheet.Range(osheet.Cells(fsci + j, scpoint * ctr - (ctr - 4)), osheet.Cells(fsci + j, scpoint * ctr - (ctr - 4))).AddComment
                                .Visible = False
                                .Text("Order Qty : " & Tab.Rows(j - 1)("OrderQty"))
                            End With
                        End If
                    End If

                    osheet.Cells(fsci + j, scpoint * ctr - (ctr - 1)).value = Tab.Rows(j - 1)("Buyer") & " - " & Tab.Rows(j - 1)("ipono")
                    osheet.Cells(fsci + j, scpoint * ctr - (ctr - 2)).value = Tab.Rows(j - 1)("OrderNo")
                    osheet.Cells(fsci + j, scpoint * ctr - (ctr - 2)).horizontalalignment = Excel.XlHAlign.xlHAlignLeft
                    osheet.Cells(fsci + j, scpoint * ctr - (ctr - 3)).value = Tab.Rows(j - 1)("UserName")
                    osheet.Cells(fsci + j, scpoint * ctr - (ctr - 3)).horizontalalignment = Excel.XlHAlign.xlHAlignLeft

                    With osheet.Range(osheet.Cells(fsci + j, scpoint * ctr - (ctr - 2)), osheet.Cells(fsci + j, scpoint * ctr - (ctr - 2))).AddComment
                        .Visible = False
                        .Text("Style/ArtNo : " & Tab.Rows(j - 1)("Sty_ArtNo"))
                    End With
                Next
                ' The day's total of shown quantities goes in the fourth header column, so orders
                ' showing 100 and 40 put 140 there; a zero total leaves it blank.
                If TtlPcs > 0 Then
                    osheet.Cells(fsci, scpoint * ctr).horizontalalignment = Excel.XlHAlign.xlHAlignRight
                    osheet.Cells(fsci, scpoint * ctr).value = TtlPcs
                End If
                Chkdat = DateSerial(Chkdat.Year, Chkdat.Month, i + 1)

                scpoint = scpoint + 1

                ' After Saturday the week is closed: each of the seven blocks gets a thick frame
                ' over its order rows, and the next header follows the last order row. With a
                ' header at row 2 and a busiest day of 3 orders, rows 3 to 5 hold the week and the
                ' next header is row 6. A week with no orders still takes one row.
                If scpoint > 7 Then
                    If MaxRow = 0 Then MaxRow = 1
                    For k As Integer = 1 To 7
                        WeekRng = osheet.Range(osheet.Cells(fsci + 1, k * ctr - (ctr - 1)), osheet.Cells(fsci + MaxRow, k * ctr))
                        WeekRng.Select()
                        With xlsApp.Selection.Borders(Excel.XlBordersIndex.xlEdgeLeft)
                            .LineStyle = Excel.XlLineStyle.xlContinuous
                            .Weight = Excel.XlBorderWeight.xlThick
                            .ColorIndex = 1
                        End With
                        With xlsApp.Selection.Borders(Excel.XlBordersIndex.xlEdgeRight)
                            .LineStyle = Excel.XlLineStyle.xlContinuous
                            .Weight = Excel.XlBorderWeight.xlThick
                            .ColorIndex = 1
                        End With
                        With xlsApp.Selection.Borders(Excel.XlBordersIndex.xlEdgeTop)
                            .LineStyle = Excel.XlLineStyle.xlContinuous
                            .Weight = Excel.XlBorderWeight.xlThick
                            .ColorIndex = 1
                        End With
                        With xlsApp.Selection.Borders(Excel.XlBordersIndex.xlEdgeBottom)
                            .LineStyle = Excel.XlLineStyle.xlContinuous
                            .Weight = Excel.XlBorderWeight.xlThick
                            .ColorIndex = 1
                        End With
                    Next
                    scpoint = 1
                    fsci = fsci + MaxRow + 1
                    MaxRow = 0
                End If
            Next
            ' After the last day, the rest of the final header row, from the next free slot to
            ' column 28, is greyed; scpoint * ctr - 3 is that slot's first column.
            RestRng = osheet.Range(osheet.Cells(fsci, scpoint * ctr - 3), osheet.Cells(fsci, 7 * ctr))
            RestRng.select()
            With xlsApp.Selection.Interior
                .ColorIndex = 16
                .Pattern = Excel.XlPattern.xlPatternSolid
                .PatternColorIndex = Excel.XlPattern.xlPatternAutomatic
            End With
            With xlsApp.Selection.Borders(Excel.XlBordersIndex.xlEdgeLeft)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThin
                .ColorIndex = 1
            End With

            If MaxRow = 0 Then MaxRow = 1

            ' The final, partial week gets the same thick frames, but only for slots 1 to scpoint
            ' - 1, which hold days.
            For i As Integer = 1 To scpoint - 1

                LastRng = osheet.Range(osheet.Cells(fsci + 1, i * ctr - (ctr - 1)), osheet.Cells(fsci + MaxRow, i * ctr))
                LastRng.Select()
                With xlsApp.Selection.Borders(Excel.XlBordersIndex.xlEdgeLeft)
                    .LineStyle = Excel.XlLineStyle.xlContinuous
                    .Weight = Excel.XlBorderWeight.xlThick
                    .ColorIndex = 1
                End With
                With xlsApp.Selection.Borders(Excel.XlBordersIndex.xlEdgeRight)
                    .LineStyle = Excel.XlLineStyle.xlContinuous
                    .Weight = Excel.XlBorderWeight.xlThick
                    .ColorIndex = 1
                End With
                With xlsApp.Selection.Borders(Excel.XlBordersIndex.xlEdgeTop)
                    .LineStyle = Excel.XlLineStyle.xlContinuous
                    .Weight = Excel.XlBorderWeight.xlThick
                    .ColorIndex = 1
                End With
                With xlsApp.Selection.Borders(Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Excel.XlLineStyle.xlContinuous
                    .Weight = Excel.XlBorderWeight.xlThick
                    .ColorIndex = 1
                End With

            Next

            ' fsci now points at the last order row of the sheet, where the thin outer frame
            ' closes at the bottom, left and right.
            fsci = fsci + MaxRow
            With osheet.Range(osheet.Cells(fsci, 1), osheet.Cells(fsci, 7 * ctr)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThin
                .ColorIndex = 1
            End With

            With osheet.Range("A1:AB38").Borders(Excel.XlBordersIndex.xlEdgeTop)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThin
                .ColorIndex = 1
            End With

            With osheet.Range(osheet.Cells(1, 1), osheet.Cells(fsci, 1)).Borders(Excel.XlBordersIndex.xlEdgeLeft)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThin
                .ColorIndex = 1
            End With

            With osheet.Range(osheet.Cells(1, 7 * ctr), osheet.Cells(fsci, 7 * ctr)).Borders(Excel.XlBordersIndex.xlEdgeRight)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .Weight = Excel.XlBorderWeight.xlThin
                .ColorIndex = 1
            End With

            ' The &D and &T header codes put the print date and time in the left page header.
            osheet.PageSetup.LeftHeader = "&D   &T"

            SaveFileDialog1.CheckPathExists = True
            SaveFileDialog1.DefaultExt = ".xls"
            SaveFileDialog1.Filter = "ExcelFiles(*.xls)|*.xls"
            SaveFileDialog1.ValidateNames = True
            ' OverwritePrompt is off, so an existing name goes straight to SaveAs.
            SaveFileDialog1.OverwritePrompt = False
            Dim res As DialogResult = SaveFileDialog1.ShowDialog()
            If res = DialogResult.OK Then
                With xlsApp
                    fpath = SaveFileDialog1.FileName

                    If fpath.Substring(fpath.Length - 4, 4).ToString <> ".xls" Then
                        fpath &= ".xls"
                    End If

                    .ActiveWorkbook.SaveAs(fpath)
                    .ActiveWorkbook.Close()
                    .Quit()
                    xlsApp = Nothing
                    Me.Cursor = Cursors.Default
                End With
                ' Opens the saved file with its default program once Excel has quit.
                Process.Start(fpath)
            Else
                With xlsApp
                    ' On cancel, every open workbook is closed unsaved before quitting.
                    .ActiveWorkbook.Close(False)

                    For i As Integer = 1 To xlsApp.Workbooks.Count
                        xlsApp.Workbooks(i).Close(False)
                    Next
                    xlsApp.Application.Quit()

                    xlsApp = Nothing
                    Me.Cursor = Cursors.Default
                End With
            End If


            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            If xlsApp IsNot Nothing Then
                ' Alerts are turned off before Quit so Excel does not stop to ask about saving the
                ' half-built workbook.
                xlsApp.DisplayAlerts = False
                xlsApp.Quit()
            End If
            xlsApp = Nothing
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The pie is always drawn for day 1 of the month on show.
        Call DrawPie(1)
    End Sub
    ''' <summary>
    ''' Sorts the orders shipping on day dat of the month on show, for the chosen buyer, into
    ''' unshipped, fully shipped and part shipped. It draws a pie of their counts on PnlPie and
    ''' writes quantity pairs to three labels. The merchandiser and status filters are not applied
    ''' here.
    ''' </summary>
    Private Sub DrawPie(ByVal dat As Integer)
        If DS.Tables.Count = 0 Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        If HDS.Tables.Count = 0 Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim Qty, Shp As Double
        Dim VdAng, OdAng, pdAng As Double
        Dim str As String
        Dim DR As DataRow
        Dim i As Integer
        Dim vc As Double
        Dim oc As Double
        Dim vs As Double
        Dim ps As Double
        Dim pc As Double
        Dim vq As Double
        Dim pq As Double
        Dim trg As Drawing.Graphics
        Dim b As SolidBrush
        Dim R1 As Rectangle
        vq = 0
        Qty = 0
        pq = 0

        str = " ShipDt =  '" & Format(dat, "00") & "/" & Format(mth, "00") & "/" & yrs.ToString & "'"
        If TxtBuyer.Tag <> 0 Then str += " and BuyerId = " & Val(TxtBuyer.Tag).ToString
        Dim Tab As New DataTable
        Dim Dtr() As DataRow
        Dtr = DS.Tables(0).Select(str)
        Tab = DS.Tables(0).Clone
        For Each DR In Dtr
            Tab.ImportRow(DR)
        Next
        ' A row with ShipQty 0 counts as unshipped, even when OrderQty is also 0. ShipQty at or
        ' above OrderQty counts as fully shipped, and anything else as part shipped.
        For i = 0 To Tab.Rows.Count - 1
            If Tab.Rows(i).Item("ShipQty") = 0 Then
                vq = vq + Tab.Rows(i).Item("OrderQty")
                vs = vs + Tab.Rows(i).Item("ShipQty")
                vc = vc + 1

            ElseIf Tab.Rows(i).Item("OrderQty") <= Tab.Rows(i).Item("ShipQty") Then
                Qty = Qty + Tab.Rows(i).Item("ShipQty")
                Shp = Shp + Tab.Rows(i).Item("OrderQty")
                oc = oc + 1
            Else
                pq = pq + Tab.Rows(i).Item("ShipQty")
                ps = ps + Tab.Rows(i).Item("OrderQty")
                pc = pc + 1

            End If
        Next

        ' Each slice gets its count plus one over the total plus three, so the three always add to
        ' 360 and none is empty. For example, 1 unshipped, 2 shipped and 0 partial give 2/6, 3/6
        ' and 1/6 of 360, that is 120, 180 and 60 degrees; with no orders, each slice is 120.
        VdAng = (vc + 1) / (vc + oc + pc + 3) * 360
        OdAng = (oc + 1) / (vc + oc + pc + 3) * 360
        pdAng = (pc + 1) / (vc + oc + pc + 3) * 360

        ' The pie is painted straight onto the panel: red from 0 degrees, then green and yellow
        ' each starting where the slice before ended.
        trg = PnlPie.CreateGraphics
        b = New SolidBrush(Color.Green)
        trg.Clear(Color.DarkGray)
        R1 = New Rectangle(50, 20, 130, 130)
        b.Color = Color.Red
        trg.FillPie(b, R1, 0, VdAng)
        b.Color = Color.Green
        trg.FillPie(b, R1, VdAng, OdAng)
        b.Color = Color.Yellow
        trg.FillPie(b, R1, VdAng + OdAng, pdAng)
        trg.DrawEllipse(Pens.Black, R1)
        b.Dispose()
        trg.Dispose()
        ' Green and yellow show shipped over ordered, and red shows ordered over shipped, whose
        ' second figure is 0 since only unshipped rows land there.
        LblGrnsum.Text = Qty.ToString & " / " & Shp.ToString
        LblRedSum.Text = vq.ToString & " / " & vs.ToString
        LblYelSum.Text = pq.ToString & " / " & ps.ToString
    End Sub

    Private Sub TxtMerch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMerch.TextChanged
        Try
            ' Mirrors TxtBuyer_TextChanged for the merchandiser.
            If Len(TxtMerch.Text) = 0 Then
                TxtMerch.Tag = 0
                Call check(mth, yrs)
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub BtnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefresh.Click
        Try
            ' Refresh reloads both tables from the service, then redraws the month and the year
            ' markers and records the time in the button's tooltip.
            Call loadDS()
            Call check(mth, yrs)
            Call LoadYr()
            ToolTip1.SetToolTip(BtnRefresh, "Lastly Refreshed  Date: " & Now.Date & " Time : " & Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00"))
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub RbtnPartial_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnPartial.CheckedChanged
        ' Each status button redraws only when it becomes checked; the button being unchecked
        ' raises the event too and is ignored, so one switch redraws once.
        If RbtnPartial.Checked = True Then
            Try
                Call LoadYr()
                Call check(mth, yrs)
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            End Try
        End If
    End Sub
    Private Sub RbtnAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnAll.CheckedChanged
        If RbtnAll.Checked = True Then
            Try
                Call LoadYr()
                Call check(mth, yrs)
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            End Try
        End If
    End Sub

    Private Sub RbtnShipped_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnShipped.CheckedChanged
        If RbtnShipped.Checked = True Then
            Try
                Call LoadYr()
                Call check(mth, yrs)
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            End Try
        End If
    End Sub

    Private Sub RbtnToBe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnToBe.CheckedChanged
        If RbtnToBe.Checked = True Then
            Try
                Call LoadYr()
                Call check(mth, yrs)
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            End Try
        End If
    End Sub

    Private Sub sp_Advance(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_AdvanceEvent) Handles sp.Advance

    End Sub

    Private Sub HistorySave()
        ' Fills the shared History_ values first, since SaveHistory is called without arguments;
        ' the track changes text is cut to its first 200 characters.
        History_Form_Id = 53
        History_Transaction_Comments = " Buyer :" & Trim(TxtBuyer.Text)
        History_Transaction_Type = "Print"
        History_TrackChanges = Strings.Left(Trim(LabelTrackChanges.Tag), 200)
        Call SaveHistory()
    End Sub
    Private Sub LabelTrackChanges_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        ' The text typed here stays in the label's Tag until the next export passes it to
        ' HistorySave.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
    End Sub
End Class
