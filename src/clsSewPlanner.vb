''' <summary>
''' The sewing-line planner that frmSeewingPlanner drives ("Class Module has the options For
''' Accomodating the Production Against PO"). No file held it; it is written from that form's calls.
''' It draws one month in a Spread grid: the unit and line of each row of the "LineEff" table in
''' columns 1 and 2 (their ids in the cell tags), then one column a day. The days that the plan's
''' "PRODPLANNER" rows already take are coloured (Block), an accommodation colours a line's days
''' (Accomodate), and CalcStDate counts the start date back from the end date.
''' </summary>
Public Class clsSewPlanner
    Public CelHeight As Single
    Public CellWidth As Single
    Public CellBackColor As Color = Color.White
    Public MergeColor As Color
    Public DsDateDtl As DataSet
    Public DsUnitDtl As DataSet
    Public CurrentSpread As AxFPSpreadADO.AxfpSpread

    Private MonthGrid As AxFPSpreadADO.AxfpSpread
    Private ShownMonth As Date

    ''' <summary>Keeps the grid and shows the month of dt in it.</summary>
    Public Sub FillGridWithData(ByVal Grid As AxFPSpreadADO.AxfpSpread, ByVal dt As Date)
        MonthGrid = Grid
        Show(dt.Month, dt.Year)
    End Sub

    ''' <summary>Redraws the grid for the month: one row a line, one column a day, the planned days blocked.</summary>
    Public Sub Show(ByVal Month As Integer, ByVal Year As Integer)
        If MonthGrid Is Nothing Then Exit Sub
        ShownMonth = New Date(Year, Month, 1)
        Dim Days As Integer = Date.DaysInMonth(Year, Month)
        With MonthGrid
            .MaxRows = 0
            .MaxCols = Days + 2
            .Row = 0
            .Col = 1 : .Text = "Unit"
            .Col = 2 : .Text = "Line"
            For d As Integer = 1 To Days
                .Col = d + 2
                .Text = d.ToString
                If CellWidth > 0 Then .ColWidth(d + 2) = CellWidth
            Next
            If Not DsUnitDtl Is Nothing AndAlso DsUnitDtl.Tables.Contains("LineEff") Then
                For Each dr As DataRow In DsUnitDtl.Tables("LineEff").Rows
                    .MaxRows = .MaxRows + 1
                    .Row = .MaxRows
                    .Col = 1 : .Text = dr("Unit").ToString : .CellTag = dr("UnitID").ToString
                    .Col = 2 : .Text = dr("Line").ToString : .CellTag = dr("LineID").ToString
                    If CelHeight > 0 Then .RowHeight(.Row) = CelHeight
                Next
            End If
        End With
        ClearColor()
        Block()
    End Sub

    ''' <summary>Colours the days that the rows of "PRODPLANNER" already take, each with its style and garment in the cell tag.</summary>
    Public Sub Block()
        If MonthGrid Is Nothing OrElse DsDateDtl Is Nothing OrElse Not DsDateDtl.Tables.Contains("PRODPLANNER") Then Exit Sub
        Dim Plan As DataTable = DsDateDtl.Tables("PRODPLANNER")
        For Each dr As DataRow In Plan.Rows
            Dim EndDt As Date = CDate(dr("START"))
            If Plan.Columns.Contains("END") AndAlso Not IsDBNull(dr("END")) Then EndDt = CDate(dr("END"))
            Dim Note As String = ""
            If Plan.Columns.Contains("STYLE") Then Note = dr("STYLE").ToString
            If Plan.Columns.Contains("GARMENT") Then Note = Note & " " & dr("GARMENT").ToString
            Accomodate(CInt(dr("UNITID")), CInt(dr("LINEID")), CDate(dr("START")), EndDt, True, MergeColor, 0, False, Trim(Note))
        Next
    End Sub

    ''' <summary>Sets every day cell back to the cell colour.</summary>
    Public Sub ClearColor()
        If MonthGrid Is Nothing Then Exit Sub
        With MonthGrid
            For r As Integer = 1 To .MaxRows
                .Row = r
                For c As Integer = 3 To .MaxCols
                    .Col = c
                    .BackColor = CellBackColor
                    .CellTag = ""
                Next
            Next
        End With
    End Sub

    ''' <summary>
    ''' Marks the line's days from StartDt to EndDt that fall in the shown month: coloured when
    ''' blnColor, the quantity written when blnQty.
    ''' </summary>
    Public Sub Accomodate(ByVal UnitId As Integer, ByVal LineId As Integer, ByVal StartDt As Date, ByVal EndDt As Date, ByVal blnColor As Boolean, ByVal CellColor As Color, ByVal Qty As Integer, ByVal blnQty As Boolean, Optional ByVal Note As String = "")
        If MonthGrid Is Nothing Then Exit Sub
        With MonthGrid
            For r As Integer = 1 To .MaxRows
                .Row = r
                .Col = 1
                If Val(.CellTag) <> UnitId Then Continue For
                .Col = 2
                If Val(.CellTag) <> LineId Then Continue For
                Dim d As Date = StartDt.Date
                Do While d <= EndDt.Date
                    If d.Month = ShownMonth.Month And d.Year = ShownMonth.Year Then
                        .Col = d.Day + 2
                        If blnColor Then .BackColor = CellColor
                        If blnQty Then .Text = Qty.ToString
                        If Note <> "" Then .CellTag = Note
                    End If
                    d = d.AddDays(1)
                Loop
            Next
        End With
    End Sub

    ''' <summary>The first of ReqDays days that end on EndDt.</summary>
    Public Function CalcStDate(ByVal ReqDays As Integer, ByVal EndDt As Date) As Date
        Return EndDt.Date.AddDays(1 - ReqDays)
    End Function
End Class
