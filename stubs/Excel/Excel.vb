' Stands in for Microsoft.Office.Interop.Excel (the Excel host program driven by automation).
' A plain stand-in: it keeps what the program writes (cell values, formats of ranges, page setup,
' pictures) and SaveAs writes each sheet's cells as CSV text to the file asked for.
Imports System.IO
Imports System.Text

Namespace Microsoft.Office.Interop.Excel

    Public Enum Constants
        xlAutomatic = -4105
        xlCenter = -4108
        xlContinuous = 1
        xlLeft = -4131
        xlRight = -4152
        xlSolid = 1
    End Enum

    Public Enum XlLineStyle
        xlContinuous = 1
        xlLineStyleNone = -4142
    End Enum

    Public Enum XlVAlign
        xlVAlignCenter = -4108
    End Enum

    Public Enum XlHAlign
        xlHAlignCenter = -4108
        xlHAlignLeft = -4131
        xlHAlignRight = -4152
    End Enum

    Public Enum XlBorderWeight
        xlThin = 2
        xlMedium = -4138
        xlThick = 4
    End Enum

    Public Enum XlBordersIndex
        xlDiagonalDown = 5
        xlDiagonalUp = 6
        xlEdgeLeft = 7
        xlEdgeTop = 8
        xlEdgeBottom = 9
        xlEdgeRight = 10
        xlInsideVertical = 11
        xlInsideHorizontal = 12
    End Enum

    Public Enum XlPaperSize
        xlPaperA4 = 9
    End Enum

    Public Enum XlPageOrientation
        xlLandscape = 2
    End Enum

    Public Enum XlPattern
        xlPatternAutomatic = -4105
        xlPatternSolid = 1
    End Enum

    Public Enum XlSaveAsAccessMode
        xlNoChange = 1
    End Enum

    ''' <summary>The host program: its open workbooks and the active sheet.</summary>
    <System.Runtime.InteropServices.ProgId("Excel.Application")>
    Public Class Application
        Public ReadOnly Workbooks As Workbooks
        Public Visible As Boolean
        Public DisplayAlerts As Boolean = True
        Public SheetsInNewWorkbook As Integer = 3

        Public Sub New()
            Workbooks = New Workbooks(Me)
        End Sub

        Public ReadOnly Property ActiveWorkbook As Workbook
            Get
                If Workbooks.Count = 0 Then Return Nothing
                Return Workbooks.Item(Workbooks.Count)
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Object
            Get
                If ActiveWorkbook Is Nothing Then Return Nothing
                Return ActiveWorkbook.ActiveSheet
            End Get
        End Property

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return ActiveWorkbook.Worksheets
            End Get
        End Property

        Public ReadOnly Property Sheets As Sheets
            Get
                Return ActiveWorkbook.Sheets
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return CType(ActiveSheet, Worksheet).Cells
            End Get
        End Property

        Public ReadOnly Property Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
            Get
                Return CType(ActiveSheet, Worksheet).Range(Cell1, Cell2)
            End Get
        End Property

        Public ReadOnly Property Rows(Optional ByVal Index As Object = Nothing) As Range
            Get
                Return CType(ActiveSheet, Worksheet).Rows(Index)
            End Get
        End Property

        ''' <summary>The range last selected on the active sheet.</summary>
        Public ReadOnly Property Selection As Object
            Get
                Dim Sheet = CType(ActiveSheet, Worksheet)
                ' With nothing selected this gives the whole sheet, unlike Excel, where a new
                ' sheet starts with A1 selected.
                If Sheet.Selected Is Nothing Then Return Sheet.Cells
                Return Sheet.Selected
            End Get
        End Property

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        Public Sub Quit()
            Workbooks.Close()
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Private ReadOnly Books As New List(Of Workbook)
        Public ReadOnly Application As Application

        Friend Sub New(ByVal App As Application)
            Application = App
        End Sub

        ''' <summary>
        ''' Template is ignored, so the sheet count always comes from SheetsInNewWorkbook. In Excel,
        ''' a template such as xlWBATWorksheet gives a workbook with one sheet.
        ''' </summary>
        Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
            Dim Book As New Workbook(Application)
            Books.Add(Book)
            Return Book
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return Books.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Object) As Workbook
            Get
                ' Only a number works here: a workbook name, which Excel accepts, fails in CInt.
                Return Books(CInt(Index) - 1)
            End Get
        End Property

        Public Sub Close()
            Books.Clear()
        End Sub

        Friend Sub Remove(ByVal Book As Workbook)
            Books.Remove(Book)
        End Sub
    End Class

    Public Class Workbook
        Public ReadOnly Application As Application
        Public ReadOnly Worksheets As Sheets
        Public FullName As String = ""

        Friend Sub New(ByVal App As Application)
            Application = App
            Worksheets = New Sheets(Me)
            For i = 1 To Math.Max(App.SheetsInNewWorkbook, 1)
                Worksheets.Add()
            Next
            Worksheets.Active = CType(Worksheets.Item(1), Worksheet)
        End Sub

        Public ReadOnly Property Sheets As Sheets
            Get
                Return Worksheets
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Object
            Get
                Return Worksheets.Active
            End Get
        End Property

        ''' <summary>Writes every sheet that holds cells as CSV text; sheets after the first are headed by their name.</summary>
        Public Sub SaveAs(Optional ByVal Filename As Object = Nothing, Optional ByVal FileFormat As Object = Nothing, Optional ByVal Password As Object = Nothing, Optional ByVal WriteResPassword As Object = Nothing, Optional ByVal ReadOnlyRecommended As Object = Nothing, Optional ByVal CreateBackup As Object = Nothing, Optional ByVal AccessMode As Object = Nothing, Optional ByVal ConflictResolution As Object = Nothing, Optional ByVal AddToMru As Object = Nothing, Optional ByVal TextCodepage As Object = Nothing, Optional ByVal TextVisualLayout As Object = Nothing, Optional ByVal Local As Object = Nothing)
            ' FileFormat, Password and the other arguments are ignored, and the file always gets
            ' CSV text. Excel instead writes the workbook in the format asked for.
            If TypeOf Filename Is String Then FullName = CStr(Filename)
            Dim Text As New StringBuilder
            Dim First = True
            For Each Sheet As Worksheet In Worksheets
                If Sheet.CellCount = 0 AndAlso Not First Then Continue For
                If Not First Then Text.AppendLine().AppendLine("[" & Sheet.Name & "]")
                Text.Append(Sheet.ToCsv())
                First = False
            Next
            File.WriteAllText(FullName, Text.ToString())
        End Sub

        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing, Optional ByVal Filename As Object = Nothing, Optional ByVal RouteWorkbook As Object = Nothing)
            ' A SaveChanges that is missing or not a Boolean closes without saving. Excel instead
            ' asks the user to save when alerts are on and the workbook has changes.
            If TypeOf SaveChanges Is Boolean AndAlso CBool(SaveChanges) Then SaveAs(If(TypeOf Filename Is String, Filename, FullName))
            Application.Workbooks.Remove(Me)
        End Sub

    End Class

    Public Class Sheets
        Implements IEnumerable
        Private ReadOnly List As New List(Of Worksheet)
        Public ReadOnly Parent As Workbook
        Friend Active As Worksheet

        Friend Sub New(ByVal Book As Workbook)
            Parent = Book
        End Sub

        Public Function Add(Optional ByVal Before As Object = Nothing, Optional ByVal After As Object = Nothing, Optional ByVal Count As Object = Nothing, Optional ByVal Type As Object = Nothing) As Object
            Dim Sheet As New Worksheet With {.Parent = Parent, .Name = "Sheet" & (List.Count + 1)}
            ' After and Count are ignored. With no Before, the sheet goes last, unlike Excel,
            ' which puts a new sheet before the active one when neither Before nor After is given.
            If Before IsNot Nothing Then List.Insert(List.IndexOf(CType(Before, Worksheet)), Sheet) Else List.Add(Sheet)
            Active = Sheet
            Return Sheet
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        ''' <summary>A sheet by its number (from 1) or its name.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Object
            Get
                ' An unknown name gives Nothing here, unlike Excel, which raises an error.
                If TypeOf Index Is String Then Return List.Find(Function(S) String.Equals(S.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                Return List(CInt(Index) - 1)
            End Get
        End Property

        ''' <summary>
        ''' Does nothing in this stub, while Excel selects the sheets.
        ''' </summary>
        Public Sub [Select](Optional ByVal Replace As Object = Nothing)
        End Sub

        Friend Sub Remove(ByVal Sheet As Worksheet)
            List.Remove(Sheet)
            If Active Is Sheet Then Active = If(List.Count > 0, List(0), Nothing)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class

    ''' <summary>A sheet: its cell values, the formats set on its ranges, column widths and row heights.</summary>
    Public Class Worksheet
        Public Name As String = "Sheet1"
        Public Parent As Workbook
        Public Visible As Object = True
        Public ReadOnly PageSetup As New PageSetup
        Public ReadOnly Shapes As New Shapes
        ''' <summary>Formats set on ranges, by range address and property name, e.g. "A1:C1|Font.Bold".</summary>
        Public ReadOnly Formats As New Dictionary(Of String, Object)
        Public ReadOnly MergedAreas As New List(Of String)
        ''' <summary>Comments by the address of their cell.</summary>
        Public ReadOnly Comments As New Dictionary(Of String, Comment)
        Public ProtectedWith As Object
        Friend ReadOnly ColumnWidths As New Dictionary(Of Integer, Double)
        Friend ReadOnly RowHeights As New Dictionary(Of Integer, Double)
        Friend Selected As Range
        Private ReadOnly Values As New Dictionary(Of Long, Object)
        Friend Const MaxRows As Integer = 1048576
        Friend Const MaxColumns As Integer = 16384

        Public ReadOnly Property Application As Application
            Get
                Return If(Parent Is Nothing, Nothing, Parent.Application)
            End Get
        End Property

        Friend Function GetValue(ByVal Row As Integer, ByVal Column As Integer) As Object
            Dim Value As Object = Nothing
            Values.TryGetValue(CLng(Row) * MaxColumns + Column, Value)
            Return Value
        End Function

        Friend Sub SetValue(ByVal Row As Integer, ByVal Column As Integer, ByVal Value As Object)
            Dim Key = CLng(Row) * MaxColumns + Column
            If Value Is Nothing OrElse (TypeOf Value Is String AndAlso CStr(Value) = "") Then
                Values.Remove(Key)
            Else
                Values(Key) = Value
            End If
        End Sub

        ''' <summary>Row, column and value of each cell holding a value within the given bounds.</summary>
        Friend Function CellsWithin(ByVal R1 As Integer, ByVal C1 As Integer, ByVal R2 As Integer, ByVal C2 As Integer) As List(Of Tuple(Of Integer, Integer, Object))
            Dim Found As New List(Of Tuple(Of Integer, Integer, Object))
            For Each Pair In Values
                Dim R = CInt(Pair.Key \ MaxColumns), C = CInt(Pair.Key Mod MaxColumns)
                If R >= R1 AndAlso R <= R2 AndAlso C >= C1 AndAlso C <= C2 Then Found.Add(Tuple.Create(R, C, Pair.Value))
            Next
            Return Found
        End Function

        Friend ReadOnly Property CellCount As Integer
            Get
                Return Values.Count
            End Get
        End Property

        Friend Function ToCsv() As String
            Dim Text As New StringBuilder
            If Values.Count = 0 Then Return ""
            Dim LastRow = 0, LastColumn = 0
            For Each Key In Values.Keys
                LastRow = Math.Max(LastRow, CInt(Key \ MaxColumns))
                LastColumn = Math.Max(LastColumn, CInt(Key Mod MaxColumns))
            Next
            For R = 1 To LastRow
                Dim Fields As New List(Of String)
                For C = 1 To LastColumn
                    Dim Value = GetValue(R, C)
                    Dim Field = If(Value Is Nothing, "", Convert.ToString(Value))
                    If Field.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then Field = """" & Field.Replace("""", """""") & """"
                    Fields.Add(Field)
                Next
                Text.AppendLine(String.Join(",", Fields))
            Next
            Return Text.ToString()
        End Function

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, MaxRows, MaxColumns)
            End Get
        End Property

        Public ReadOnly Property Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
            Get
                Return Cells.Range(Cell1, Cell2)
            End Get
        End Property

        Public ReadOnly Property Columns(Optional ByVal Index As Object = Nothing) As Range
            Get
                Return Cells.Columns(Index)
            End Get
        End Property

        ''' <summary>From A1 to the last row and column that hold a value.</summary>
        Public ReadOnly Property UsedRange As Range
            Get
                ' An empty sheet gives A1 here, and the range always starts at A1. Excel's used
                ' range starts at the first used cell.
                Dim LastRow = 1, LastColumn = 1
                For Each Key In Values.Keys
                    LastRow = Math.Max(LastRow, CInt(Key \ MaxColumns))
                    LastColumn = Math.Max(LastColumn, CInt(Key Mod MaxColumns))
                Next
                Return New Range(Me, 1, 1, LastRow, LastColumn)
            End Get
        End Property

        ''' <summary>Keeps the password the sheet was protected with.</summary>
        Public Sub Protect(Optional ByVal Password As Object = Nothing, Optional ByVal DrawingObjects As Object = Nothing, Optional ByVal Contents As Object = Nothing, Optional ByVal Scenarios As Object = Nothing, Optional ByVal UserInterfaceOnly As Object = Nothing)
            ' Protection is only recorded and cells stay writable. In Excel, writing a locked cell
            ' on a protected sheet raises an error.
            ProtectedWith = If(Password, "")
        End Sub

        Public ReadOnly Property Rows(Optional ByVal Index As Object = Nothing) As Range
            Get
                Return Cells.Rows(Index)
            End Get
        End Property

        Public Sub [Select](Optional ByVal Replace As Object = Nothing)
            If Parent IsNot Nothing Then Parent.Worksheets.Active = Me
        End Sub

        ''' <summary>Saves the workbook that holds this sheet, or this sheet alone when it is in none.</summary>
        Public Sub SaveAs(ByVal Filename As String, Optional ByVal FileFormat As Object = Nothing, Optional ByVal Password As Object = Nothing, Optional ByVal WriteResPassword As Object = Nothing, Optional ByVal ReadOnlyRecommended As Object = Nothing, Optional ByVal CreateBackup As Object = Nothing, Optional ByVal AddToMru As Object = Nothing, Optional ByVal TextCodepage As Object = Nothing, Optional ByVal TextVisualLayout As Object = Nothing, Optional ByVal Local As Object = Nothing)
            If Parent IsNot Nothing Then Parent.SaveAs(Filename) Else File.WriteAllText(Filename, ToCsv())
        End Sub
    End Class

    Public Class WorksheetClass
        Inherits Worksheet
    End Class

    ''' <summary>A block of cells from (Row1, Column1) to (Row2, Column2) on one sheet.</summary>
    Public Class Range
        Public ReadOnly Worksheet As Worksheet
        Friend ReadOnly Row1, Column1, Row2, Column2 As Integer
        ''' <summary>What Count counts: cells, or (for Rows and Columns) rows or columns.</summary>
        Private CountBy As Char = "C"c
        Private Const PointsPerCharacter As Double = 5.25
        Private Const StandardWidth As Double = 8.43
        Private Const StandardHeight As Double = 15

        Friend Sub New(ByVal Sheet As Worksheet, ByVal R1 As Integer, ByVal C1 As Integer, ByVal R2 As Integer, ByVal C2 As Integer)
            Worksheet = Sheet
            Row1 = Math.Min(R1, R2) : Row2 = Math.Max(R1, R2)
            Column1 = Math.Min(C1, C2) : Column2 = Math.Max(C1, C2)
        End Sub

        Public ReadOnly Property Application As Application
            Get
                Return Worksheet.Application
            End Get
        End Property

        ''' <summary>A cell counted from this range's top left corner; setting it sets that cell's value.</summary>
        Default Public Property Item(ByVal RowIndex As Object, Optional ByVal ColumnIndex As Object = Nothing) As Object
            Get
                If ColumnIndex Is Nothing Then
                    Dim Width = Column2 - Column1 + 1
                    Dim N = CInt(RowIndex) - 1
                    Return Cell(Row1 + N \ Width, Column1 + N Mod Width)
                End If
                Return Cell(Row1 + CInt(RowIndex) - 1, Column1 + ColumnNumber(ColumnIndex) - 1)
            End Get
            Set(ByVal Value As Object)
                CType(Item(RowIndex, ColumnIndex), Range).Value = Value
            End Set
        End Property

        Private Function Cell(ByVal R As Integer, ByVal C As Integer) As Range
            Return New Range(Worksheet, R, C, R, C)
        End Function

        Public ReadOnly Property Cells As Range
            Get
                Return Me
            End Get
        End Property

        ''' <summary>A range by address ("A1", "B2:D4", "A:C", "3:5") or by two corner cells, relative to this range.</summary>
        Public ReadOnly Property Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
            Get
                Dim First = Resolve(Cell1)
                If Cell2 Is Nothing Then Return First
                Dim Last = Resolve(Cell2)
                Return New Range(Worksheet, Math.Min(First.Row1, Last.Row1), Math.Min(First.Column1, Last.Column1), Math.Max(First.Row2, Last.Row2), Math.Max(First.Column2, Last.Column2))
            End Get
        End Property

        Private Function Resolve(ByVal Cell As Object) As Range
            If TypeOf Cell Is Range Then Return CType(Cell, Range)
            Dim Address = CStr(Cell).Replace("$", "").ToUpperInvariant()
            Dim Parts = Address.Split(":"c)
            Dim A = ParseCell(Parts(0), True), B = ParseCell(Parts(Parts.Length - 1), False)
            Return New Range(Worksheet, Row1 + A(0) - 1, Column1 + A(1) - 1, Row1 + B(0) - 1, Column1 + B(1) - 1)
        End Function

        ''' <summary>Row and column of "B3"; a column alone ("B") or a row alone ("3") spans the sheet.</summary>
        Private Shared Function ParseCell(ByVal Text As String, ByVal Start As Boolean) As Integer()
            Dim Letters = New String(Text.TakeWhile(Function(Ch) Char.IsLetter(Ch)).ToArray())
            Dim Digits = Text.Substring(Letters.Length)
            Dim Column = If(Letters = "", If(Start, 1, Worksheet.MaxColumns), ColumnNumber(Letters))
            Dim Row = If(Digits = "", If(Start, 1, Worksheet.MaxRows), CInt(Digits))
            Return {Row, Column}
        End Function

        Private Shared Function ColumnNumber(ByVal Column As Object) As Integer
            If Not TypeOf Column Is String OrElse IsNumeric(Column) Then Return CInt(Column)
            Dim N = 0
            For Each Ch In CStr(Column).ToUpperInvariant()
                N = N * 26 + (AscW(Ch) - AscW("A"c) + 1)
            Next
            Return N
        End Function

        Private Shared Function ColumnLetters(ByVal Column As Integer) As String
            Dim Letters = ""
            While Column > 0
                Letters = ChrW(AscW("A"c) + (Column - 1) Mod 26) & Letters
                Column = (Column - 1) \ 26
            End While
            Return Letters
        End Function

        Private ReadOnly Property Address As String
            Get
                Dim First = ColumnLetters(Column1) & Row1
                If Row1 = Row2 AndAlso Column1 = Column2 Then Return First
                Return First & ":" & ColumnLetters(Column2) & Row2
            End Get
        End Property

        ''' <summary>Columns of this range; with an index, that column (a number, a letter or "A:C").</summary>
        Public ReadOnly Property Columns(Optional ByVal Index As Object = Nothing) As Range
            Get
                If Index Is Nothing Then Return New Range(Worksheet, Row1, Column1, Row2, Column2) With {.CountBy = "K"c}
                If TypeOf Index Is String AndAlso Not IsNumeric(Index) Then
                    Dim Parts = CStr(Index).Split(":"c)
                    Return New Range(Worksheet, Row1, Column1 + ColumnNumber(Parts(0)) - 1, Row2, Column1 + ColumnNumber(Parts(Parts.Length - 1)) - 1)
                End If
                Dim C = Column1 + CInt(Index) - 1
                Return New Range(Worksheet, Row1, C, Row2, C)
            End Get
        End Property

        ''' <summary>Rows of this range; with an index, that row (a number or "3:5").</summary>
        Public ReadOnly Property Rows(Optional ByVal Index As Object = Nothing) As Range
            Get
                If Index Is Nothing Then Return New Range(Worksheet, Row1, Column1, Row2, Column2) With {.CountBy = "R"c}
                Dim Parts = CStr(Index).Split(":"c)
                Return New Range(Worksheet, Row1 + CInt(Parts(0)) - 1, Column1, Row1 + CInt(Parts(Parts.Length - 1)) - 1, Column2)
            End Get
        End Property

        ''' <summary>The sheet's used block of cells (from A1), which holds this range's cells.</summary>
        Public ReadOnly Property CurrentRegion As Range
            Get
                ' This is always the sheet's used range from A1, even past empty rows and columns.
                ' Excel's current region is the block around the range bounded by empty rows and
                ' columns.
                Return Worksheet.UsedRange
            End Get
        End Property

        Public ReadOnly Property Row As Integer
            Get
                Return Row1
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                If CountBy = "R"c Then Return Row2 - Row1 + 1
                If CountBy = "K"c Then Return Column2 - Column1 + 1
                ' Counts above Integer.MaxValue are capped here. In Excel, Count on that many
                ' cells overflows and CountLarge is needed.
                Return CInt(Math.Min(CLng(Row2 - Row1 + 1) * (Column2 - Column1 + 1), Integer.MaxValue))
            End Get
        End Property

        ''' <summary>The value of a single cell; setting it on a block sets every cell of the block.</summary>
        Public Property Value(Optional ByVal RangeValueDataType As Object = Nothing) As Object
            Get
                If Row1 = Row2 AndAlso Column1 = Column2 Then Return Worksheet.GetValue(Row1, Column1)
                Dim Values = Array.CreateInstance(GetType(Object), {Row2 - Row1 + 1, Column2 - Column1 + 1}, {1, 1})
                For R = Row1 To Row2
                    For C = Column1 To Column2
                        Values.SetValue(Worksheet.GetValue(R, C), R - Row1 + 1, C - Column1 + 1)
                    Next
                Next
                Return Values
            End Get
            Set(ByVal NewValue As Object)
                If NewValue Is Nothing Then
                    For Each Found In Worksheet.CellsWithin(Row1, Column1, Row2, Column2)
                        Worksheet.SetValue(Found.Item1, Found.Item2, Nothing)
                    Next
                    Return
                End If
                ' A value for a whole row or column goes only as far as the cells in use.
                Dim Used = Worksheet.UsedRange
                Dim LastRow = If(Row2 = Worksheet.MaxRows, Math.Max(Row1, Used.Row2), Row2)
                Dim LastColumn = If(Column2 = Worksheet.MaxColumns, Math.Max(Column1, Used.Column2), Column2)
                For R = Row1 To LastRow
                    For C = Column1 To LastColumn
                        If TypeOf NewValue Is Array AndAlso CType(NewValue, Array).Rank = 2 Then
                            Dim Values = CType(NewValue, Array)
                            Dim I = Values.GetLowerBound(0) + R - Row1, J = Values.GetLowerBound(1) + C - Column1
                            ' Cells past the array's bounds are cleared here, unlike Excel, which
                            ' puts #N/A in them.
                            Worksheet.SetValue(R, C, If(I <= Values.GetUpperBound(0) AndAlso J <= Values.GetUpperBound(1), Values.GetValue(I, J), Nothing))
                        ElseIf TypeOf NewValue Is Array Then
                            ' A one-dimensional array is a row: its items go across the columns.
                            Dim Values = CType(NewValue, Array)
                            Dim J = Values.GetLowerBound(0) + C - Column1
                            Worksheet.SetValue(R, C, If(J <= Values.GetUpperBound(0), Values.GetValue(J), Nothing))
                        Else
                            Worksheet.SetValue(R, C, NewValue)
                        End If
                    Next
                Next
            End Set
        End Property

        Public Property Value2 As Object
            Get
                Return Value()
            End Get
            Set(ByVal NewValue As Object)
                Value() = NewValue
            End Set
        End Property

        Public ReadOnly Property Text As Object
            Get
                ' Gives the raw value as a string and ignores NumberFormat. Excel's Text is the
                ' value as formatted and shown in the cell.
                Return Convert.ToString(Worksheet.GetValue(Row1, Column1))
            End Get
        End Property

        ''' <summary>Keeps a format set on this range under its address and the property's name.</summary>
        Friend Sub SetFormat(ByVal Name As String, ByVal Value As Object)
            ' Formats are kept per address, not per cell, so reading one back needs the same
            ' address. A cell inside a formatted block gives Nothing, unlike Excel, where each
            ' cell carries the format.
            Worksheet.Formats(Address() & "|" & Name) = Value
        End Sub

        Friend Function GetFormat(ByVal Name As String) As Object
            Dim Value As Object = Nothing
            Worksheet.Formats.TryGetValue(Address() & "|" & Name, Value)
            Return Value
        End Function

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Me, "Font.")
            End Get
        End Property

        Public ReadOnly Property Interior As Interior
            Get
                Return New Interior(Me, "Interior.")
            End Get
        End Property

        Public ReadOnly Property Borders As Borders
            Get
                Return New Borders(Me, "Borders.")
            End Get
        End Property

        Public Property HorizontalAlignment As Object
            Get
                Return GetFormat("HorizontalAlignment")
            End Get
            Set(ByVal Value As Object)
                SetFormat("HorizontalAlignment", Value)
            End Set
        End Property

        Public Property VerticalAlignment As Object
            Get
                Return GetFormat("VerticalAlignment")
            End Get
            Set(ByVal Value As Object)
                SetFormat("VerticalAlignment", Value)
            End Set
        End Property

        Public Property WrapText As Object
            Get
                Return GetFormat("WrapText")
            End Get
            Set(ByVal Value As Object)
                SetFormat("WrapText", Value)
            End Set
        End Property

        Public Property NumberFormat As Object
            Get
                Return GetFormat("NumberFormat")
            End Get
            Set(ByVal Value As Object)
                SetFormat("NumberFormat", Value)
            End Set
        End Property

        Public Sub Merge(Optional ByVal Across As Object = Nothing)
            ' Only the address is recorded and every cell keeps its value. Excel keeps just the
            ' top left value of a merged block.
            If Not Worksheet.MergedAreas.Contains(Address()) Then Worksheet.MergedAreas.Add(Address())
        End Sub

        ''' <summary>Width of the first column in characters; setting it sets every column of the range.</summary>
        Public Property ColumnWidth As Object
            Get
                Dim Width As Double = StandardWidth
                Worksheet.ColumnWidths.TryGetValue(Column1, Width)
                Return Width
            End Get
            Set(ByVal Value As Object)
                ' Only the first 256 columns from Column1 are set, so a whole-row range does not
                ' widen every column as it does in Excel.
                For C = Column1 To Math.Min(Column2, Column1 + 255)
                    Worksheet.ColumnWidths(C) = CDbl(Value)
                Next
            End Set
        End Property

        Public Property RowHeight As Object
            Get
                Dim Height As Double = StandardHeight
                Worksheet.RowHeights.TryGetValue(Row1, Height)
                Return Height
            End Get
            Set(ByVal Value As Object)
                ' Only the first 65536 rows from Row1 are set, unlike Excel, which sets every row
                ' of the range.
                For R = Row1 To Math.Min(Row2, Row1 + 65535)
                    Worksheet.RowHeights(R) = CDbl(Value)
                Next
            End Set
        End Property

        Private Function ColumnPoints(ByVal C As Integer) As Double
            Dim Width As Double = StandardWidth
            Worksheet.ColumnWidths.TryGetValue(C, Width)
            Return Width * PointsPerCharacter
        End Function

        Private Function RowPoints(ByVal R As Integer) As Double
            Dim Height As Double = StandardHeight
            Worksheet.RowHeights.TryGetValue(R, Height)
            Return Height
        End Function

        ''' <summary>Position and size in points, from the column widths and row heights.</summary>
        Public ReadOnly Property Left As Object
            Get
                Dim Points = 0.0
                For C = 1 To Column1 - 1
                    Points += ColumnPoints(C)
                Next
                Return Points
            End Get
        End Property

        Public ReadOnly Property Top As Object
            Get
                Dim Points = 0.0
                For R = 1 To Row1 - 1
                    Points += RowPoints(R)
                Next
                Return Points
            End Get
        End Property

        Public ReadOnly Property Width As Object
            Get
                Dim Points = 0.0
                ' Only the first 256 columns count, so a whole row is narrower here than in Excel.
                For C = Column1 To Math.Min(Column2, Column1 + 255)
                    Points += ColumnPoints(C)
                Next
                Return Points
            End Get
        End Property

        Public ReadOnly Property Height As Object
            Get
                Dim Points = 0.0
                For R = Row1 To Math.Min(Row2, Row1 + 65535)
                    Points += RowPoints(R)
                Next
                Return Points
            End Get
        End Property

        ''' <summary>Fits each column to its longest value.</summary>
        Public Function AutoFit() As Object
            ' Rows keep their standard height: only columns are fitted.
            If CountBy = "R"c Then Return True
            ' Widths come from character counts alone (longest value plus one), unlike Excel,
            ' which measures the text in its font. Cells with no value leave their column as it
            ' was.
            Dim Longest As New Dictionary(Of Integer, Integer)
            For Each Found In Worksheet.CellsWithin(Row1, Column1, Row2, Column2)
                Dim Length = Convert.ToString(Found.Item3).Length, Known = 0
                Longest.TryGetValue(Found.Item2, Known)
                Longest(Found.Item2) = Math.Max(Known, Length)
            Next
            For Each Pair In Longest
                Worksheet.ColumnWidths(Pair.Key) = Pair.Value + 1
            Next
            Return True
        End Function

        Public Function [Select]() As Object
            Worksheet.Selected = Me
            Return True
        End Function

        Public Function Clear() As Object
            ClearContents()
            ' Only formats kept under this exact address are removed. Formats set on an
            ' overlapping block stay, unlike Excel, which clears the format of each cell.
            For Each Key In Worksheet.Formats.Keys.Where(Function(K) K.StartsWith(Address() & "|")).ToList()
                Worksheet.Formats.Remove(Key)
            Next
            Return True
        End Function

        Private Function ClearContents() As Object
            Value() = Nothing
            Return True
        End Function

        Public Function AddComment(Optional ByVal Text As Object = Nothing) As Comment
            Dim Note As New Comment
            If Text IsNot Nothing Then Note.Text(Text)
            ' An existing comment on the same address is replaced, unlike Excel, which raises an
            ' error when the cell already has a comment.
            Worksheet.Comments(Address()) = Note
            Return Note
        End Function
    End Class

    ''' <summary>A group of format properties of a range (font, fill, a border), kept under a prefix.</summary>
    Public MustInherit Class FormatPart
        Protected ReadOnly Owner As Range
        Protected ReadOnly Prefix As String

        Friend Sub New(ByVal Owner As Range, ByVal Prefix As String)
            Me.Owner = Owner
            Me.Prefix = Prefix
        End Sub

        Protected Function GetPart(ByVal Name As String) As Object
            Return Owner.GetFormat(Prefix & Name)
        End Function

        Protected Sub SetPart(ByVal Name As String, ByVal Value As Object)
            Owner.SetFormat(Prefix & Name, Value)
        End Sub

        Public Property Color As Object
            Get
                Return GetPart("Color")
            End Get
            Set(ByVal Value As Object)
                SetPart("Color", Value)
            End Set
        End Property

        Public Property ColorIndex As Object
            Get
                Return GetPart("ColorIndex")
            End Get
            Set(ByVal Value As Object)
                SetPart("ColorIndex", Value)
            End Set
        End Property
    End Class

    Public Class Font
        Inherits FormatPart

        Friend Sub New(ByVal Owner As Range, ByVal Prefix As String)
            MyBase.New(Owner, Prefix)
        End Sub

        Public Property Bold As Object
            Get
                Return GetPart("Bold")
            End Get
            Set(ByVal Value As Object)
                SetPart("Bold", Value)
            End Set
        End Property

        Public Property Underline As Object
            Get
                Return GetPart("Underline")
            End Get
            Set(ByVal Value As Object)
                SetPart("Underline", Value)
            End Set
        End Property

        Public Property Size As Object
            Get
                Return GetPart("Size")
            End Get
            Set(ByVal Value As Object)
                SetPart("Size", Value)
            End Set
        End Property

        Public Property FontStyle As Object
            Get
                Return GetPart("FontStyle")
            End Get
            Set(ByVal Value As Object)
                SetPart("FontStyle", Value)
            End Set
        End Property

        Public Property Name As Object
            Get
                Return GetPart("Name")
            End Get
            Set(ByVal Value As Object)
                SetPart("Name", Value)
            End Set
        End Property
    End Class

    Public Class Interior
        Inherits FormatPart

        Friend Sub New(ByVal Owner As Range, ByVal Prefix As String)
            MyBase.New(Owner, Prefix)
        End Sub

        Public Property Pattern As Object
            Get
                Return GetPart("Pattern")
            End Get
            Set(ByVal Value As Object)
                SetPart("Pattern", Value)
            End Set
        End Property

        Public Property PatternColorIndex As Object
            Get
                Return GetPart("PatternColorIndex")
            End Get
            Set(ByVal Value As Object)
                SetPart("PatternColorIndex", Value)
            End Set
        End Property
    End Class

    Public Class Border
        Inherits FormatPart

        Friend Sub New(ByVal Owner As Range, ByVal Prefix As String)
            MyBase.New(Owner, Prefix)
        End Sub

        Public Property LineStyle As Object
            Get
                Return GetPart("LineStyle")
            End Get
            Set(ByVal Value As Object)
                SetPart("LineStyle", Value)
            End Set
        End Property

        Public Property Weight As Object
            Get
                Return GetPart("Weight")
            End Get
            Set(ByVal Value As Object)
                SetPart("Weight", Value)
            End Set
        End Property
    End Class

    ''' <summary>The borders of a range: one by its XlBordersIndex, or all at once.</summary>
    Public Class Borders
        Inherits Border

        Friend Sub New(ByVal Owner As Range, ByVal Prefix As String)
            MyBase.New(Owner, Prefix)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As XlBordersIndex) As Border
            Get
                ' A format set on Borders as a whole is kept under the bare prefix, so reading one
                ' edge back gives Nothing. In Excel, setting all borders sets each edge.
                Return New Border(Owner, Prefix & Index.ToString() & ".")
            End Get
        End Property
    End Class

    Public Class Comment
        Public Visible As Object = True
        Private Note As String = ""

        ''' <summary>The comment's text; given a text, sets it first.</summary>
        Public Function Text(Optional ByVal NewText As Object = Nothing, Optional ByVal Start As Object = Nothing, Optional ByVal Overwrite As Object = Nothing) As String
            ' Start and Overwrite are ignored and a new text replaces the whole note. Excel can
            ' instead insert the text at Start.
            If NewText IsNot Nothing Then Note = CStr(NewText)
            Return Note
        End Function
    End Class

    Public Class PageSetup
        Public PaperSize As Object
        Public Orientation As Object
        Public Zoom As Object = 100
        Public FitToPagesWide As Object
        Public FitToPagesTall As Object
        Public LeftMargin, RightMargin, TopMargin, BottomMargin As Object
        Public LeftHeader, RightFooter As Object
    End Class

    ''' <summary>Pictures placed on a sheet: the file and where it was put.</summary>
    Public Class Shapes
        Public ReadOnly Pictures As New List(Of Object())

        Public Function AddPicture(ByVal Filename As String, ByVal LinkToFile As Object, ByVal SaveWithDocument As Object, ByVal Left As Single, ByVal Top As Single, ByVal Width As Single, ByVal Height As Single) As Object
            ' The file is not read or checked, unlike Excel, which raises an error when it cannot
            ' load the picture. LinkToFile and SaveWithDocument are ignored, and the result is an
            ' array, not a shape.
            Dim Picture = New Object() {Filename, Left, Top, Width, Height}
            Pictures.Add(Picture)
            Return Picture
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return Pictures.Count
            End Get
        End Property
    End Class
End Namespace
