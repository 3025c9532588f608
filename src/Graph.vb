Imports System.Windows.Forms

''' <summary>
''' Holds chart labels and a month breakup dataset between calls, then builds and shows a FrmGraph
''' chart window from them.
''' </summary>
Public Class Graph
    ''' <summary>
    ''' GetBreakUPDS fills this and DrawGraph reads it to list months, so GetBreakUPDS must run
    ''' first for the month box to have entries.
    ''' </summary>
    Dim BreakupDS As New DataSet
    Dim Dat(,) As Object
    Dim TitleText As String = ""
    Dim XTitle As String = ""
    Dim YTitle As String = ""
    Dim LegText() As String

    Public WriteOnly Property Title() As String
        Set(ByVal value As String)
            TitleText = value
        End Set
    End Property
    Public WriteOnly Property XaxisTitle() As String
        Set(ByVal value As String)
            XTitle = value
        End Set
    End Property
    Public WriteOnly Property YaxisTitle() As String
        Set(ByVal value As String)
            YTitle = value
        End Set
    End Property
    Public WriteOnly Property Legend() As String()
        Set(ByVal value As String())
            LegText = value
        End Set
    End Property
    ''' <summary>
    ''' Builds a new FrmGraph and shows it modelessly. Title, the axis titles and Legend must be set
    ''' before this call, or the chart shows the values they already hold.
    ''' </summary>
    Public Function DrawGraph(ByVal data As Object(,))

        Dim chrt As New FrmGraph
        Dim i, K As Integer

        Dat = data
        chrt.Dat = data
        chrt.MSChrt.ChartData = data


        chrt.MSChrt.Title.Text = TitleText
        chrt.MSChrt.Title.VtFont.Size = 12
        chrt.MSChrt.Plot.BarGap = 0


        With chrt.MSChrt.Plot
            .Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisTitle.Text = XTitle
            .Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.Text = YTitle
        End With

        chrt.MSChrt.Legend.Location.LocationType = MSChart20Lib.VtChLocationType.VtChLocationTypeBottom

        If LegText.Length > 0 Then
            For i = 0 To UBound(LegText)
                ' SeriesCollection is 1-based, so legend entry i labels series i + 1.
                chrt.MSChrt.Plot.SeriesCollection(i + 1).LegendText = LegText(i)
                ' Index -1 addresses every data point of the series at once, so labels are placed
                ' above all points.
                chrt.MSChrt.Plot.SeriesCollection(i + 1).DataPoints(-1).DataPointLabel.LocationType = MSChart20Lib.VtChLabelLocationType.VtChLabelLocationTypeAbovePoint
                chrt.MSChrt.Plot.SeriesCollection(i + 1).DataPoints(-1).DataPointLabel.TextLayout.Orientation = MSChart20Lib.VtOrientation.VtOrientationHorizontal

            Next

        End If


        If Not BreakupDS Is Nothing Then
            If Not BreakupDS.Tables.Count = 0 Then
                If Not BreakupDS.Tables(0).Rows.Count = 0 Then
                    For K = 0 To BreakupDS.Tables(0).Rows.Count - 1 Step 1
                        ' Each row's Mth value becomes an abbreviated month name, for example 3
                        ' gives "Mar" under an English culture. The names follow the query's
                        ' year-then-month order.
                        chrt.ComboBoxMonth.Items.Add(MonthName(Val(BreakupDS.Tables(0).Rows(K).Item("Mth")), True))
                    Next
                End If
            End If
        End If

        chrt.Text = "Delivery Schedule Month Wise"
        chrt.Show()
    End Function
    ''' <summary>
    ''' Both conditions are appended as they are after the join clause, so each should either be
    ''' empty or begin with " And ".
    ''' </summary>
    Public Function GetBreakUPDS(ByVal GetCondition As String, ByVal DateCond As String) As DataSet

        BreakupDS = New DataSet

        Dim aqueries As New Target.WovenServ.WovenService()
        Dim qry As String
        Dim strResult As String


        qry = " Select Sum(Qty) as OrderQty,  Sum(ShipQty) as ShipedQty, Month(ShipDt) as Mth, Year(ShipDt) as Yr " & _
              " From  tblOrderHdr M, tblOrderDtl O " & _
              " Where Closed = 'N' " & _
              " And M.IpoNo = O.IpoNo " & GetCondition & DateCond & _
              " Group By  Month(ShipDt), Year(ShipDt) " & _
              " Order By  Year(ShipDt), Month(ShipDt) "

        ' The service result is turned into XML text, and GetDataSet parses that text back into a
        ' DataSet.
        strResult = aqueries.ExecuteQuery(qry).OuterXml

        BreakupDS = GetDataSet(strResult, "")
        Return BreakupDS

    End Function

End Class
