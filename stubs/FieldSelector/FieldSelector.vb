' Stand-in for TC1.FieldSelector (an outside field-chooser control, not to be had here): a panel of
' check boxes, one a field, laid out in columns of MaxRows. Each field has a text and a tag (the
' column expression the report selects); the tags of the checked fields are read back joined.
Imports System.Drawing
Imports System.Windows.Forms

Namespace TC1

    Public Class FieldSelector
        Inherits UserControl

        Private ReadOnly Fields As New List(Of CheckBox)
        Private mMaxCount As Integer = -1

        Public Property MaxRows As Integer = 5
        Public Property ColumnWidth As Integer = 100
        Public Property ColumnGap As Integer = 5
        Public Property RowHeight As Integer = 18
        Public Property RowGap As Integer = 5
        Public Property LeftMargin As Integer = 10
        Public Property TopMargin As Integer = 10

        ' Fields given at design time, each its own text and tag.
        Public Property DesignTImeAddFilds As String()
            Get
                Return Fields.Select(Function(f) f.Text).ToArray()
            End Get
            Set(ByVal value As String())
                If value Is Nothing Then Return
                For Each field In value
                    If Not String.IsNullOrEmpty(field) Then AddField(field, field, True)
                Next
            End Set
        End Property

        ' The number of fields; a value set beforehand caps how many are taken (-1: no cap).
        Public Property MaxCount As Integer
            Get
                Return Fields.Count
            End Get
            Set(ByVal value As Integer)
                mMaxCount = value
            End Set
        End Property

        Public Sub CLEAR()
            For Each field In Fields
                Controls.Remove(field)
                field.Dispose()
            Next
            Fields.Clear()
        End Sub

        Public Sub AddField(ByVal FieldText As String, ByVal Tag As String, ByVal Selected As Boolean)
            If mMaxCount >= 0 AndAlso Fields.Count >= mMaxCount Then Return
            Dim rows = Math.Max(1, MaxRows)
            Dim index = Fields.Count
            Dim box As New CheckBox With {.Text = FieldText, .Tag = Tag, .Checked = Selected, .AutoSize = False,
                .Location = New Point(LeftMargin + (index \ rows) * (ColumnWidth + ColumnGap), TopMargin + (index Mod rows) * (RowHeight + RowGap)),
                .Size = New Size(ColumnWidth, RowHeight)}
            Fields.Add(box)
            Controls.Add(box)
        End Sub

        Public Property IsSelected(ByVal Index As Integer) As Boolean
            Get
                Return Fields(Index).Checked
            End Get
            Set(ByVal value As Boolean)
                Fields(Index).Checked = value
            End Set
        End Property

        ' By field text, in any case; a text that no field has is passed over.
        Public Property IsSelected(ByVal FieldText As String) As Boolean
            Get
                Dim box = FieldNamed(FieldText)
                Return box IsNot Nothing AndAlso box.Checked
            End Get
            Set(ByVal value As Boolean)
                Dim box = FieldNamed(FieldText)
                If box IsNot Nothing Then box.Checked = value
            End Set
        End Property

        Private Function FieldNamed(ByVal FieldText As String) As CheckBox
            Return Fields.FirstOrDefault(Function(f) String.Equals(f.Text, FieldText, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Function GetFieldText(ByVal Index As Integer) As String
            Return Fields(Index).Text
        End Function

        ' The tags of the checked fields, in their order, joined by Separator.
        Public Function GetSelectedTagAsString(ByVal Separator As String) As String
            Return String.Join(Separator, Fields.Where(Function(f) f.Checked).Select(Function(f) CStr(f.Tag)))
        End Function

    End Class

End Namespace
