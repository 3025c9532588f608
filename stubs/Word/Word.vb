' Stands in for Microsoft.Office.Interop.Word (the Word host program driven by automation).
' A plain stand-in: documents keep the text written into their tables' cells; a template that is
' not there opens as an empty document whose tables grow as cells are written, and SaveAs writes
' the document as plain text (one line a table row, cells separated by tabs).
Imports System.IO
Imports System.Text

Namespace Microsoft.Office.Interop.Word

    Public Enum WdParagraphAlignment
        wdAlignParagraphLeft = 0
        wdAlignParagraphCenter = 1
        wdAlignParagraphRight = 2
    End Enum

    <System.Runtime.InteropServices.ProgId("Word.Application")>
    Public Class Application
        Public ReadOnly Documents As New Documents
        Public Visible As Boolean

        Public Sub ShowMe()
        End Sub

        Public Sub Activate()
        End Sub

        Public Sub AppActivate(ByVal Title As String)
        End Sub

    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Documents
        Friend ReadOnly List As New List(Of Document)

        ''' <summary>Opens a document: the text of a file that is there becomes its content.</summary>
        Public Function Open(ByVal FileName As Object, ParamArray ByVal Options() As Object) As Document
            Dim Doc As New Document With {.FullName = CStr(FileName)}
            If File.Exists(Doc.FullName) Then Doc.Content.Text = File.ReadAllText(Doc.FullName)
            List.Add(Doc)
            Return Doc
        End Function
    End Class

    Public Class Document
        Public ReadOnly Tables As New Tables
        Public ReadOnly Content As New Range
        Friend FullName As String = ""

        ''' <summary>Writes the content and then each table, a row a line with tab separated cells.</summary>
        Public Sub SaveAs(ByVal FileName As Object, ParamArray ByVal Options() As Object)
            FullName = CStr(FileName)
            Dim Text As New StringBuilder(Content.Text)
            For Each Table As Table In Tables
                If Text.Length > 0 Then Text.AppendLine()
                Text.Append(Table.ToText())
            Next
            File.WriteAllText(FullName, Text.ToString())
        End Sub

        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing, Optional ByVal OriginalFormat As Object = Nothing, Optional ByVal RouteDocument As Object = Nothing)
        End Sub

        Public Sub Activate()
        End Sub
    End Class

    Public Class DocumentClass
        Inherits Document
    End Class

    ''' <summary>The tables of a document; one asked for past the end is made (the template is not there).</summary>
    Public Class Tables
        Implements IEnumerable
        Private ReadOnly List As New List(Of Table)

        Default Public ReadOnly Property Item(ByVal Index As Integer) As Table
            Get
                While List.Count < Index
                    List.Add(New Table)
                End While
                Return List(Index - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class

    ''' <summary>A table: its cells by row and column, growing as cells are asked for.</summary>
    Public Class Table
        Public ReadOnly Rows As New Rows
        Private ReadOnly Cells As New Dictionary(Of String, Cell)
        Private LastColumn As Integer

        Public Function Cell(ByVal Row As Integer, ByVal Column As Integer) As Cell
            Dim Key = Row & "," & Column
            If Not Cells.ContainsKey(Key) Then Cells(Key) = New Cell
            Rows.Count = Math.Max(Rows.Count, Row)
            LastColumn = Math.Max(LastColumn, Column)
            Return Cells(Key)
        End Function

        Friend Function ToText() As String
            Dim Text As New StringBuilder
            For R = 1 To Rows.Count
                Dim Fields As New List(Of String)
                For C = 1 To LastColumn
                    Dim Found As Cell = Nothing
                    Fields.Add(If(Cells.TryGetValue(R & "," & C, Found), Found.Range.Text, ""))
                Next
                Text.AppendLine(String.Join(vbTab, Fields))
            Next
            Return Text.ToString()
        End Function
    End Class

    Public Class Rows
        Friend Count As Integer

        Public Function Add(Optional ByVal BeforeRow As Object = Nothing) As Object
            Count += 1
            Return Count
        End Function
    End Class

    Public Class Cell
        Public ReadOnly Range As New Range
        ''' <summary>How many rows and columns the cell was split into.</summary>
        Public SplitInto As Integer() = {1, 1}

        Public Sub Split(Optional ByVal NumRows As Object = Nothing, Optional ByVal NumColumns As Object = Nothing)
            SplitInto = {If(NumRows Is Nothing, 1, CInt(NumRows)), If(NumColumns Is Nothing, 1, CInt(NumColumns))}
        End Sub
    End Class

    Public Class Range
        Public Text As String = ""
        Public Bold As Integer
        Public ReadOnly Paragraphs As New Paragraphs
    End Class

    Public Class Paragraphs
        Public Alignment As WdParagraphAlignment
    End Class
End Namespace
