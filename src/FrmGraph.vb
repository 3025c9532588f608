''' <summary>
''' Lists open orders by buyer for the month picked in ComboBoxMonth and shows an MSChart that can
''' be zoomed, scrolled and probed. Choosing a month calls LoadGrid, which builds a SQL query, sends
''' it through the WovenService proxy, turns the XML reply into a DataSet and fills GridDetails row
''' by row while totalling ordered and shipped quantities into two labels. The chart's size and
''' position are changed directly by the zoom buttons, the mouse wheel and the scroll handlers.
''' Selecting a point shows a tooltip read from Dat.
''' </summary>
Public Class FrmGraph
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid column numbers shared by the header and data code in LoadGrid, which writes headers
    ''' into row 0 and data from row 1.
    ''' </summary>
    Private Const ColBuyer As Integer = 1
    Private Const ColOrderNo As Integer = 2
    Private Const ColOrdered As Integer = 3
    Private Const ColShipped As Integer = 4

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub TrackBar2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub HScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs)
        Dim p As New Point()
        ' Starts from the current location so only X changes and the vertical offset is kept.
        p = MSChrt.Location
        If e.NewValue <> 0 Then
            ' Shifts the chart left in proportion to its width. Example: width 1472, value 10
            ' gives -(1472 / 736 * 10 * 3) = -60. A value of 0 puts the chart back at the left edge.
            p.X = -((MSChrt.Size.Width / 736) * e.NewValue * 3)
            MSChrt.Location = p
        Else
            p.X = 0
            MSChrt.Location = p
        End If

    End Sub
    ''' <summary>
    ''' Read by MSChrt_PointSelected as Dat(zero-based point index, series number), so its bounds
    ''' must cover every point and series the chart can report.
    ''' </summary>
    Public Dat As Object(,)
    Private Sub MSChrt_PointSelected(ByVal sender As Object, ByVal e As AxMSChart20Lib._DMSChartEvents_PointSelectedEvent) Handles MSChrt.PointSelected
        Try
            ' The chart's point number starts at 1, hence the minus one. Example: point 3 of
            ' series 2 reads Dat(2, 2). Any failure, such as Dat being Nothing or out of range, is
            ' caught and shown as a message box.
            TTip.SetToolTip(MSChrt, Dat(CInt(e.dataPoint - 1), (e.series)).ToString)
            TTip.ShowAlways = True

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub VScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs)
        Dim p As New Point()
        p = MSChrt.Location
        If e.NewValue <> 0 Then
            ' Same scheme as the horizontal bar but scaled by 448. Example: height 896, value 5
            ' gives -(896 / 448 * 5 * 3) = -30.
            p.Y = -((MSChrt.Size.Height / 448) * e.NewValue * 3)
            MSChrt.Location = p
        Else
            p.Y = 0
            MSChrt.Location = p
        End If
    End Sub

    Private Sub FrmGraph_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseWheel
        Dim size As Size
        size = MSChrt.Size
        ' Delta is positive when the wheel turns up and negative when it turns down, so the chart
        ' grows or shrinks by the same amount in both directions.
        size.Height = size.Height + e.Delta
        size.Width = size.Width + e.Delta
        MSChrt.Size = size
        MSChrt.Refresh()

    End Sub

    Private Sub MSChrt_MouseUpEvent(ByVal sender As Object, ByVal e As AxMSChart20Lib._DMSChartEvents_MouseUpEvent) Handles MSChrt.MouseUpEvent
        Dim p As Point
        p.X = e.x
        p.Y = e.y

        ' Button value 2 is the right mouse button, and the menu opens at the click point in the
        ' chart's coordinates.
        If e.button = 2 Then
            ContextMenu1.Show(MSChrt, p)
        End If

    End Sub

    Private Sub ZoomPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomPlus.Click
        Dim size As Size
        size = MSChrt.Size
        ' Each click adds 10 pixels to both sides, keeping the width-to-height difference
        ' unchanged.
        size.Height = size.Height + 10
        size.Width = size.Width + 10
        MSChrt.Size = size
    End Sub

    Private Sub ZoomMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomMinus.Click
        Dim size As Size
        size = MSChrt.Size
        size.Height = size.Height - 10
        size.Width = size.Width - 10
        MSChrt.Size = size
    End Sub

    Sub LoadGrid()
        Dim strSql As String
        Dim dsAdo As DataSet
        Dim query As String

        Dim MyMonth As Integer
        ' Maps the three-letter month text to 1 to 12. Text matching none of them leaves MyMonth
        ' at its default of 0, which is still put into the query.
        If ComboBoxMonth.Text = "Jan" Then
            MyMonth = 1
        ElseIf ComboBoxMonth.Text = "Feb" Then
            MyMonth = 2
        ElseIf ComboBoxMonth.Text = "Mar" Then
            MyMonth = 3
        ElseIf ComboBoxMonth.Text = "Apr" Then
            MyMonth = 4
        ElseIf ComboBoxMonth.Text = "May" Then
            MyMonth = 5
        ElseIf ComboBoxMonth.Text = "Jun" Then
            MyMonth = 6
        ElseIf ComboBoxMonth.Text = "Jul" Then
            MyMonth = 7
        ElseIf ComboBoxMonth.Text = "Aug" Then
            MyMonth = 8
        ElseIf ComboBoxMonth.Text = "Sep" Then
            MyMonth = 9
        ElseIf ComboBoxMonth.Text = "Oct" Then
            MyMonth = 10
        ElseIf ComboBoxMonth.Text = "Nov" Then
            MyMonth = 11
        ElseIf ComboBoxMonth.Text = "Dec" Then
            MyMonth = 12
        End If


        strSql = ""
        ' Returns one row per buyer and order pair with summed Qty and ShipQty, limited to orders
        ' not closed whose ship date falls in the chosen month of any year.
        strSql = " Select B.Buyer,O.OrderNo,Sum(Qty) as OrderQty, " & _
                " Sum(ShipQty) as ShipedQty  " & _
                " From  tblOrderHdr M, tblOrderDtl O,tblBuyerMst B " & _
                " Where O.BuyerId=B.BuyerId And Closed = 'N' " & _
               " And M.IpoNo = O.IpoNo  and  month(ShipDt) = " & Val(MyMonth) & _
                " Group By  B.Buyer,O.OrderNo order by B.Buyer,O.OrderNo" & _
                " "

        dsAdo = New DataSet
        Dim Proxy As New WovenServ.WovenService
        Dim Ord, Shl As Double

        Ord = 0.0
        Shl = 0.0
        ' The service returns an XML node, and its OuterXml text is turned back into a DataSet by
        ' modCommon.GetDataSet.
        query = Proxy.ExecuteQuery(strSql).OuterXml
        dsAdo = modCommon.GetDataSet(query, "")
        ' Both labels show 0 until the loop reaches the last row, so they stay at 0 when nothing
        ' comes back.
        LabelOrderQty.Text = Shl
        LabelShippedQty.Text = Shl
        ' Setting MaxRows to 0 clears earlier results before the header row is rewritten.
        GridDetails.MaxRows = 0
        GridDetails.MaxCols = 4
        GridDetails.Row = 0
        GridDetails.RowHeight(0) = 14.55
        GridDetails.Col = ColBuyer
        GridDetails.Text = "Buyer"
        GridDetails.ColWidth(ColBuyer) = 44

        GridDetails.Col = ColOrderNo
        GridDetails.Text = "OrderNo"
        GridDetails.ColWidth(ColOrderNo) = 10

        GridDetails.Col = ColOrdered
        GridDetails.Text = "Ordered"
        GridDetails.ColWidth(ColOrdered) = 10

        GridDetails.Col = ColShipped
        GridDetails.Text = "Shipped"
        GridDetails.ColWidth(ColShipped) = 10

        If Not dsAdo Is Nothing Then
            If dsAdo.Tables.Count <> 0 Then
                If dsAdo.Tables(0).Rows.Count <> 0 Then
                    ' Grid rows are sized to the result first, and DataSet row n goes into grid
                    ' row n + 1 below the header.
                    GridDetails.MaxRows = dsAdo.Tables(0).Rows.Count
                    Dim MyRow As Integer
                    For MyRow = 0 To dsAdo.Tables(0).Rows.Count - 1
                        GridDetails.RowHeight(MyRow + 1) = 14.55
                        With GridDetails
                            .Row = MyRow + 1
                            .Col = ColBuyer
                            .Text = Trim(dsAdo.Tables(0).Rows(MyRow).Item("Buyer"))
                            .CellType = 5
                            .Col = ColOrderNo
                            .Text = Trim(dsAdo.Tables(0).Rows(MyRow).Item("OrderNo"))
                            .CellType = 5
                            .Col = ColOrdered
                            .Text = Val(dsAdo.Tables(0).Rows(MyRow).Item("OrderQty"))
                            ' Running totals use Val, so a value that does not start with a number
                            ' adds 0.
                            Ord = Ord + Val(dsAdo.Tables(0).Rows(MyRow).Item("OrderQty"))
                            .CellType = 5
                            .TypeHAlign = 1
                            .Col = ColShipped
                            .Text = Trim(dsAdo.Tables(0).Rows(MyRow).Item("ShipedQty"))
                            Shl = Shl + Val(dsAdo.Tables(0).Rows(MyRow).Item("ShipedQty"))
                            .CellType = 5
                            .TypeHAlign = 1
                        End With

                        ' The totals are written only once, after the last row's values have been
                        ' added.
                        If MyRow = dsAdo.Tables(0).Rows.Count - 1 Then
                            LabelOrderQty.Text = Ord
                            LabelShippedQty.Text = Shl
                        End If
                    Next
                End If
            End If
        End If
    End Sub

    Private Sub FrmGraph_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    Private Sub ComboBoxMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMonth.SelectedIndexChanged
        ' Each change of month reloads the whole grid from the service.
        LoadGrid()

    End Sub
End Class
