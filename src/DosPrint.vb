' Builds a print job for a character printer as raw bytes appended to the buffer bs, with bas as
' the next free index; every output method writes bytes there and advances bas. A table is printed
' by configuring Tprop, then calling a PrintTable overload, which formats values, blanks repeated
' values, draws the border and header, and emits rows through PrintItem. NewLine counts lines and
' calls PageBreak at the page limit, and PageBreak closes the box, can add a page summary, feeds
' to the page end and redraws the header. When ExcelExport is on, PrintString also writes each
' value into a worksheet cell at XLRow/XLCol. The job finishes with SendToPrinter, SendToFile,
' DisplayReport or GetBytes, each of which first shrinks bs to the bytes written.
Imports System.IO
''' <summary>
''' Class Containing Properties and Methods to Send Data to Printer in Dos Mode
''' </summary>
''' <remarks></remarks>
Public Class DosPrint
    ''' <summary>
    ''' The Excel instance and its first sheet exist only after ExcelExport is set True.
    ''' ExportToExcel(True) and Report_DisposeReport quit Excel and set both to Nothing.
    ''' </summary>
    Dim Excel As Excel.Application
    Dim WSHT As Excel.Worksheet

    ''' <summary>
    ''' These are 1-based cell coordinates for the Excel copy. NewLine advances XLRow together with
    ''' currentLine, and the table methods set XLCol to column index + 1 just before each
    ''' PrintString.
    ''' </summary>
    Dim XLRow, XLCol As Integer
    Dim tblS, tblEnd As Integer
    ''' <summary>
    ''' CurrentPage and currentLine are both 1-based. NewLine increments currentLine, while
    ''' PageBreak and EndPage increment CurrentPage and reset currentLine to 1.
    ''' </summary>
    Dim CurrentPage As Long
    Dim currentLine As Long
    ''' <summary>
    ''' LastRow is the first Table row of the open subtotal group. PrintTable resets it to 0, and
    ''' InsertSubTotal moves it to the row that starts the next group.
    ''' </summary>
    Dim LastRow As Long
    ''' <summary>
    ''' WatchCol is the 1-based column set by AddWatch, where 0 turns watching off. WatchChange
    ''' becomes True once a row's value in that column differs from row 0, and it is never reset
    ''' here.
    ''' </summary>
    Dim WatchCol As Integer = 0
    Dim WatchChange As Boolean = False
    ''' <summary>
    ''' Reopen is copied from the report form when DisplayReport's dialog closes.
    ''' </summary>
    Public Reopen As Boolean = False
    ''' <summary>
    ''' Array Containing the Columns Which are to be Supressed when a duplicate row Occurs
    ''' </summary>
    ''' <remarks></remarks>
    Dim sdr() As Integer = Nothing


    Dim ER, EC As Long
    ''' <summary>
    ''' Creates a Byte Array of 50MB
    ''' </summary>
    ''' <remarks></remarks>
    Dim bs(50000000) As Byte
    ''' <summary>
    ''' bas is both the count of bytes written and the next index to fill. A write past the end of
    ''' bs raises IndexOutOfRangeException at that statement.
    ''' </summary>
    Dim bas As Long
    ''' <summary>
    ''' When SlnoRequired is set, FormatValues overwrites column 0 of every row with its 1-based
    ''' position.
    ''' </summary>
    Public SlnoRequired As Boolean
    ''' <summary>
    ''' Both values are set only by the optional-table PrintTable overload. CurrentRecord is the
    ''' index of the row about to be printed, and TotalRecords is the last row index, which is the
    ''' row count minus one.
    ''' </summary>
    Public CurrentRecord As Integer
    Public TotalRecords As Integer

    ''' <summary>
    ''' Structure Defining the DosFont characters
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum DosFont As Byte
        ''' <summary>
        ''' The FontSize setter writes byte 27 followed by the member's own value, so these numbers
        ''' are the bytes sent.
        ''' </summary>
        LargeFont = 14
        MediumFont = 27
        Normalfont = 18
    End Enum
    ''' <summary>
    ''' Stores the current fontsize status
    ''' </summary>
    ''' <remarks></remarks>
    Private IsCondensed As Boolean
    ''' <summary>
    ''' Sizes are counted in characters and lines. SetDefaultValues sets a width of 75, a left
    ''' margin of 2, a height of 20, and top and bottom margins of 1.
    ''' </summary>
    Public PageHeader As String
    Public BottomMargin As Integer
    Public PageHeight As Integer
    Public PageWidth As Integer
    Public LeftMargin As Integer
    Public TopMargin As Integer
    ''' <summary>
    ''' CanPrintPageno stores AllowPageNo.
    ''' </summary>
    Private CanPrintPageno As Boolean
    ''' <summary>
    ''' IsCapsLock is the CapsLock state that PrintHeader saves and restores.
    ''' </summary>
    Private IsCapsLock As Boolean
    Private CurrFont As DosFont
    ''' <summary>
    ''' While IsPrintingTable is True, NewLine breaks pages earlier and PageBreak closes the table
    ''' box and redraws it on the next page.
    ''' </summary>
    Private IsPrintingTable As Boolean
    ''' <summary>
    ''' Align chooses where PrintString and PrintHeader place padding when the text is shorter than
    ''' the field.
    ''' </summary>
    Public Enum Align
        Left
        Right
        Centre
    End Enum
    ''' <summary>
    ''' TableProperties holds per-column settings in parallel arrays. Because ReDim(n) gives upper
    ''' bound n, the arrays have Columns + 1 slots, and only the first Columns slots are read.
    ''' TableWidth must equal the sum of those widths, because the border routines use it to count
    ''' positions.
    ''' </summary>
    Class TableProperties
        ''' <summary>
        ''' Subtotal grouping compares consecutive MasterTable rows, while summaries add up Table
        ''' rows, so the two tables must line up row for row.
        ''' </summary>
        Public MasterTable As New DataTable
        Public Table As New DataTable
        Private TableName As String
        Public Columns As Integer
        Public CurrentRow As Integer
        Public MaxRows As Integer
        Public Rows As Integer
        Public TableWidth As Integer
        ''' <summary>
        ''' A column with WordWrap True is split across several printed lines in PrintItem, and any
        ''' other column is cut to its width.
        ''' </summary>
        Public WordWrap() As Boolean
        Public ColumnWidth() As Integer
        Public Header() As String
        Public Alignment() As Align
        Public HeaderAlignment() As Align
        Public RowHeight As Integer
        ''' <summary>
        ''' SummaryFields holds the zero-based column indexes that InsertSummary, InsertSubSummary
        ''' and InsertPageSummary add up.
        ''' </summary>
        Public SummaryFields() As Integer
        Public BoldTableHeader As Boolean
        ''' <summary>
        ''' A value of -1 leaves the text unchanged. Any other value n makes FormatValues and the
        ''' summaries render the number with n decimal places.
        ''' </summary>
        Public DecimalDigits() As Integer
        ''' <summary>
        ''' SubTotalField is the column index whose text, when it changes between consecutive
        ''' MasterTable rows, starts a new subtotal group.
        ''' </summary>
        Public SubTotalField As Integer

        ''' <summary>
        ''' The constructor gives each column a width of 8, left alignment, centred header
        ''' alignment, a one-space header and unformatted numbers, and word wrap stays False.
        ''' TableWidth is not computed here and stays 0 until a width setter or CurrentTable
        ''' assignment runs.
        ''' </summary>
        Public Sub New(ByVal ColumnCount As Integer)
            ReDim ColumnWidth(ColumnCount)
            ReDim Header(ColumnCount)
            ReDim Alignment(ColumnCount)
            ReDim WordWrap(ColumnCount)
            ReDim HeaderAlignment(ColumnCount)
            ReDim DecimalDigits(ColumnCount)
            Dim cc As Integer
            For cc = 0 To ColumnCount - 1
                Header(cc) = " "
                Alignment(cc) = Align.Left
                ColumnWidth(cc) = 8
                HeaderAlignment(cc) = Align.Centre
                DecimalDigits(cc) = -1
            Next
            Columns = ColumnCount
            Rows = 10
            CurrentRow = 0
            RowHeight = 1
            MaxRows = 10
        End Sub

        ''' <summary>
        ''' Setting ColumnsCount recreates every per-column array, so any earlier widths, headers
        ''' and alignments are lost rather than kept.
        ''' </summary>
        Public Property ColumnsCount() As Integer
            Get
                Return Columns
            End Get
            Set(ByVal Value As Integer)
                ReDim ColumnWidth(Value)
                ReDim Header(Value)
                ReDim Alignment(Value)
                ReDim WordWrap(Value)
                ReDim HeaderAlignment(Value)
                ReDim DecimalDigits(Value)
                Dim cc As Integer
                For cc = 0 To Value - 1
                    Header(cc) = " "
                    Alignment(cc) = Align.Left
                    ColumnWidth(cc) = 8
                    HeaderAlignment(cc) = Align.Centre
                    DecimalDigits(cc) = -1
                Next
                Columns = Value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' The seven-column default is replaced by SetDefaultValues in the constructor.
    ''' </summary>
    Private Tprop As New TableProperties(7)
    Private data As DCstruct
    ''' <summary>
    ''' SetDefaultValues empties the job by setting bas back to 0, resets the page and line counters
    ''' and the normal font, and gives the table 7 columns of width 10.
    ''' </summary>
    Private Sub SetDefaultValues()
        bas = 0
        PageWidth = 75
        LeftMargin = 2
        PageHeight = 20
        TopMargin = 1
        BottomMargin = 1
        Me.currentLine = 1
        CurrentPage = 1
        CurrFont = DosFont.Normalfont
        Dim cc As Integer
        With Tprop
            .Columns = 7
            ' Only the width and header arrays are recreated here. Alignment, wrap and decimal
            ' settings keep the arrays made by the TableProperties constructor.
            ReDim .ColumnWidth(.Columns)
            ReDim .Header(.Columns)
            .ColumnWidth(0) = 10
            .ColumnWidth(1) = 10
            .ColumnWidth(2) = 10
            .ColumnWidth(3) = 10
            .ColumnWidth(4) = 10
            .ColumnWidth(5) = 10
            .ColumnWidth(6) = 10
            .Alignment(0) = Align.Left
            .Alignment(1) = Align.Left
            .Alignment(2) = Align.Left
            .Alignment(3) = Align.Left
            .Alignment(4) = Align.Left
            .Alignment(5) = Align.Left
            .Alignment(6) = Align.Left
            .Header(0) = ""
            .Header(1) = ""
            .Header(2) = ""
            .Header(3) = ""
            .Header(4) = ""
            .Header(5) = ""
            .Header(6) = ""

            ' With seven columns of 10 the loop gives a TableWidth of 70.
            .TableWidth = 0
            For cc = 0 To .Columns - 1
                .TableWidth += .ColumnWidth(cc)
            Next
        End With
    End Sub

    Private ExcelReq As Boolean
    Public Property ExcelExport() As Boolean
        Get
            Return ExcelReq
        End Get
        Set(ByVal Value As Boolean)
            ' Each time True is assigned, a new Excel application starts with a single workbook,
            ' WSHT points at its first sheet, and the cell cursor returns to row 1, column 1.
            ' Assigning False only clears the flag.
            ExcelReq = Value
            If ExcelReq = True Then
                Me.Excel = New Excel.Application()
                With Me.Excel
                    .SheetsInNewWorkbook = 1
                    .Workbooks.Add()
                    .Worksheets(1).Select()
                End With
                XLCol = 1
                XLRow = 1
                WSHT = Me.Excel.Worksheets(1)
            End If
        End Set
    End Property

    Private SubTot As Boolean
    Public Property subtotal() As Boolean
        Get
            ' SubTot is read by the optional-table PrintTable overload and by InsertSubTotal.
            Return SubTot
        End Get
        Set(ByVal Value As Boolean)
            SubTot = Value
        End Set
    End Property

    Public Property SubTotalGroupField() As Integer
        Get
            ' SubTotalGroupField reads and writes through Tprop, so assigning CurrentTable also
            ' replaces this value.
            Return Tprop.SubTotalField
        End Get
        Set(ByVal Value As Integer)
            Tprop.SubTotalField = Value
        End Set
    End Property

    Private SubTotCap As String = ""
    Public Property SubTotalCaption() As String
        Get
            ' The caption is passed to InsertSubSummary as its display name for every subtotal
            ' row.
            Return SubTotCap
        End Get
        Set(ByVal Value As String)
            SubTotCap = Value
        End Set
    End Property

    Private SubTotCapPos As Integer
    Public Property SubTotalCaptionPosition() As Integer
        Get
            ' The position is the column index whose subtotal cell gets the caption in front of
            ' its sum.
            Return SubTotCapPos
        End Get
        Set(ByVal Value As Integer)

            SubTotCapPos = Value
        End Set
    End Property


    Private SplPrint As Boolean = True
    Public Property SpecialPrint() As Boolean
        Get
            ' SplPrint also decides whether FontSize and CapsLock write control bytes, whether
            ' PrintHeader uses the large font, and whether DrawLine swaps its default byte.
            Return SplPrint
        End Get
        Set(ByVal Value As Boolean)
            ' ChangeType runs inside this setter so that the border bytes always match the new
            ' mode.
            SplPrint = Value
            ChangeType()
        End Set
    End Property

    ''' <summary>
    ''' CharCons holds the border bytes read by every table-drawing routine. ChangeType fills it.
    ''' </summary>
    Public CharCons As Cons
    Public Structure Cons
        Public Horizontal As Byte
        Public Vertical As Byte
        Public TopLeft As Byte
        Public TopRight As Byte
        Public BottomLeft As Byte
        Public BottomRight As Byte
        Public Tshape As Byte
        Public InvertedT As Byte
        Public Plus As Byte
        Public LeftT As Byte
        Public RightT As Byte
        Public Space As Byte
    End Structure


    ''' <summary>
    ''' ChangeType loads one of two byte sets. In the non-special set every corner and junction uses
    ''' the same byte as Horizontal, so borders come out as straight runs and only Vertical differs.
    ''' </summary>
    Public Sub ChangeType()
        If SplPrint Then
            CharCons.Horizontal = 196
            CharCons.Vertical = 179
            CharCons.TopLeft = 218
            CharCons.TopRight = 191
            CharCons.BottomLeft = 192
            CharCons.BottomRight = 217
            CharCons.Tshape = 194
            CharCons.InvertedT = 193
            CharCons.Plus = 197
            CharCons.LeftT = 195
            CharCons.RightT = 180
            CharCons.Space = 10
        Else
            CharCons.Horizontal = 45
            CharCons.Vertical = 124
            CharCons.TopLeft = 45
            CharCons.TopRight = 45
            CharCons.BottomLeft = 45
            CharCons.BottomRight = 45
            CharCons.Tshape = 45
            CharCons.InvertedT = 45
            CharCons.Plus = 45
            CharCons.LeftT = 45
            CharCons.RightT = 45
            CharCons.Space = 10
        End If
    End Sub

    ''' <summary>
    ''' The constructor reads the Special and Excel flags from xml\DOSxml.xml under the application
    ''' startup folder, where a value of 1 turns a flag on. If the file lacks either column, it is
    ''' deleted and rewritten with both set to 1. If the file is missing, the folder is created if
    ''' needed and the file is written the same way. Any exception is swallowed, which leaves
    ''' SplPrint at its initial True and Excel export off.
    ''' </summary>
    Public Sub New()
        Dim dr As DataRow
        Dim ds As New DataSet
        Dim dt As New DataTable
        Try
            ' Dir returns an empty string when the file is missing, so a length of 0 means False
            ' and any other length means True.
            If Len(Dir(Application.StartupPath + "\xml\DOSxml.xml")) Then
                ds.ReadXml(Application.StartupPath + "\xml\DOSxml.xml")
                If ds.Tables(0).Columns.Contains("Special") And ds.Tables(0).Columns.Contains("Excel") Then
                    ' This assigns the SplPrint field and skips the SpecialPrint setter, so the
                    ' border bytes are only set by the ChangeType call after the Try block.
                    If Val(ds.Tables(0).Rows(0).Item("Special")) = 1 Then SplPrint = True Else SplPrint = False
                    ' Going through the ExcelExport property means a value of 1 starts Excel while
                    ' the object is being constructed.
                    If Val(ds.Tables(0).Rows(0).Item("Excel")) = 1 Then ExcelExport = True Else ExcelExport = False
                Else
                    File.Delete(Application.StartupPath + "\xml\DOSxml.xml")
                    ds = New DataSet
                    dt.Columns.Add("Special", Type.GetType("System.Int64"))
                    dt.Columns.Add("Excel", Type.GetType("System.Int64"))
                    dr = dt.NewRow
                    dr.Item("Special") = "1"
                    dr.Item("Excel") = "1"
                    SplPrint = True
                    ExcelExport = True
                    dt.Rows.Add(dr)
                    ds.Tables.Add(dt)
                    ds.WriteXml(Application.StartupPath + "\xml\DOSxml.xml")
                End If
            Else
                If Not Directory.Exists(Application.StartupPath + "\xml") Then
                    Directory.CreateDirectory(Application.StartupPath + "\xml")
                End If
                dt.Columns.Add("Special", Type.GetType("System.Int64"))
                dt.Columns.Add("Excel", Type.GetType("System.Int64"))
                dr = dt.NewRow
                dr.Item("Special") = "1"
                dr.Item("Excel") = "1"
                SplPrint = True
                ExcelExport = True
                dt.Rows.Add(dr)
                ds.Tables.Add(dt)
                ds.WriteXml(Application.StartupPath + "\xml\DOSxml.xml")
            End If
        Catch ex As Exception
        End Try
        ' ChangeType runs after the Try block, so CharCons is filled even when reading the
        ' settings failed.
        ChangeType()
        Call SetDefaultValues()
    End Sub

    ''' <summary>
    ''' Sends Data Directly to the Printer
    ''' </summary>
    ''' <param name="value">Byte Value</param>
    ''' <remarks></remarks>

    Public Sub Rawdata(ByVal value As Byte)
        ' Rawdata appends one byte without changing any line, page or Excel counter.
        bs(bas) = value
        bas += 1
    End Sub

    ''' <summary>
    ''' Initializes a table with its default values
    ''' </summary>
    ''' <param name="ColCount1">Number of columns.</param>
    ''' <remarks></remarks>

    Public Sub InitializeTable(ByVal ColCount1 As Integer)
        ' InitializeTable resizes every per-column array to the new count and resets it to its
        ' defaults. Each ColumnWidth(cc) = 8 goes through the default property, which adds up the
        ' widths again. Slots not yet set are still 0, so after the loop TableWidth is 8 ×
        ' ColCount1, for example 40 for 5 columns.
        Tprop.Columns = ColCount1
        ReDim Tprop.ColumnWidth(ColCount1)
        ReDim Tprop.Header(ColCount1)
        ReDim Tprop.Alignment(ColCount1)
        ReDim Tprop.WordWrap(ColCount1)
        ReDim Tprop.HeaderAlignment(ColCount1)
        ReDim Tprop.DecimalDigits(ColCount1)
        Dim cc As Integer
        For cc = 0 To ColCount1 - 1
            Tprop.Header(cc) = " "
            Tprop.Alignment(cc) = Align.Left
            ColumnWidth(cc) = 8
            Tprop.HeaderAlignment(cc) = Align.Centre
            Tprop.DecimalDigits(cc) = -1
        Next
    End Sub

    Public Property TableColumnCount() As Integer
        Get
            Return Tprop.Columns
        End Get
        Set(ByVal Value As Integer)
            ' Setting TableColumnCount discards all current column settings through
            ' InitializeTable.
            InitializeTable(Value)
        End Set
    End Property

    ''' <summary>
    ''' The report form raises Print, DisposeReport and ExportToExcel, and these are routed to the
    ''' handlers below.
    ''' </summary>
    Private WithEvents Report As New Target.frmReport

    Private Sub Report_Print(ByVal Copies As Integer) Handles Report.Print
        ' Printing from the preview sends the whole buffer once for each requested copy.
        SendToPrinter(Copies)
    End Sub


    ''' <summary>
    ''' This overload builds a copy of Table with a leading "SLNO" string column that holds 1-based
    ''' row numbers, converts every value to text, and uses ByRef to hand the copy back in place of
    ''' the caller's table. Only the Header array is resized, so the width, alignment, wrap and
    ''' decimal arrays must already have a slot for every column of the copy, including SLNO at
    ''' index 0.
    ''' </summary>
    Public Sub PrintTable(ByRef Table As DataTable, ByVal WithSlNo As Boolean, Optional ByVal LeftMargin As Integer = -1, Optional ByVal UseTableHeader As Boolean = True)
        If LeftMargin = -1 Then LeftMargin = Me.LeftMargin
        Dim SlnoCo As New DataColumn("SLNO", Type.GetType("System.String"))
        Dim dc As Integer
        Dim dr As Integer
        Dim tempTable As New DataTable
        tempTable.Columns.Add(SlnoCo)
        For dc = 0 To Table.Columns.Count - 1
            tempTable.Columns.Add(Table.Columns(dc).ColumnName)
        Next
        Dim Nr As DataRow

        For dr = 0 To Table.Rows.Count - 1
            Nr = tempTable.NewRow
            Nr.Item(0) = (dr + 1).ToString
            For dc = 0 To Table.Columns.Count - 1
                Nr(dc + 1) = Table.Rows(dr).Item(dc).ToString
            Next
            tempTable.Rows.Add(Nr)
        Next
        Table = tempTable
        Tprop.Table = Table
        Tprop.Columns = Table.Columns.Count
        ReDim Tprop.Header(Table.Columns.Count)
        If UseTableHeader = True Then
            For dc = 0 To Table.Columns.Count - 1
                Tprop.Header(dc) = Table.Columns(dc).ColumnName
            Next
        Else
            For dc = 0 To Table.Columns.Count - 1
                Tprop.Header(dc) = " "
            Next
        End If

        ' Values are formatted before duplicates are blanked, so the comparison sees the formatted
        ' text. With SlnoRequired set, column 0 is renumbered again.
        FormatValues(Tprop.Table)
        SupressDuplicates(Tprop.Table)
        ' The flag is set before the first NewLine so that header lines already count against the
        ' table's earlier page-break limit.
        IsPrintingTable = True
        Call NewLine()
        RaiseEvent BeforePrintTableHeader()
        Call Tab(LeftMargin)
        PrintTableTopBorder()
        Call NewLine()
        Tab(LeftMargin)
        PrintTableHeader(, Tprop.BoldTableHeader)
        Call NewLine()
        Tab(LeftMargin)
        PrintTableClosingHeader()
        RaiseEvent AfterPrintTableHeader()
        Call NewLine()
        Tab(LeftMargin)

        Dim rc As Integer
        Dim row As String()
        Dim cc As Integer
        For rc = 0 To Table.Rows.Count - 1
            ReDim row(Table.Rows(rc).ItemArray.Length)
            For cc = 0 To Table.Rows(rc).ItemArray.Length - 1
                row(cc) = Table.Rows(rc).ItemArray.GetValue(cc).ToString()
            Next
            If Me.currentLine + 3 = PageHeight Then
                ToRow = rc
            End If
            PrintItem(row)
            If rc <> Table.Rows.Count - 1 Then Call NewLine() : Tab(LeftMargin)
        Next
        Call NewLine() : Tab(LeftMargin)
        ' The flag is cleared before the closing border, so the final NewLine checks the plain
        ' page limit and cannot redraw a table header on a new page.
        IsPrintingTable = False
        CloseTable()
        NewLine()
    End Sub

    ''' <summary>
    ''' InsertSubTotal closes the current box and prints a subtotal row for Table rows LastRow to
    ''' ToRow - 1. For example, if rows 0 to 2 are group A and row 3 starts group B, then ToRow is
    ''' 3, the rows 0 to 2 are summed, and LastRow becomes 3. When Close is True, a full-width rule
    ''' follows. When SubTot is off, only the line count is bumped to account for the closing
    ''' border.
    ''' </summary>
    Private Sub InsertSubTotal(Optional ByVal Close As Boolean = True)
        If IsPrintingTable = True Then
            CloseTable()
            If SubTot Then
                Call NewLine() : Tab(LeftMargin)
                InsertSubSummary(LastRow, ToRow - 1, Align.Right, True, SubTotCap, SubTotCapPos)
                Call NewLine() : Tab(LeftMargin)
                RaiseEvent AfterSubTotal()
                If Close = True Then DrawLine(Tprop.TableWidth + Tprop.Columns) : Call NewLine() : Tab(LeftMargin)
                LastRow = ToRow - 1 + 1

            Else
                Me.currentLine += 1
            End If
        End If
    End Sub
    Dim str(10000, 250) As Object

    ''' <summary>
    ''' With no argument, this overload prints Tprop.Table as configured, and that table also
    ''' becomes MasterTable when no master rows exist. With a table, it resets the columns to width
    ''' 10, left alignment and column-name headers, and keeps DecimalDigits for indexes below the
    ''' old upper bound. For example, with an old bound of 7 and a new table of 9 columns, indexes 0
    ''' to 6 are kept and 7 and 8 become -1.
    ''' </summary>
    Public Sub PrintTable(Optional ByVal Table As DataTable = Nothing, Optional ByVal LeftMargin As Integer = -1)
        If LeftMargin = -1 Then LeftMargin = Me.LeftMargin
        Dim v As String

        Dim dr, dc As Integer
        Dim str() As String
        If Table Is Nothing Then
            ' The single-line If runs Exit Sub when no table is stored and otherwise takes the
            ' stored table.
            If Tprop.Table Is Nothing Then Exit Sub Else : Table = Tprop.Table
            ' MasterTable starts as an empty DataTable, so unless the caller supplied one, it
            ' becomes the same object as Table and grouping compares the printed rows.
            If Tprop.MasterTable Is Nothing OrElse Tprop.MasterTable.Rows.Count = 0 Then
                Tprop.MasterTable = Tprop.Table
            End If
        Else
            Tprop.Table = Table
            Tprop.Columns = Table.Columns.Count
            ReDim Tprop.Header(Table.Columns.Count)
            ReDim Tprop.ColumnWidth(Table.Columns.Count)
            ReDim Tprop.Alignment(Table.Columns.Count)
            ReDim Tprop.WordWrap(Table.Columns.Count)
            Dim oldDigits As Integer = UBound(Tprop.DecimalDigits)
            ReDim Preserve Tprop.DecimalDigits(Table.Columns.Count)
            ' Each column is 10 wide here, so TableWidth is 10 per column, for example 40 for 4
            ' columns.
            Tprop.TableWidth = 10 * Table.Columns.Count
            For dc = 0 To Table.Columns.Count - 1
                Tprop.Header(dc) = Table.Columns(dc).ColumnName
                Tprop.ColumnWidth(dc) = 10
                Tprop.Alignment(dc) = Align.Left
                If dc >= oldDigits Then Tprop.DecimalDigits(dc) = -1
            Next
        End If

        FormatValues(Tprop.Table)
        SupressDuplicates(Tprop.Table)
        IsPrintingTable = True
        NewLine()
        RaiseEvent BeforePrintTableHeader()
        Tab(LeftMargin)
        PrintTableTopBorder()
        NewLine()
        Tab(LeftMargin)
        PrintTableHeader(, Tprop.BoldTableHeader)
        NewLine()
        Tab(LeftMargin)
        PrintTableClosingHeader()
        RaiseEvent AfterPrintTableHeader()
        NewLine()
        Tab(LeftMargin)

        TotalRecords = Table.Rows.Count - 1
        LastRow = 0

        For dr = 0 To Table.Rows.Count - 1

            ReDim str(Table.Rows(dr).ItemArray.Length)

            ' A new group starts when the text of SubTotalField differs between this MasterTable
            ' row and the previous one, so a MasterTable passed in must have at least as many rows
            ' as Table.
            If SubTot And dr <> 0 Then
                If Tprop.MasterTable.Rows(dr - 1).ItemArray.GetValue(Tprop.SubTotalField).ToString <> _
                Tprop.MasterTable.Rows(dr).ItemArray.GetValue(Tprop.SubTotalField).ToString Then
                    If currentLine >= PageHeight - 6 Then
                        PageBreak()
                        ' This line feed is written directly to skip NewLine's page check, so the
                        ' counters are updated by hand.
                        Me.bs(Me.bas) = 10
                        Me.bas += 1
                        Me.currentLine += 1
                        XLRow = XLRow + 1
                        Tab(LeftMargin)
                    End If
                    ' Setting ToRow to dr makes InsertSubTotal total the group that ended on the
                    ' previous row.
                    ToRow = dr
                    InsertSubTotal()
                End If
            End If

            ' NextRecord is raised before the row is written, so a handler can add bytes ahead of
            ' it and can read CurrentRecord.
            CurrentRecord = dr
            RaiseEvent NextRecord()

            For dc = 0 To Table.Rows(dr).ItemArray.Length - 1
                str(dc) = Table.Rows(dr).ItemArray.GetValue(dc).ToString
            Next

            ' The watch value is taken from row 0, and any later row with a different value in
            ' that column sets WatchChange permanently.
            If WatchCol > 0 Then
                If dr = 0 Then v = str(WatchCol - 1) Else _
                         If v <> str(WatchCol - 1) Then WatchChange = True
            End If
            PrintItem(str)
            ' With subtotals on, every row ends with a NewLine, including the last, so the final
            ' subtotal starts on a fresh line.
            If SubTot Then
                NewLine()
                Tab(LeftMargin)
            Else
                If dr <> Table.Rows.Count - 1 Then
                    NewLine()
                    Tab(LeftMargin)
                End If
            End If
            ' ToRow is shared between page summaries and subtotals. This assignment marks the last
            ' row that fits above a page summary.
            If Me.currentLine + 3 = PageHeight Then
                ToRow = dr
            End If
            ' For the last row, ToRow is set to dr + 1 so that the final group is totalled through
            ' dr. Passing False leaves out the rule, because the table's closing border follows.
            If SubTot And dr = Table.Rows.Count - 1 Then
                If currentLine >= PageHeight - 6 Then
                    PageBreak()
                    Me.bs(Me.bas) = 10
                    Me.bas += 1
                    Me.currentLine += 1
                    XLRow = XLRow + 1
                    Tab(LeftMargin)
                End If
                ToRow = dr + 1
                InsertSubTotal(False)
            End If
        Next

        NewLine()
        Tab(LeftMargin)
        IsPrintingTable = False
        CloseTable()
        NewLine()
    End Sub

    Public Sub NewLine(Optional ByVal Count As Integer = 1)
        Dim cc As Integer
        For cc = 1 To Count
            If IsPrintingTable = True Then
                If PageSummaryRequired Then
                    If currentLine = PageHeight - 3 Then
                        PageBreak()
                    End If
                Else
                    If currentLine = PageHeight - 1 Then
                        PageBreak()
                    End If
                End If
            Else
                If currentLine = PageHeight Then
                    PageBreak()
                End If
            End If
            ' Asc(vbLf) is 10, the same byte that PageBreak and EndPage write directly.
            bs(bas) = (Asc(vbLf))
            bas += 1
            currentLine += 1
            XLRow += 1
        Next
    End Sub
    ''' <summary>
    ''' The carriage-return bytes leave currentLine, XLRow and the page unchanged.
    ''' </summary>
    Public Sub CarriageReturn()
        Dim co As Integer
        Dim crcr1() As Char
        crcr1 = (vbCr).ToCharArray
        For co = 0 To crcr1.Length - 1
            bs(bas) = Convert.ToByte(crcr1(co))
            bas += 1
        Next
    End Sub
    ''' <summary>
    ''' DrawMargin writes LeftMargin spaces Count times. Callers pass LeftMargin as the count, so
    ''' the indent is LeftMargin squared, for example 4 spaces when the margin is 2.
    ''' </summary>
    Private Sub DrawMargin(Optional ByVal Count As Integer = 1)
        Dim marg As String = Space(LeftMargin)
        Dim margCha() As Char = marg.ToCharArray
        Dim c As Integer
        Dim cc As Integer
        For c = 1 To Count
            For cc = 0 To margCha.Length - 1
                bs(bas) = Convert.ToByte(margCha(cc))
                bas += 1
            Next
        Next
    End Sub

    ''' <summary>
    ''' Tab works the same way as DrawMargin: each repetition is Me.LeftMargin spaces wide. The
    ''' LeftMargin argument of PrintTable only sets the repeat count, so PrintTable(t, 3) with a
    ''' margin of 2 indents by 6. Convert.ToByte throws OverflowException for any character above
    ''' 255.
    ''' </summary>
    Public Sub Tab(Optional ByVal Count As Integer = 1)
        Dim marg As String = Space(LeftMargin)
        Dim margCha() As Char = marg.ToCharArray
        Dim c As Integer
        Dim cc As Integer
        For c = 1 To Count
            For cc = 0 To margCha.Length - 1
                bs(bas) = Convert.ToByte(margCha(cc))
                bas += 1
            Next
        Next
    End Sub

    ''' <summary>
    ''' The top border has the same width as a row, TopLeft + TableWidth + Columns - 1 + TopRight.
    ''' colWid tracks the offset of the next column separator. For widths 3 and 4, positions 0 to 2
    ''' are Horizontal, position 3 is Tshape and positions 4 to 7 are Horizontal. The total of 10
    ''' bytes matches a row of Vertical, 3 characters, Vertical, 4 characters, Vertical.
    ''' </summary>
    Public Sub PrintTableTopBorder()
        bs(bas) = CharCons.TopLeft
        bas += 1
        Dim colWid As Integer = Tprop.ColumnWidth(0)
        Dim c As Integer, cc2 As Integer = 0
        For c = 0 To Tprop.TableWidth + Tprop.Columns - 2
            If c = colWid And cc2 <> Tprop.Columns - 1 Then
                bs(bas) = CharCons.Tshape
                bas += 1
                cc2 += 1
                colWid += Tprop.ColumnWidth(cc2) + 1
            Else
                bs(bas) = CharCons.Horizontal
                bas += 1
            End If
        Next
        bs(bas) = CharCons.TopRight
        bas += 1
    End Sub

    ''' <summary>
    ''' Every header cell uses the Alignment argument and is cut to its column width. When Bold is
    ''' set, each cell is wrapped in caps and medium-font control bytes, which are written only in
    ''' special mode. In Excel the header cell is made bold.
    ''' </summary>
    Public Sub PrintTableHeader(Optional ByVal Alignment As Align = Align.Centre, Optional ByVal Bold As Boolean = True)
        With Tprop

            bs(bas) = CharCons.Vertical
            bas += 1
            Dim cc As Integer
            For cc = 0 To .Columns - 1
                Dim str As String
                If Bold Then CapsLock = True : FontSize = DosFont.MediumFont
                If .Header(cc).Length > .ColumnWidth(cc) Then str = .Header(cc).Substring(0, .ColumnWidth(cc)) Else str = .Header(cc)
                If ExcelReq = True Then
                    XLCol = cc + 1
                    Excel.Cells(XLRow, XLCol).Font.Bold = True
                End If
                PrintString(str, .ColumnWidth(cc), Alignment)
                If Bold Then FontSize = DosFont.Normalfont : CapsLock = False
                bs(bas) = CharCons.Vertical
                bas += 1
            Next
        End With
    End Sub
    ''' <summary>
    ''' CloseTable uses the same separator positions as PrintTableTopBorder, with the bottom corner
    ''' and inverted-T bytes.
    ''' </summary>
    Public Sub CloseTable()
        bs(bas) = CharCons.BottomLeft
        bas += 1
        With Tprop
            Dim colWid As Integer = .ColumnWidth(0)
            Dim c As Integer, cc2 As Integer = 0
            For c = 0 To .TableWidth + .Columns - 2
                If c = colWid And cc2 <> .Columns - 1 Then
                    bs(bas) = CharCons.InvertedT
                    bas += 1
                    cc2 += 1
                    colWid += .ColumnWidth(cc2) + 1
                Else
                    bs(bas) = CharCons.Horizontal
                    bas += 1
                End If
            Next
            bs(bas) = CharCons.BottomRight
            bas += 1
        End With
    End Sub

    ''' <summary>
    ''' PrintItem first lays the row out in mat, a grid of printed lines by columns, and then writes
    ''' it one printed line at a time with a blank field where a cell has no text. Items needs at
    ''' least Columns entries, and a wrapped cell can use at most 1001 lines.
    ''' </summary>
    Public Sub PrintItem(ByVal Items() As String, Optional ByVal TabCount As Integer = -1)
        If ExcelReq = True Then
            ' The border style is applied to the entire Excel row at XLRow, not to single cells.
            Excel.Range(XLRow.ToString + ":" + XLRow.ToString).Borders.LineStyle = 1
        End If

        If TabCount = -1 Then TabCount = Me.LeftMargin
        Dim max As Integer = Items.Length
        Dim mat(1000, max) As String
        Dim maxRows As Long = 1
        Dim line As Integer = 1
        Dim wordWrap As Boolean = False
        With Tprop

            Dim cc As Integer
            For cc = 0 To .Columns - 1
                Dim item As String = Items(cc)
                line = 1
                ' A wrapped cell is split into chunks of ColumnWidth characters. For width 4,
                ' "ABCDEFGHIJ" becomes "ABCD", "EFGH" and "IJ" on three lines. maxRows ends at 2,
                ' and because wordWrap is True, noOR is 2.
                If .WordWrap(cc) Then
                    If item.Length > .ColumnWidth(cc) Then
                        wordWrap = True
                        While item.Length > .ColumnWidth(cc)
                            If line > maxRows Then maxRows += 1
                            mat(line - 1, cc) = item.Substring(0, .ColumnWidth(cc))
                            item = item.Substring(.ColumnWidth(cc), item.Length - .ColumnWidth(cc))
                            line += 1
                        End While
                        mat(line - 1, cc) = item
                    Else
                        mat(line - 1, cc) = item
                    End If
                Else
                    If item.Length > .ColumnWidth(cc) Then
                        mat(line - 1, cc) = item.Substring(0, .ColumnWidth(cc))
                    Else
                        mat(line - 1, cc) = item
                    End If
                End If
            Next
            Dim noOR As Long
            ' Without any wrapping noOR is 0, which gives one printed line. Text exactly twice the
            ' width, such as "ABCDEFGH" at width 4, leaves maxRows at 1 but still prints two lines
            ' because wordWrap is True.
            If wordWrap Then noOR = maxRows Else noOR = maxRows - 1
            For cc = 0 To noOR
                bs(bas) = CharCons.Vertical
                bas += 1
                Dim ccc As Integer
                For ccc = 0 To .Columns - 1
                    If mat(cc, ccc) Is Nothing Then
                        XLCol = ccc + 1
                        PrintString(" ", .ColumnWidth(ccc), .Alignment(ccc))
                    Else
                        XLCol = ccc + 1
                        PrintString(mat(cc, ccc), .ColumnWidth(ccc), .Alignment(ccc))
                    End If
                    bs(bas) = CharCons.Vertical
                    bas += 1
                Next
                ' Continuation lines go through NewLine, so a page break can fall inside a wrapped
                ' row, and the header is redrawn before the rest of the row.
                If cc <> noOR Then NewLine() : Tab(TabCount)
            Next

        End With
    End Sub
    ''' <summary>
    ''' This variant lays out rows like PrintItem, but writes Border at both outer edges and
    ''' Seperator between columns, and writes nothing to Excel.
    ''' </summary>
    Public Sub _PrintItem(ByVal Items() As String, ByVal Border As Byte, ByVal Seperator As Byte, Optional ByVal TabCount As Integer = -1)

        If TabCount = -1 Then TabCount = Me.LeftMargin
        Dim max As Integer = Items.Length
        Dim mat(1000, max) As String
        Dim maxRows As Long = 1
        Dim line As Integer = 1
        Dim wordWrap As Boolean = False
        With Tprop

            Dim cc As Integer
            For cc = 0 To .Columns - 1
                Dim item As String = Items(cc)
                line = 1
                If .WordWrap(cc) Then
                    If item.Length > .ColumnWidth(cc) Then
                        wordWrap = True
                        While item.Length > .ColumnWidth(cc)
                            If line > maxRows Then maxRows += 1
                            mat(line - 1, cc) = item.Substring(0, .ColumnWidth(cc))
                            item = item.Substring(.ColumnWidth(cc), item.Length - .ColumnWidth(cc))
                            line += 1
                        End While
                        mat(line - 1, cc) = item
                    Else
                        mat(line - 1, cc) = item
                    End If
                Else
                    If item.Length > .ColumnWidth(cc) Then
                        mat(line - 1, cc) = item.Substring(0, .ColumnWidth(cc))
                    Else
                        mat(line - 1, cc) = item
                    End If
                End If
            Next
            Dim noOR As Long
            If wordWrap Then noOR = maxRows Else noOR = maxRows - 1
            For cc = 0 To noOR
                bs(bas) = Border
                bas += 1
                Dim ccc As Integer
                For ccc = 0 To .Columns - 1
                    If mat(cc, ccc) Is Nothing Then
                        PrintString(" ", .ColumnWidth(ccc), .Alignment(ccc))
                    Else
                        PrintString(mat(cc, ccc), .ColumnWidth(ccc), .Alignment(ccc))
                    End If
                    If ccc = .Columns - 1 Then
                        bs(bas) = Border
                        bas += 1
                    Else
                        bs(bas) = Seperator
                        bas += 1
                    End If
                Next
                If cc <> noOR Then NewLine() : Tab(TabCount)
            Next

        End With
    End Sub
    ''' <summary>
    ''' AddWatch takes a 1-based column number, so AddWatch(2) watches Items index 1.
    ''' </summary>
    Public Sub AddWatch(ByVal col As Integer)
        WatchCol = col
    End Sub
    ''' <summary>
    ''' This variant prints the row without rules, writing byte 32 wherever PrintItem writes
    ''' Vertical.
    ''' </summary>
    Public Sub _PrintItem(ByVal Items() As String, Optional ByVal TabCount As Integer = -1)

        If TabCount = -1 Then TabCount = Me.LeftMargin
        Dim max As Integer = Items.Length
        Dim mat(1000, max) As String
        Dim maxRows As Long = 1
        Dim line As Integer = 1
        Dim wordWrap As Boolean = False
        With Tprop

            Dim cc As Integer
            For cc = 0 To .Columns - 1
                Dim item As String = Items(cc)
                line = 1
                If .WordWrap(cc) Then
                    If item.Length > .ColumnWidth(cc) Then
                        wordWrap = True
                        While item.Length > .ColumnWidth(cc)
                            If line > maxRows Then maxRows += 1
                            mat(line - 1, cc) = item.Substring(0, .ColumnWidth(cc))
                            item = item.Substring(.ColumnWidth(cc), item.Length - .ColumnWidth(cc))
                            line += 1
                        End While
                        mat(line - 1, cc) = item
                    Else
                        mat(line - 1, cc) = item
                    End If
                Else
                    If item.Length > .ColumnWidth(cc) Then
                        mat(line - 1, cc) = item.Substring(0, .ColumnWidth(cc))
                    Else
                        mat(line - 1, cc) = item
                    End If
                End If
            Next
            Dim noOR As Long
            If wordWrap Then noOR = maxRows Else noOR = maxRows - 1
            For cc = 0 To noOR
                bs(bas) = 32
                bas += 1
                Dim ccc As Integer
                For ccc = 0 To .Columns - 1
                    If mat(cc, ccc) Is Nothing Then
                        PrintString(" ", .ColumnWidth(ccc), .Alignment(ccc))
                    Else
                        PrintString(mat(cc, ccc), .ColumnWidth(ccc), .Alignment(ccc))
                    End If
                    bs(bas) = 32
                    bas += 1
                Next
                If cc <> noOR Then NewLine() : Tab(TabCount)
            Next

        End With
    End Sub
    ''' <summary>
    ''' The separator under the header uses LeftT and RightT at the ends and Plus at each column
    ''' boundary, placed as in PrintTableTopBorder.
    ''' </summary>
    Public Sub PrintTableClosingHeader()
        bs(bas) = CharCons.LeftT
        bas += 1
        Dim colWid As Integer = Tprop.ColumnWidth(0)
        Dim c As Integer, cc2 As Integer = 0
        For c = 0 To Tprop.TableWidth + Tprop.Columns - 2
            If c = colWid And cc2 <> Tprop.Columns - 1 Then
                bs(bas) = CharCons.Plus
                bas += 1
                cc2 += 1
                colWid += Tprop.ColumnWidth(cc2) + 1
            Else
                bs(bas) = CharCons.Horizontal
                bas += 1
            End If
        Next
        bs(bas) = CharCons.RightT
        bas += 1
    End Sub
    ''' <summary>
    ''' DrawLine swaps the default byte 45 for 196 in special mode, which matches
    ''' CharCons.Horizontal in both modes. Any other byte is written exactly as given.
    ''' </summary>
    Public Sub DrawLine(ByVal Length As Integer, Optional ByVal CHR As Byte = 45)
        If CHR = 45 Then
            If SplPrint = True Then CHR = 196
        End If
        Dim c As Integer
        For c = 1 To Length
            bs(bas) = CHR
            bas += 1
        Next
    End Sub
    ''' <summary>
    ''' ReDim Preserve bs(bas) keeps indexes 0 to bas, so bas + 1 bytes are written. The buffer then
    ''' stays that size, and any later append past it throws.
    ''' </summary>
    Private Sub TestPrint(Optional ByVal Print As Boolean = False)
        Try
            Dim fs As New FileStream("C:\Output.txt", FileMode.Create)
            Dim bw As New BinaryWriter(fs)
            ReDim Preserve bs(bas)
            bw.Write(bs)
            bw.Close()
            If Print Then
                Shell("C:\Print.bat", AppWinStyle.MinimizedFocus)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' These are fixed staging locations. SendToPrinter always writes DosStagingFile and runs
    ''' PrintFile, creating PrintFile when it is missing.
    ''' </summary>
    Private PrintFile As String = "c:\PrintDoc\Print.Bat"
    Private DosStagingFile As String = ("C:\PrintDoc\OutPut.txt")
    Private WinStagingFile As String = ("C:\rtffile.Doc")
    Private ExcelStagingFile As String = "C:\ExcelReport.xls"
    Dim a As Integer
    ''' <summary>
    ''' SendToPrinter writes the buffer to DosStagingFile and then runs the print batch once for
    ''' each copy. If the batch is missing, it is first written with a command that types the
    ''' staging file to the Prn device. Any error is shown in a message box and stops the rest of
    ''' the call.
    ''' </summary>
    Public Sub SendToPrinter(Optional ByVal Copies As Integer = 1, Optional ByVal FileName As String = "")
        If FileName = "" Then FileName = DosStagingFile
        Dim a As Integer
        Try

            If Not Directory.Exists("C:\PrintDoc") Then
                Directory.CreateDirectory("C:\PrintDoc")
            End If
            Dim fs As New FileStream(DosStagingFile, FileMode.Create)
            ' FileMode...
            ' Create: If the file exists it overrides else creates the file
            ' Open: Opens the file. If file doesnt exists raises a Exception.
            ' OpenOrCreate: If a file exists opens it, else creates. 
            ' Append: Ensures that write operations occur at the end of the file


            Dim bw As New BinaryWriter(fs)
            ' This keeps bas + 1 bytes, as in TestPrint, and shrinks the buffer for later writes.
            ReDim Preserve bs(bas)
            bw.Write(bs)
            bw.Close()

            If File.Exists(PrintFile) Then
                For a = 1 To Copies
                    Shell(PrintFile, vbMinimizedFocus)
                Next
            Else
                fs = New FileStream(PrintFile, FileMode.Create)
                Dim sw As New StreamWriter(fs)
                sw.WriteLine("@ECHO OFF")
                sw.WriteLine("Type " + DosStagingFile + " > Prn")
                sw.Close()
                fs.Close()
                For a = 1 To Copies
                    System.Diagnostics.Process.Start(PrintFile)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Proc As New Process
    ''' <summary>
    ''' With ShowAgain False, ExportToExcel autofits the current region, saves the workbook to
    ''' ExcelStagingFile, closes it, and opens the saved file. With True, it closes every workbook
    ''' without saving, quits Excel, clears the references and opens the saved file again. Nothing
    ''' happens when Excel export is off.
    ''' </summary>
    Public Sub ExportToExcel(ByVal ShowAgain As Boolean)
        If ExcelReq Then
            Dim xlb As Integer
            If ShowAgain Then
                Proc.Close()
                For xlb = 1 To Excel.Workbooks.Count
                    Excel.Workbooks(xlb).Close(False)
                Next
                Excel.Application.Quit()
                WSHT = Nothing
                Excel = Nothing
                Proc = New Process()
                System.Diagnostics.Process.Start(ExcelStagingFile)
            Else
                With Excel

                    .Selection.CurrentRegion.Columns.AutoFit()
                    .Selection.CurrentRegion.Rows.AutoFit()
                    .ActiveWorkbook.SaveAs(ExcelStagingFile)
                    .ActiveWorkbook.Close()
                End With
                MessageBox.Show("File exported sucessfully.", "Exporting done", MessageBoxButtons.OK, MessageBoxIcon.Information)
                System.Diagnostics.Process.Start(ExcelStagingFile)

            End If
        Else

        End If
    End Sub


    Public CanPrintPageHeader As Boolean
    ''' <summary>
    ''' PrintPageHeader writes the top-margin feeds and then subtracts them from currentLine, so
    ''' they do not count toward PageHeight. On the first page PrinterStartLineFeed is taken off the
    ''' margin. Because the subtraction happens even when no feed was written, TopMargin 0 with
    ''' PrinterStartLineFeed 1 adds 1 to currentLine.
    ''' </summary>
    Public Sub PrintPageHeader(Optional ByVal FirstTime As Boolean = False)
        If FirstTime Then
            If Me.TopMargin - PrinterStartLineFeed > 0 Then NewLine(Me.TopMargin - PrinterStartLineFeed)
            Me.currentLine = Me.currentLine - (Me.TopMargin - PrinterStartLineFeed)
        Else
            NewLine(TopMargin)
            Me.currentLine = Me.currentLine - Me.TopMargin
        End If
        Tab(LeftMargin)
        Dim nPageWidth As Integer
        ' With PageWidth 75, the header is centred in 63 characters and "Page NO: n" is
        ' right-aligned in 15 characters, giving 78 in total. Without header text the page number
        ' is right-aligned in 78 characters. When neither flag is set, only the indent is written.
        If AllowPageNo And CanPrintPageHeader Then
            If PageHeader IsNot Nothing Then
                PrintString(Me.PageHeader, PageWidth - 12, Align.Centre)
                nPageWidth = 0
            Else
                nPageWidth = PageWidth - 12
            End If
            FontSize = DosFont.Normalfont
            PrintString("Page NO: " + CurrentPage.ToString(), nPageWidth + 15, Align.Right)
        ElseIf AllowPageNo And Not CanPrintPageHeader Then
            FontSize = DosFont.Normalfont
            PrintString("Page NO: " + CurrentPage.ToString(), PageWidth - 12 + 15, Align.Right)
        ElseIf Not AllowPageNo And CanPrintPageHeader Then
            FontSize = DosFont.Normalfont
            PrintString(Me.PageHeader, PageWidth, Align.Centre)
        End If
    End Sub
    Public Sub EndPage()
        If Me.IsPrintingTable = True Then
            bs(bas) = 10
            bas += 1
            Me.Tab(LeftMargin)
            CloseTable()
            For co As Integer = Me.currentLine To Me.PageHeight + Me.BottomMargin
                bs(bas) = 10
                bas += 1
            Next
            Me.CurrentPage = Me.CurrentPage + 1
            Me.currentLine = 1
            NewLine()
            Me.Tab(LeftMargin)
            PrintTableTopBorder()
            bs(bas) = 10
            bas += 1
            Me.Tab(LeftMargin)
            PrintTableHeader(, Tprop.BoldTableHeader)
            bs(bas) = 10
            bas += 1
            Me.Tab(LeftMargin)
            PrintTableClosingHeader()
            Me.currentLine = Me.currentLine + 2
        Else
            For co As Integer = Me.currentLine To Me.PageHeight + Me.BottomMargin
                bs(bas) = 10
                bas += 1
            Next
            Me.CurrentPage = Me.CurrentPage + 1
            Me.currentLine = 1
        End If
    End Sub
    Public Event AfterPageBreak()
    ''' <summary>
    ''' NewLine calls PageBreak at its limits. Inside a table, PageBreak closes the box, optionally
    ''' prints the page summary for rows FromRow to ToRow plus a rule, and moves FromRow past ToRow.
    ''' The raw feeds it writes, 3 with a summary and 1 without, are added to currentLine by hand.
    ''' It then feeds to the page end, starts the next page, and reprints the page header and table
    ''' header. PageHeight must be large enough that this header block stays below NewLine's limit,
    ''' otherwise NewLine calls PageBreak again.
    ''' </summary>
    Public Sub PageBreak()
        If IsPrintingTable = True Then
            bs(bas) = 10
            bas += 1
            Me.Tab(LeftMargin)
            CloseTable()
            If PageSummaryRequired Then
                bs(bas) = 10
                bas += 1
                Me.Tab(LeftMargin)
                ' Passing ToRow + 1 as the exclusive end makes InsertPageSummary include ToRow
                ' itself.
                InsertPageSummary(FromRow, ToRow + 1, Align.Right, True, PageSummaryCaption, PageSummaryCaptionPos)
                bs(bas) = 10
                bas += 1
                Me.Tab(LeftMargin)
                DrawLine(Tprop.TableWidth + Tprop.Columns)
                FromRow = ToRow + 1
                Me.currentLine = Me.currentLine + 3
            Else
                Me.currentLine += 1
            End If
            For co As Integer = Me.currentLine To Me.PageHeight + Me.BottomMargin
                bs(bas) = 10
                bas += 1
            Next
            Me.CurrentPage = Me.CurrentPage + 1
            Me.currentLine = 1
            PrintPageHeader()
            RaiseEvent AfterPageBreak()
            NewLine()
            Me.Tab(LeftMargin)
            PrintTableTopBorder()
            bs(bas) = 10
            bas += 1
            Me.Tab(LeftMargin)
            PrintTableHeader(, Tprop.BoldTableHeader)
            bs(bas) = 10
            bas += 1
            Me.Tab(LeftMargin)
            PrintTableClosingHeader()
            Me.currentLine = Me.currentLine + 2
        Else
            For co As Integer = Me.currentLine To Me.PageHeight + Me.BottomMargin
                bs(bas) = 10
                bas += 1
            Next
            Me.CurrentPage = Me.CurrentPage + 1
            Me.currentLine = 1
            PrintPageHeader()
            RaiseEvent AfterPageBreak()
        End If
    End Sub
    ''' <summary>
    ''' SendToFile writes the buffer to FileName, or to DosStagingFile when FileName is empty. It
    ''' keeps bas + 1 bytes like SendToPrinter, and errors are shown in a message box.
    ''' </summary>
    Public Sub SendToFile(Optional ByVal FileName As String = "")
        If FileName = "" Then FileName = DosStagingFile
        If ExcelReq Then
            Excel.Cells.Font.Name = "asdfasd"
        End If
        Try
            Dim fs As New FileStream(FileName, FileMode.Create)
            Dim bw As New BinaryWriter(fs)
            ReDim Preserve bs(bas)
            bw.Write(bs)
            bw.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' When Excel export is on, PrintString stores the untrimmed text in the current cell.
    ''' Date-like text sets the column format and stores a converted date, and any failure falls
    ''' back to the plain text. The printed copy is then cut or padded to Len, where Len 0 means the
    ''' text's own length. Only the first character of PAD is used for padding.
    ''' </summary>
    Public Sub PrintString(ByVal Text As String, Optional ByVal Len As Integer = 0, Optional ByVal Alignment As Align = Align.Left, Optional ByVal PAD As String = " ")
        If ExcelReq = True Then
            Try
                If IsNumeric(Text) Then
                    Excel.Cells(XLRow, XLCol).Value = Text
                ElseIf IsDate(Text) Then
                    Try
                        WSHT.Columns(XLCol).columnwidth = 10
                        WSHT.Columns(XLCol).numberformat = "dd/mm/yyyy"
                        WSHT.Cells(XLRow, XLCol).value = CDate(Text)
                    Catch ex As Exception
                        Excel.Cells(XLRow, XLCol).Value = Text
                    End Try
                Else
                    Excel.Cells(XLRow, XLCol).Value = Text
                End If
            Catch ex As Exception
                Excel.Cells(XLRow, XLCol).Value = Text
            End Try
        End If
        If Len <= 0 Then Len = Text.Length
        If Text.Length > Len Then Text = Text.Substring(0, Len)
        If Text.Length < Len Then
            If Alignment = Align.Left Then
                Text = Text.PadRight(Len, PAD)
            ElseIf Alignment = Align.Right Then
                Text = Text.PadLeft(Len, PAD)
            ElseIf Alignment = Align.Centre And Text.Length < Len Then
                Dim c2, xi As Integer
                c2 = Len - Text.Length
                If ((c2 Mod 2) = 0) Then
                    xi = 0
                Else
                    xi = 1
                End If
                If (c2 > 2) Then
                    c2 = c2 \ 2
                    xi = xi + c2
                    Text = Text.PadLeft(c2 + Text.Length, PAD)
                    Text = Text.PadRight(xi + Text.Length, PAD)
                Else
                    Text = Text.PadRight(c2 + Text.Length, PAD)
                End If


            End If
        End If
        Dim str() As Char = Text.ToCharArray
        Dim c As Integer
        For c = 0 To str.Length - 1
            bs(bas) = Convert.ToByte(str(c))
            bas += 1
        Next
    End Sub
    ''' <summary>
    ''' Outside special mode, PrintHeader just centres the text across PageWidth. In special mode it
    ''' switches to the large font and caps, halves the field length, pads the text, and then
    ''' restores the previous font and caps state.
    ''' </summary>
    Public Sub PrintHeader(ByVal Text As String, Optional ByVal Len As Integer = 0, Optional ByVal Alignment As Align = Align.Centre, Optional ByVal PAD As String = " ")
        If ExcelReq = True Then
            Excel.Cells(XLRow, XLCol).Value = Text
        End If
        If Not SplPrint Then PrintString(Text, PageWidth, Align.Centre) : Exit Sub
        Dim tcs As DosFont = FontSize
        Dim cal As Boolean = CapsLock
        If FontSize <> DosFont.LargeFont Then FontSize = DosFont.LargeFont
        If Not cal Then CapsLock = True
        Dim ModLen As Boolean = False
        Dim sLen As Integer = Text.Length
        ' Len 0 becomes PageWidth \ 2, so 75 becomes 37, and an explicit 40 becomes 20. Padding is
        ' based on the original length sLen, so text that was cut is not padded again.
        If Len <= 0 Then Len = PageWidth \ 2 Else Len \= 2
        If Len Mod 2 <> 0 Then ModLen = True
        If sLen > Len Then
            Text = Text.Substring(0, Len)
        End If
        If sLen < Len Then
            If Alignment = Align.Left Then
                Text = Text.PadRight(Len, PAD)
            ElseIf Alignment = Align.Right Then
                Text = Text.PadLeft(Len, PAD)
            ElseIf Alignment = Align.Centre And sLen < Len Then
                Dim c2, xi As Integer
                c2 = Len - sLen
                If ((c2 Mod 2) = 0) Then
                    xi = 0
                Else
                    xi = 1
                End If
                If (c2 > 2) Then
                    c2 = c2 \ 2
                    xi = xi + c2
                    Text = Text.PadLeft(c2 + sLen, PAD)
                    Text = Text.PadRight(xi + Text.Length, PAD)
                Else
                    Text = Text.PadLeft(c2 + sLen, PAD)
                End If
            End If
        End If
        Dim str() As Char = Text.ToCharArray
        Dim c As Integer
        For c = 0 To str.Length - 1
            bs(bas) = Convert.ToByte(str(c))
            bas += 1
        Next
        If tcs <> DosFont.LargeFont Then FontSize = tcs
        If Not cal Then CapsLock = False
    End Sub
    ''' <summary>
    ''' AddStirng appends text as bytes with no padding, no Excel cell and no change to the
    ''' counters. Characters above 255 throw OverflowException.
    ''' </summary>
    Public Sub AddStirng(ByVal Text As String)
        Dim str() As Char = Text.ToCharArray
        Dim c As Integer
        For c = 0 To str.Length - 1
            bs(bas) = Convert.ToByte(str(c))
            bas += 1
        Next
    End Sub

    ''' <summary>
    ''' DisplayReport converts the buffer, kept to bas + 1 bytes, into WinStagingFile, loads that
    ''' file into the form's RTB1, and shows the form modally with the copy count. Printing from the
    ''' form comes back through Report_Print.
    ''' </summary>
    Public Sub DisplayReport(Optional ByVal Copies As Integer = 1)
        Dim WP As New WIndowsPrint
        ReDim Preserve bs(bas)
        WP.ConvetToRTF(bs, WinStagingFile)

        frmReport.FilePath = WinStagingFile
        Report.RTB1.LoadFile(WinStagingFile)
        Report.tbnoc.Text = Copies
        Report.ShowDialog()
        Reopen = Report.Reopen
        Report.Reopen = False
    End Sub
    ''' <summary>
    ''' GetBytes keeps exactly bas bytes, indexes 0 to bas - 1, and returns the buffer field itself.
    ''' With bas 0 it returns an empty array.
    ''' </summary>
    Public Function GetBytes() As Byte()
        ReDim Preserve bs(bas - 1)
        Return bs
    End Function
    ''' <summary>
    ''' Array Containing the Width of each column as an integer 
    ''' </summary>
    ''' <remarks></remarks>
    Default Public Property ColumnWidth(ByVal Index As Integer) As Integer
        Get
            Return Tprop.ColumnWidth(Index)
        End Get
        Set(ByVal Value As Integer)
            ' Setting a width adds up TableWidth again over the first Columns entries. For
            ' example, widths 10, 10 and 5 give 25.
            Tprop.ColumnWidth(Index) = Value
            Tprop.TableWidth = 0
            Dim cc As Integer
            For cc = 0 To Tprop.Columns - 1
                Tprop.TableWidth += Tprop.ColumnWidth(cc)
            Next
        End Set
    End Property
    Public Property ColumnAlignment(ByVal Index As Integer) As Align
        Get
            ' This indexes the live array, so the index must be below its length, which is Columns
            ' + 1 slots after the resizing routines.
            Return Tprop.Alignment(Index)
        End Get
        Set(ByVal Value As Align)
            Tprop.Alignment(Index) = Value
        End Set
    End Property
    Public Property ColumnWrap(ByVal Index As Integer) As Boolean
        Get
            ' Word wrap is read per column by PrintItem and both _PrintItem variants.
            Return Tprop.WordWrap(Index)
        End Get
        Set(ByVal Value As Boolean)
            Tprop.WordWrap(Index) = Value
        End Set
    End Property
    Public Property ColumnHeader(ByVal index As Integer) As String
        Get
            ' Headers longer than the column width are cut by PrintTableHeader.
            Return Tprop.Header(index)
        End Get
        Set(ByVal Value As String)
            Tprop.Header(index) = Value
        End Set
    End Property

    ''' <summary>
    ''' In special mode FontSize writes byte 27 followed by the member's value and records the new
    ''' font. Outside special mode nothing is written and the recorded font is left unchanged.
    ''' </summary>
    Public Property FontSize() As DosFont
        Get
            Return CurrFont
        End Get
        Set(ByVal Value As DosFont)
            If SplPrint Then
                Select Case Value
                    Case DosFont.LargeFont
                        bs(bas) = 27
                        bas += 1
                        bs(bas) = 14
                        bas += 1
                    Case DosFont.MediumFont
                        bs(bas) = 27
                        bas += 1
                        bs(bas) = 27
                        bas += 1
                    Case DosFont.Normalfont
                        bs(bas) = 27
                        bas += 1
                        bs(bas) = 18
                        bas += 1
                End Select
                CurrFont = Value
            End If
        End Set
    End Property

    Public Property CapsLock() As Boolean
        Get
            Return IsCapsLock
        End Get
        Set(ByVal Value As Boolean)
            ' The control bytes are written only in special mode, but the state is always stored
            ' so that PrintHeader can restore it.
            If SplPrint = True Then
                If Value Then
                    bs(bas) = 27
                    bas += 1
                    bs(bas) = 69
                    bas += 1
                Else
                    bs(bas) = 27
                    bas += 1
                    bs(bas) = 70
                    bas += 1
                End If
            End If
            IsCapsLock = Value
        End Set
    End Property
    Public Property Condensed() As Boolean
        Get
            Return IsCondensed
        End Get
        Set(ByVal Value As Boolean)
            ' Condensed writes one byte, 15 or 18, whatever the special mode setting.
            If Value Then
                bs(bas) = 15
                bas += 1
            Else
                bs(bas) = 18
                bas += 1
            End If
            IsCondensed = Value
        End Set
    End Property
    Public Property CurrentTable() As TableProperties
        Get
            ' The getter returns the live Tprop, so changes made through it apply at once but do
            ' not add up TableWidth again.
            Return Tprop
        End Get
        Set(ByVal Value As TableProperties)
            ' The assigned object becomes the table settings, and its TableWidth is recalculated
            ' from its first Columns widths.
            Tprop = Value
            Tprop.TableWidth = 0
            Dim cc As Integer
            For cc = 0 To Tprop.Columns - 1
                Tprop.TableWidth += Tprop.ColumnWidth(cc)
            Next
        End Set
    End Property

    Public Property TableAlignment() As Align()
        Get
            ' The array is used as given with no resizing, so it needs an entry for every column.
            Return Tprop.Alignment
        End Get
        Set(ByVal Value() As Align)
            Tprop.Alignment = Value
        End Set
    End Property

    Public Property TableWordWrap() As Boolean()
        Get
            ' The same applies here: the array is used as given and needs an entry for every
            ' column.
            Return Tprop.WordWrap
        End Get
        Set(ByVal Value() As Boolean)
            Tprop.WordWrap = Value
        End Set
    End Property

    Public Property AllowPageNo() As Boolean
        Get
            ' CanPrintPageno is read only by PrintPageHeader.
            Return CanPrintPageno
        End Get
        Set(ByVal Value As Boolean)
            CanPrintPageno = Value
        End Set
    End Property

    ' Set: MasterTable
    ' Comment: 
    ' Part of set used for sub-totals and grouping functionalities.
    ' Print Initially the whole table. No calculations are done here.
    ' Master Table must be the complete table and printed with all the detail lines
    ' Group and sub-total by fields are to be specified using THE Tprop.SubTotalField Property.
    Public Property MasterTable() As DataTable
        Get
            ' The getter hands back the DataTable that PrintTable compares for grouping.
            Return Tprop.MasterTable
        End Get
        Set(ByVal Value As DataTable)
            Tprop.MasterTable = Value
        End Set
    End Property

    Public Property Table() As DataTable
        Get
            Return Tprop.Table
        End Get
        Set(ByVal Value As DataTable)
            ' A non-null table resets every column to its column-name header, width 10, left
            ' alignment, no wrap and unformatted numbers. Nothing is printed here, and Nothing is
            ' simply stored.
            Tprop.Table = Value
            If Not Tprop.Table Is Nothing Then
                Tprop.Columns = Tprop.Table.Columns.Count
                ReDim Tprop.Header(Tprop.Table.Columns.Count)
                Dim cc As Integer
                For cc = 0 To Tprop.Table.Columns.Count - 1
                    Tprop.Header(cc) = Tprop.Table.Columns(cc).ColumnName
                Next
                ReDim Tprop.WordWrap(Tprop.Columns)
                ReDim Tprop.ColumnWidth(Tprop.Columns)
                ReDim Tprop.Alignment(Tprop.Columns)
                ReDim Tprop.DecimalDigits(Tprop.Columns)
                AllColumnWidth = 10
                AllColumnAlignment = Align.Left
                AllColumnDecimalDigits = -1
            End If
        End Set
    End Property

    Public WriteOnly Property AllColumnWidth() As Integer
        Set(ByVal Value As Integer)
            ' For example, 6 columns of 12 give a TableWidth of 72, leaving out the separators
            ' that the border routines add.
            ReDim Tprop.ColumnWidth(Tprop.Columns)
            Dim cc As Integer
            For cc = 0 To Tprop.Columns - 1
                Tprop.ColumnWidth(cc) = Value
            Next
            Tprop.TableWidth = Value * Tprop.Columns
        End Set
    End Property

    Public WriteOnly Property AllColumnAlignment() As Align
        Set(ByVal Value As Align)
            ' Every alignment slot is recreated and the first Columns are set to the value.
            ReDim Tprop.Alignment(Tprop.Columns)
            Dim cc As Integer
            For cc = 0 To Tprop.Columns - 1
                Tprop.Alignment(cc) = Value
            Next
        End Set
    End Property

    Public WriteOnly Property AllColumnWrap() As Boolean
        Set(ByVal Value As Boolean)
            ' Every wrap slot is recreated and the first Columns are set to the value.
            ReDim Tprop.WordWrap(Tprop.Columns)
            Dim cc As Integer
            For cc = 0 To Tprop.Columns - 1
                Tprop.WordWrap(cc) = Value
            Next
        End Set
    End Property
    Public WriteOnly Property AllColumnHEADER() As String
        Set(ByVal Value As String)
            ' Every header slot is recreated and the first Columns are given the same text.
            ReDim Tprop.Header(Tprop.Columns)
            Dim cc As Integer
            For cc = 0 To Tprop.Columns - 1
                Tprop.Header(cc) = Value
            Next
        End Set
    End Property

    Public Property ColumnDecimalDigits(ByVal Index As Integer) As Integer
        Get
            ' -1 means no decimal formatting for that column.
            Return Tprop.DecimalDigits(Index)
        End Get
        Set(ByVal Value As Integer)
            Tprop.DecimalDigits(Index) = Value
        End Set
    End Property
    Public WriteOnly Property AllColumnDecimalDigits() As Integer
        Set(ByVal Value As Integer)
            ' The array is not resized here, so it must already have at least Columns slots.
            Dim cc As Integer
            For cc = 0 To Tprop.Columns - 1
                Tprop.DecimalDigits(cc) = Value
            Next
        End Set
    End Property

    Public Property SupressDuplicateRows() As Integer()
        Get
            ' sdr holds the zero-based column indexes whose repeated values are blanked before
            ' printing.
            Return sdr
        End Get
        Set(ByVal Value() As Integer)
            sdr = Value
        End Set
    End Property
    ''' <summary>
    ''' For each listed column, SupressDuplicates walks the rows and replaces a cell with " " when
    ''' it matches the last value kept, so A, A, A, B prints as A, blank, blank, B. The table is
    ''' changed in place, and because Val(" ") is 0, blanked cells add nothing to later summaries.
    ''' </summary>
    Private Sub SupressDuplicates(ByRef dt As DataTable)
        If sdr Is Nothing Then Exit Sub
        Dim ValCheck As String, cc, rc As Integer, cRow As DataRow
        For cc = 0 To sdr.Length - 1
            ValCheck = " "
            For rc = 0 To dt.Rows.Count - 1
                cRow = dt.Rows(rc)
                If ValCheck = cRow.Item(sdr(cc)) Then cRow.Item(sdr(cc)) = " " Else _
                ValCheck = cRow.Item(sdr(cc))
                cRow = Nothing
            Next
        Next
    End Sub

    ''' <summary>
    ''' FormatValues rewrites each non-blank cell in a column whose DecimalDigits is not -1 as a
    ''' number with that many decimals. For 2 digits, "7.5" becomes "7.50". Val reads only the
    ''' leading number, so "1,234" becomes "1.00" and "abc" becomes "0.00". DecimalDigits must have
    ''' an entry for every column of dt.
    ''' </summary>
    Public Sub FormatValues(ByRef dt As DataTable)
        Dim rc, cc As Integer, cRow As DataRow
        If SlnoRequired Then
            For rc = 0 To dt.Rows.Count - 1
                cRow = dt.Rows(rc)
                ' Column 0 becomes the 1-based row number before formatting, which replaces
                ' whatever the column held.
                cRow.Item(0) = rc + 1
                For cc = 0 To dt.Columns.Count - 1
                    If Tprop.DecimalDigits(cc) <> -1 Then If Trim(cRow.Item(cc)) <> "" Then cRow.Item(cc) = _
                    Format(Val(cRow.Item(cc)), "#0." + New String("0", Tprop.DecimalDigits(cc)))
                Next
                cRow = Nothing
            Next
        Else
            For rc = 0 To dt.Rows.Count - 1
                cRow = dt.Rows(rc)
                For cc = 0 To dt.Columns.Count - 1
                    If Tprop.DecimalDigits(cc) <> -1 Then If Trim(cRow.Item(cc)) <> "" Then cRow.Item(cc) = _
                    Format(Val(cRow.Item(cc)), "#0." + New String("0", Tprop.DecimalDigits(cc)))
                Next
                cRow = Nothing
            Next
        End If
    End Sub

    Public Property SummaryFields() As Integer()
        Get
            ' The getter returns the live array.
            Return Tprop.SummaryFields
        End Get
        Set(ByVal Value() As Integer)
            Tprop.SummaryFields = Value
        End Set
    End Property


    Public WriteOnly Property SummaryFieldsAsString() As String
        Set(ByVal Value As String)
            ' The list is split on commas, and Val skips spaces, so "2, 4,5" gives 2, 4 and 5. An
            ' empty string gives one field, 0.
            Dim sstr As String = Value, fdat() As String, cc As Integer
            fdat = sstr.Split(",")
            ReDim Tprop.SummaryFields(fdat.Length - 1)
            For cc = 0 To fdat.Length - 1
                Tprop.SummaryFields(cc) = Val(fdat(cc))
            Next
        End Set
    End Property


    ''' <summary>
    ''' BeforePrintTableHeader is raised after the line feed ahead of the top border, and
    ''' AfterPrintTableHeader after the header separator.
    ''' </summary>
    Public Event BeforePrintTableHeader()
    Public Event AfterPrintTableHeader()
    ''' <summary>
    ''' NextRecord is raised only by the optional-table PrintTable overload, once per row, and
    ''' AfterSubTotal after each subtotal row.
    ''' </summary>
    Public Event NextRecord()
    Public Event AfterSubTotal()

    ''' <summary>
    ''' InsertSubSummary adds up the summary columns over Table rows FromRow to ToRow inclusive,
    ''' using Val, and leaves other cells blank. The caption goes in front of the sum in column
    ''' DispPos. For example, "Total: " at column 1 with a sum of 250 prints "Total: 250", cut to
    ''' the column width. A rule across the table follows. Bold is forced off outside special mode.
    ''' </summary>
    Public Sub InsertSubSummary(ByVal FromRow As Long, ByVal ToRow As Long, Optional ByVal Alignment As Align = Align.Right, Optional ByVal Bold As Boolean = True, Optional ByVal DisplayName As String = "", Optional ByVal DispPos As Integer = 0)
        If SplPrint = False Then Bold = False
        ' Without summary fields no subtotal is printed.
        If Tprop.SummaryFields Is Nothing Then Exit Sub
        With Tprop
            bs(bas) = CharCons.Vertical
            bas += 1
            Dim cc As Integer, IsPresent As Boolean, rr As Integer, TotSum As Double, Assig As String
            For cc = 0 To .Columns - 1
                If Bold = True Then CapsLock = True : FontSize = DosFont.MediumFont
                IsPresent = False
                For rr = 0 To Tprop.SummaryFields.Length - 1
                    If Tprop.SummaryFields(rr) = cc Then IsPresent = True
                Next
                TotSum = 0
                If IsPresent Then
                    For rr = FromRow To ToRow
                        TotSum += Val(Tprop.Table.Rows(rr).Item(cc))
                    Next
                    If ColumnDecimalDigits(cc) <> -1 Then
                        Assig = Format(TotSum, "#0." + New String("0", Tprop.DecimalDigits(cc)))
                    Else
                        Assig = TotSum.ToString
                    End If
                Else
                    Assig = " "
                End If
                XLCol = cc + 1
                If ExcelReq = True Then Excel.Rows(XLRow).Font.Bold = True
                If DispPos = cc Then Assig = DisplayName + "" + Assig
                PrintString(Assig, .ColumnWidth(cc), Alignment)
                If Bold Then FontSize = DosFont.Normalfont : CapsLock = False
                bs(bas) = CharCons.Vertical
                bas += 1
            Next
            NewLine()
            DrawMargin(LeftMargin)
            DrawLine(Tprop.TableWidth + Tprop.Columns)
        End With
    End Sub


    ''' <summary>
    ''' InsertPageSummary works like InsertSubSummary, but ToRow is exclusive and no rule is drawn,
    ''' because PageBreak draws the rule after it.
    ''' </summary>
    Public Sub InsertPageSummary(ByVal FromRow As Long, ByVal ToRow As Long, Optional ByVal Alignment As Align = Align.Right, Optional ByVal Bold As Boolean = True, Optional ByVal DisplayName As String = "", Optional ByVal DispPos As Integer = 0)
        If Tprop.SummaryFields Is Nothing Then Exit Sub
        With Tprop
            bs(bas) = CharCons.Vertical
            bas += 1
            Dim cc As Integer, IsPresent As Boolean, rr As Integer, TotSum As Double, Assig As String
            For cc = 0 To .Columns - 1
                If Bold = True Then CapsLock = True : FontSize = DosFont.MediumFont
                IsPresent = False
                For rr = 0 To Tprop.SummaryFields.Length - 1
                    If Tprop.SummaryFields(rr) = cc Then IsPresent = True
                Next
                TotSum = 0
                If IsPresent Then
                    For rr = FromRow To ToRow - 1
                        TotSum += Val(Tprop.Table.Rows(rr).Item(cc))
                    Next
                    If ColumnDecimalDigits(cc) <> -1 Then
                        Assig = Format(TotSum, "#0." + New String("0", Tprop.DecimalDigits(cc)))
                    Else
                        Assig = TotSum.ToString
                    End If
                Else
                    Assig = " "
                End If
                XLCol = cc + 1
                If ExcelReq = True Then Excel.Rows(XLRow).Font.Bold = True
                If DispPos = cc Then Assig = DisplayName + "" + Assig
                PrintString(Assig, .ColumnWidth(cc), Alignment)
                If Bold Then FontSize = DosFont.Normalfont : CapsLock = False
                bs(bas) = CharCons.Vertical
                bas += 1
            Next
        End With
    End Sub

    ''' <summary>
    ''' InsertSummary prints the grand total over every Table row. The indent is written even when
    ''' it returns early. With CheckWatch set and a watch active, it prints nothing once WatchChange
    ''' is True.
    ''' </summary>
    Public Sub InsertSummary(Optional ByVal Alignment As Align = Align.Right, Optional ByVal Bold As Boolean = True, Optional ByVal DisplayName As String = "", Optional ByVal DispPos As Integer = 0, Optional ByVal CheckWatch As Boolean = False)
        Tab(LeftMargin)
        If Tprop.SummaryFields Is Nothing Then Exit Sub
        If WatchCol > 0 Then
            If CheckWatch Then
                If WatchChange = True Then Exit Sub
            End If
        End If
        With Tprop
            bs(bas) = CharCons.Vertical
            bas += 1
            Dim cc As Integer, IsPresent As Boolean, rr As Integer, TotSum As Double, Assig As String
            For cc = 0 To .Columns - 1
                If Bold = True Then CapsLock = True : FontSize = DosFont.MediumFont
                IsPresent = False
                For rr = 0 To Tprop.SummaryFields.Length - 1
                    If Tprop.SummaryFields(rr) = cc Then IsPresent = True
                Next
                TotSum = 0
                If IsPresent Then
                    For rr = 0 To Tprop.Table.Rows.Count - 1
                        TotSum += Val(Tprop.Table.Rows(rr).Item(cc))
                    Next
                    If ColumnDecimalDigits(cc) <> -1 Then
                        Assig = Format(TotSum, "#0." + New String("0", Tprop.DecimalDigits(cc)))
                    Else
                        Assig = TotSum.ToString
                    End If
                Else
                    Assig = " "
                End If
                If DispPos = cc Then Assig = DisplayName + "" + Assig
                XLCol = cc + 1
                If ExcelReq = True Then Excel.Rows(XLRow).Font.Bold = True

                PrintString(Assig, .ColumnWidth(cc), Alignment)
                If Bold Then FontSize = DosFont.Normalfont : CapsLock = False
                bs(bas) = CharCons.Vertical
                bas += 1
            Next
            NewLine()
            DrawMargin(LeftMargin)
            DrawLine(Tprop.TableWidth + Tprop.Columns)
        End With
    End Sub
    Public Property CurrentLineCount() As Long
        Get
            ' Setting the line count changes where NewLine next breaks the page.
            Return currentLine
        End Get
        Set(ByVal Value As Long)
            currentLine = Value
        End Set
    End Property

    Public ReadOnly Property CurrentPageCount() As Long
        Get
            Return CurrentPage
        End Get
    End Property
    ''' <summary>
    ''' FromRow starts at 0 and advances only in PageBreak. ToRow is written by both the
    ''' page-summary code and the subtotal code in PrintTable.
    ''' </summary>
    Private FromRow, ToRow As Long
    ''' <summary>
    ''' PrintPageHeader(True) subtracts this from TopMargin when writing the first page's top feeds.
    ''' </summary>
    Public PrinterStartLineFeed As Integer = 1
    ''' <summary>
    ''' PageSummaryRequired moves NewLine's in-table break three lines before the page end and turns
    ''' on InsertPageSummary in PageBreak.
    ''' </summary>
    Public PageSummaryRequired As Boolean = False
    Public PrintWithSlno As Boolean
    ''' <summary>
    ''' The caption and its column are passed to InsertPageSummary at each page break.
    ''' </summary>
    Public PageSummaryCaption As String = ""
    Public PageSummaryCaptionPos As Integer = 0


    Private Property TableColumnWidth() As Integer()
        Get
            Return Tprop.ColumnWidth
        End Get
        Set(ByVal Value() As Integer)
            ' The array is stored as given, and TableWidth is added up from its first Columns
            ' values.
            Tprop.ColumnWidth = Value
            Tprop.TableWidth = 0
            Dim cc As Integer
            For cc = 0 To Tprop.Columns - 1
                Tprop.TableWidth += Value(cc)
            Next
        End Set
    End Property

    ' Dispose all managed and unmanaged resources.
    Private Sub Report_DisposeReport() Handles Report.DisposeReport
        ' Report_DisposeReport closes every workbook without saving and quits Excel when export is
        ' on, and ignores any error.
        Try
            Proc.Close()
            If ExcelReq = True Then
                Dim xlb As Integer
                For xlb = 1 To Excel.Workbooks.Count
                    Excel.Workbooks(xlb).Close(False)
                Next
                Excel.Application.Quit()
                Excel = Nothing
                WSHT = Nothing
            End If
            GC.Collect()

        Catch ex As Exception
        End Try
    End Sub

    Private Sub Report_QueryAccessibilityHelp(ByVal sender As Object, ByVal e As System.Windows.Forms.QueryAccessibilityHelpEventArgs) Handles Report.QueryAccessibilityHelp

    End Sub

    Private Sub Report_ExportToExcel1(ByVal B As Boolean) Handles Report.ExportToExcel
        ' This passes the form's flag straight through, so True means reopen the file already
        ' saved.
        ExportToExcel(B)
    End Sub

End Class
