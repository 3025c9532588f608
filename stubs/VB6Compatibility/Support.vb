' Stand-in for Microsoft.VisualBasic.Compatibility.VB6 (the VB6 compatibility library, not on this
' machine): the Support members that the program calls. Item data is kept per item of a list or
' combo box, so an id stored with an item is read back with it.
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support

        Private Class ItemDataEntry
            Public Item As Object
            Public Index As Integer
            Public Data As Integer
        End Class

        Private ReadOnly ItemDataStore As New ConditionalWeakTable(Of Control, List(Of ItemDataEntry))

        Private Function ItemsOf(ByVal lst As Control) As IList
            If TypeOf lst Is ListBox Then Return DirectCast(lst, ListBox).Items
            If TypeOf lst Is ComboBox Then Return DirectCast(lst, ComboBox).Items
            Throw New ArgumentException("GetItemData/SetItemData take a ListBox or a ComboBox.", "lst")
        End Function

        ' Keeps ItemData for the item now at Index; it stays with that item when others move.
        Public Sub SetItemData(ByVal lst As Control, ByVal Index As Integer, ByVal ItemData As Integer)
            Dim items = ItemsOf(lst)
            If Index < 0 OrElse Index >= items.Count Then Throw New ArgumentOutOfRangeException("Index")
            Dim entries = ItemDataStore.GetOrCreateValue(lst)
            Dim item = items(Index)
            entries.RemoveAll(Function(en) en.Index = Index)
            entries.Add(New ItemDataEntry With {.Item = item, .Index = Index, .Data = ItemData})
        End Sub

        ' The ItemData kept for the item at Index; 0 where none was set.
        Public Function GetItemData(ByVal lst As Control, ByVal Index As Integer) As Integer
            Dim items = ItemsOf(lst)
            If Index < 0 OrElse Index >= items.Count Then Return 0
            Dim entries As List(Of ItemDataEntry) = Nothing
            If Not ItemDataStore.TryGetValue(lst, entries) Then Return 0
            Dim item = items(Index)
            For Each en In entries
                If en.Index = Index AndAlso Object.ReferenceEquals(en.Item, item) Then Return en.Data
            Next
            For Each en In entries
                If Object.ReferenceEquals(en.Item, item) Then Return en.Data
            Next
            Return 0
        End Function

    End Module

    Public Class KeyCodeConstants
        Public Const vbKeyF2 As Integer = 113
    End Class

End Namespace
