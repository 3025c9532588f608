' Stand-in for the MSChart ActiveX control (AxMSChart20Lib.AxMSChart and the MSChart20Lib enums),
' not on this machine: a plain bar chart of ChartData (a row a category: its label in column 0,
' a series a column after it) with the title, axis titles and legend texts the program sets.
' Clicking a bar raises PointSelected with its point and series, counted from 1.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace MSChart20Lib

    Public Enum VtChAxisId
        VtChAxisIdX
        VtChAxisIdY
    End Enum

    Public Enum VtChLocationType
        VtChLocationTypeBottom
    End Enum

    Public Enum VtChLabelLocationType
        VtChLabelLocationTypeAbovePoint
    End Enum

    Public Enum VtOrientation
        VtOrientationHorizontal
    End Enum

    Public Class VtFont
        Public Property Size As Single = 12
    End Class

    Public Class Title
        Public Property Text As String = ""
        Public ReadOnly Property VtFont As New VtFont
    End Class

    Public Class AxisTitle
        Public Property Text As String = ""
    End Class

    Public Class Axis
        Public ReadOnly Property AxisTitle As New AxisTitle
    End Class

    Public Class TextLayout
        Public Property Orientation As VtOrientation
    End Class

    Public Class DataPointLabel
        Public Property LocationType As VtChLabelLocationType
        Public ReadOnly Property TextLayout As New TextLayout
    End Class

    Public Class DataPoint
        Public ReadOnly Property DataPointLabel As New DataPointLabel
    End Class

    Public Class Series
        Private ReadOnly Points As New Dictionary(Of Integer, DataPoint)
        Public Property LegendText As String = ""
        ' Index -1 stands for every point of the series.
        Public ReadOnly Property DataPoints(ByVal Index As Integer) As DataPoint
            Get
                ' Index -1 is just one more key in this stub. What is set on it is kept, but it
                ' never reaches the other points or the drawing, while MSChart applies it to every
                ' point of the series.
                If Not Points.ContainsKey(Index) Then Points(Index) = New DataPoint
                Return Points(Index)
            End Get
        End Property
    End Class

    Public Class Plot
        Private ReadOnly Axes As New Dictionary(Of VtChAxisId, Axis)
        Private ReadOnly AllSeries As New Dictionary(Of Integer, Series)
        ''' <summary>
        ''' BarGap is only kept here: the bars of a category sit side by side with no gap between
        ''' them, inside a 5-pixel inset on each side of its slot, while MSChart spaces its bars by
        ''' this value.
        ''' </summary>
        Public Property BarGap As Single
        Public ReadOnly Property Axis(ByVal AxisId As VtChAxisId) As Axis
            Get
                If Not Axes.ContainsKey(AxisId) Then Axes(AxisId) = New Axis
                Return Axes(AxisId)
            End Get
        End Property
        Public ReadOnly Property SeriesCollection(ByVal Index As Integer) As Series
            Get
                If Not AllSeries.ContainsKey(Index) Then AllSeries(Index) = New Series
                Return AllSeries(Index)
            End Get
        End Property
    End Class

    Public Class Location
        Public Property LocationType As VtChLocationType
    End Class

    Public Class Legend
        ''' <summary>
        ''' In this stub the legend is always drawn along the bottom edge, and this LocationType is
        ''' never read, unlike MSChart, which places the legend by it.
        ''' </summary>
        Public ReadOnly Property Location As New Location
    End Class

End Namespace

Namespace AxMSChart20Lib

    Public Class _DMSChartEvents_PointSelectedEvent
        Public series As Short
        Public dataPoint As Short
        Public Sub New(ByVal series As Short, ByVal dataPoint As Short)
            Me.series = series
            Me.dataPoint = dataPoint
        End Sub
    End Class

    Public Class _DMSChartEvents_MouseUpEvent
        Public button As Short
        Public x As Integer
        Public y As Integer
        Public Sub New(ByVal button As Short, ByVal x As Integer, ByVal y As Integer)
            Me.button = button
            Me.x = x
            Me.y = y
        End Sub
    End Class

    Public Delegate Sub _DMSChartEvents_PointSelectedEventHandler(ByVal sender As Object, ByVal e As _DMSChartEvents_PointSelectedEvent)
    Public Delegate Sub _DMSChartEvents_MouseUpEventHandler(ByVal sender As Object, ByVal e As _DMSChartEvents_MouseUpEvent)

    Public Class AxMSChart
        Inherits Control
        Implements ISupportInitialize

        Private mChartData As Object(,)
        Private ReadOnly Bars As New List(Of KeyValuePair(Of Rectangle, Point))

        Public Event PointSelected As _DMSChartEvents_PointSelectedEventHandler
        Public Event MouseUpEvent As _DMSChartEvents_MouseUpEventHandler

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
        End Sub

        Public ReadOnly Property Title As New MSChart20Lib.Title
        Public ReadOnly Property Plot As New MSChart20Lib.Plot
        Public ReadOnly Property Legend As New MSChart20Lib.Legend
        ''' <summary>
        ''' DataSource is only kept: this stub draws from ChartData alone, whereas MSChart takes its
        ''' data from a bound source set here.
        ''' </summary>
        Public Property DataSource As Object
        ' Kept as set by the designer; the control has no ActiveX state.
        Public Property OcxState As AxHost.State

        Public Property ChartData As Object
            Get
                Return mChartData
            End Get
            Set(ByVal value As Object)
                mChartData = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' BeginInit and EndInit do nothing in this stub, unlike AxHost, where EndInit brings up
        ''' the ActiveX control with its state.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Bars.Clear()
            Dim g = e.Graphics
            Using titleFont As New Font(Font.FontFamily, Title.VtFont.Size, FontStyle.Bold)
                g.DrawString(Title.Text, titleFont, Brushes.Black, 10, 5)
            End Using
            If mChartData Is Nothing OrElse mChartData.GetLength(0) = 0 OrElse mChartData.GetLength(1) < 2 Then Return
            Dim rows = mChartData.GetLength(0), seriesCount = mChartData.GetLength(1) - 1
            Dim top = 40, bottom = Height - 70, left = 60, right = Width - 20
            Dim max As Double = 0
            For r = 0 To rows - 1
                For s = 1 To seriesCount
                    max = Math.Max(max, Val(mChartData(r, s)))
                Next
            Next
            If max <= 0 Then max = 1
            g.DrawLine(Pens.Black, left, bottom, right, bottom)
            g.DrawLine(Pens.Black, left, top, left, bottom)
            g.DrawString(max.ToString("0.##"), Font, Brushes.Black, 2, top)
            g.DrawString(Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.Text, Font, Brushes.Black, 2, top + (bottom - top) \ 2)
            g.DrawString(Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisTitle.Text, Font, Brushes.Black, left + (right - left) \ 2, bottom + 22)
            Dim colours = {Color.SteelBlue, Color.IndianRed, Color.SeaGreen, Color.Goldenrod, Color.MediumPurple}
            Dim slot = Math.Max(1, (right - left) \ rows)
            Dim barWidth = Math.Max(1, (slot - 10) \ seriesCount)
            For r = 0 To rows - 1
                g.DrawString(CStr(mChartData(r, 0)), Font, Brushes.Black, left + r * slot + 2, bottom + 4)
                For s = 1 To seriesCount
                    Dim value = Val(mChartData(r, s))
                    Dim h = CInt((bottom - top) * value / max)
                    Dim bar As New Rectangle(left + r * slot + 5 + (s - 1) * barWidth, bottom - h, barWidth, h)
                    Using b As New SolidBrush(colours((s - 1) Mod colours.Length))
                        g.FillRectangle(b, bar)
                    End Using
                    g.DrawString(value.ToString(), Font, Brushes.Black, bar.X, bar.Y - 14)
                    Bars.Add(New KeyValuePair(Of Rectangle, Point)(bar, New Point(r + 1, s)))
                Next
            Next
            Dim x = left
            For s = 1 To seriesCount
                Using b As New SolidBrush(colours((s - 1) Mod colours.Length))
                    g.FillRectangle(b, x, Height - 25, 12, 12)
                End Using
                g.DrawString(Plot.SeriesCollection(s).LegendText, Font, Brushes.Black, x + 16, Height - 26)
                x += 150
            Next
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            For Each bar In Bars
                If bar.Key.Contains(e.Location) Then RaiseEvent PointSelected(Me, New _DMSChartEvents_PointSelectedEvent(CShort(bar.Value.Y), CShort(bar.Value.X)))
            Next
            Dim button As Short = If(e.Button = MouseButtons.Right, 2S, If(e.Button = MouseButtons.Middle, 4S, 1S))
            RaiseEvent MouseUpEvent(Me, New _DMSChartEvents_MouseUpEvent(button, e.X, e.Y))
        End Sub

    End Class

End Namespace
