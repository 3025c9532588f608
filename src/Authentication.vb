' Sets the Visible and Enabled state of a form's classic MainMenu items from a list of allowed
' menu names, and copies the resulting menu into a TreeView. The list can be a string array or a
' DataSet table. Each public entry point stores its arguments in the shared fields and then starts
' a recursive walk from the top-level items that have children. The string-array walk and the
' named-column walk only change Visible. The column-index walk also sets Enabled and copies the
' matching row into the item's Tag. The tree loader reads Visible, Enabled and Tag back, so
' loading the tree after a filter shows the filtered state.
Imports System.Windows.Forms
Imports CallavelControls

Partial Public Class Authentication

    ''' <summary>
    ''' Every walk reads this field, and each public entry point sets it first; its Menu must not be
    ''' Nothing, because GetMainMenu is called on it.
    ''' </summary>
    Private CurrentForm As System.Windows.Forms.Form
    Private ShowMenuList As String()
    Private TreeToLoad As Windows.Forms.TreeView
    ''' <summary>
    ''' Both DataSet overloads set this, and it keeps its value afterwards; while it is Nothing, the
    ''' DataSet walks hide every item without trying to match.
    ''' </summary>
    Private dsMenu As DataSet = Nothing
    Private intColIndex As Integer
    Private strColName As String
    ''' <summary>
    ''' Holds the table index as text, because it is assigned from an Integer parameter and read
    ''' back through CInt.
    ''' </summary>
    Private intTableIndex As String

    Public Enum Rights As Integer
        NotVisible = 0
        Visible_And_Enable = 1
        Visible_And_Disable = 2
        [New] = 3
        Edit = 4
        [Exit] = 5
        Save = 6
        Search = 7
        [Print] = 8
    End Enum

    ''' <summary>
    ''' Values 0 and 1 equal the ImageIndex the tree code gives hidden and visible items.
    ''' </summary>
    Public Enum Image As Integer
        NotVisisble = 0
        Visible = 1
    End Enum


    Public Function GetSelectedMenuList(ByVal Tree As TreeView) As Rights
        TreeToLoad = Tree
    End Function

    Public Sub LoadMenuItemsToTree(ByVal FormWithMenu As System.Windows.Forms.Form, _
                               ByVal Tree As Windows.Forms.TreeView)
        ' Clearing first makes repeated calls rebuild the tree instead of appending a second copy.
        Tree.Nodes.Clear()
        CurrentForm = FormWithMenu
        TreeToLoad = Tree
        Me.MenuItemsToTree()
    End Sub

    Public Sub Filter(ByVal FormWithMenu As System.Windows.Forms.Form, _
                            ByVal MenuList As String())
        CurrentForm = FormWithMenu
        ShowMenuList = MenuList
        Me.AuthenticateAllMenuItems()
    End Sub


    ''' <summary>
    ''' Picks the name column by position; unlike the other overloads, a matching row here also
    ''' decides Enabled and fills the item's Tag.
    ''' </summary>
    Public Sub Filter(ByVal FormWithMenu As System.Windows.Forms.Form, _
                           ByVal MenuList As DataSet, Optional ByVal ColumnIndex As Integer = 0 _
                           , Optional ByVal TableIndex As Integer = 0)
        intTableIndex = TableIndex
        CurrentForm = FormWithMenu
        dsMenu = MenuList
        intColIndex = ColumnIndex
        Me.DS_AuthenticateAllMenuItems()
    End Sub

    ''' <summary>
    ''' Picks the name column by name; an item is matched only for visibility, with no change to
    ''' Enabled or Tag.
    ''' </summary>
    Public Sub Filter(ByVal FormWithMenu As System.Windows.Forms.Form, _
                          ByVal MenuList As DataSet, ByVal ColumnName As String _
                          , Optional ByVal TableIndex As Integer = 0)
        intTableIndex = TableIndex
        CurrentForm = FormWithMenu
        strColName = ColumnName
        dsMenu = MenuList
        Me.DSN_AuthenticateAllMenuItems()
    End Sub

    ''' <summary>
    ''' Hides every item, then shows only CallavelMenu items whose MenuName exactly matches a list
    ''' entry. Plain MenuItems stay hidden. Children are always visited, even under a hidden parent.
    ''' </summary>
    Private Sub AuthenticateSubitems(ByVal M As MenuItem)

        M.Visible = False
        ' This is an exact type test, so a subclass of CallavelMenu is handled like a plain
        ' MenuItem.
        If M.GetType Is GetType(CallavelMenu) Then
            If ShowMenuList IsNot Nothing Then
                Dim j As Integer
                ' There is no early exit, so duplicate names in the list just set Visible to True
                ' again.
                For j = 0 To ShowMenuList.Length - 1
                    If ShowMenuList(j) = CType(M, CallavelMenu).MenuName Then
                        M.Visible = True
                    End If
                Next
            End If
        End If
        If M.IsParent = True Then
            Dim SubMenu As MenuItem
            For Each SubMenu In M.MenuItems
                AuthenticateSubitems(SubMenu)
            Next
        End If
    End Sub

    Private Sub AuthenticateAllMenuItems()
        Dim MainMenu As Windows.Forms.MainMenu = CurrentForm.Menu.GetMainMenu()
        Dim Menuitems As Menu.MenuItemCollection = MainMenu.MenuItems
        Dim i As Integer
        For i = 0 To Menuitems.Count - 1
            ' Top-level items without children are never visited, so they keep whatever visibility
            ' they had.
            If Menuitems.Item(i).IsParent Then 'Loading only Parent Menu Items
                AuthenticateSubitems(Menuitems.Item(i))
            End If
        Next
    End Sub

    Private Sub DSN_AuthenticateSubitems(ByVal M As MenuItem)

        M.Visible = False
        If M.GetType Is GetType(CallavelMenu) Then
            If dsMenu IsNot Nothing Then
                Dim j As Integer
                For j = 0 To dsMenu.Tables(CInt(intTableIndex)).Rows.Count - 1
                    ' Each row's value in the named column is compared with MenuName, and any
                    ' match makes the item visible.
                    If dsMenu.Tables(CInt(intTableIndex)).Rows(j)(strColName) = CType(M, CallavelMenu).MenuName Then
                        M.Visible = True
                    End If
                Next
            End If
        End If
        If M.IsParent = True Then
            Dim SubMenu As MenuItem
            For Each SubMenu In M.MenuItems
                DSN_AuthenticateSubitems(SubMenu)
            Next
        End If
    End Sub

    Private Sub DSN_AuthenticateAllMenuItems()
        Dim MainMenu As Windows.Forms.MainMenu = CurrentForm.Menu.GetMainMenu()
        Dim Menuitems As Menu.MenuItemCollection = MainMenu.MenuItems
        Dim i As Integer
        For i = 0 To Menuitems.Count - 1
            If Menuitems.Item(i).IsParent Then 'Loading only Parent Menu Items
                DSN_AuthenticateSubitems(Menuitems.Item(i))
            End If
        Next
    End Sub

#Region "DataSet Authentication"
    Private Sub DS_AuthenticateSubitems(ByVal M As MenuItem)
        ' Records whether any row matched, which chooses between the row's data and the default
        ' Tag below.
        Dim boII As Boolean = False
        M.Visible = False
        If M.GetType Is GetType(CallavelMenu) Then
            If dsMenu IsNot Nothing Then
                Dim j As Integer

                For j = 0 To dsMenu.Tables(CInt(intTableIndex)).Rows.Count - 1
                    If dsMenu.Tables(CInt(intTableIndex)).Rows(j)(intColIndex) = CType(M, CallavelMenu).MenuName Then
                        boII = True
                        ' Only an Enable value of Y or y enables the item, and any other text
                        ' disables it; the Visible column below follows the same rule.
                        If dsMenu.Tables(CInt(intTableIndex)).Rows(j).Item("Enable").toupper = "Y" Then
                            M.Enabled = True
                        Else
                            M.Enabled = False
                        End If
                        If dsMenu.Tables(CInt(intTableIndex)).Rows(j).Item("Visible").toupper = "Y" Then
                            M.Visible = True
                        Else
                            M.Visible = False
                        End If


                        ' The Tag holds the row's values plus two extra slots: for a 5-column row,
                        ' ReDim Preserve gives 7 slots, where indexes 0 to 4 hold the row, 5 holds
                        ' MenuName and 6 stays Nothing.
                        Dim oTmp(dsMenu.Tables(CInt(intTableIndex)).Rows(j).ItemArray.Length + 1) As Object
                        oTmp = dsMenu.Tables(CInt(intTableIndex)).Rows(j).ItemArray()

                        ReDim Preserve oTmp(dsMenu.Tables(CInt(intTableIndex)).Rows(j).ItemArray.Length + 1)
                        oTmp.SetValue(CType(M, CallavelMenu).MenuName, dsMenu.Tables(CInt(intTableIndex)).Rows(j).ItemArray.Length)

                        CType(M, CallavelMenu).Tag = oTmp
                        Exit For
                    End If
                Next

                If boII = False Then
                    ' An item with no matching row gets a 24-slot Tag filled with Y, except that
                    ' slot 9 is set to 0 and slot 22 to MenuName.
                    Dim oTmp(23) As Object
                    For j = 0 To 23
                        oTmp.SetValue("Y", j)
                    Next
                    oTmp.SetValue(0, 9)
                    oTmp.SetValue(CType(M, CallavelMenu).MenuName, 22)
                    CType(M, CallavelMenu).Tag = oTmp
                End If
            End If
        End If
        ' Children are walked even when their parent was hidden, so each child gets its own row
        ' lookup.
        If M.IsParent = True Then
            Dim SubMenu As MenuItem
            For Each SubMenu In M.MenuItems
                DS_AuthenticateSubitems(SubMenu)
            Next
        End If
    End Sub

    Private Sub DS_AuthenticateAllMenuItems()
        Dim MainMenu As Windows.Forms.MainMenu = CurrentForm.Menu.GetMainMenu()
        Dim Menuitems As Menu.MenuItemCollection = MainMenu.MenuItems
        Dim i As Integer
        For i = 0 To Menuitems.Count - 1
            If Menuitems.Item(i).IsParent Then 'Loading only Parent Menu Items
                DS_AuthenticateSubitems(Menuitems.Item(i))
            End If
        Next
    End Sub
#End Region

    ''' <summary>
    ''' One node for each top menu of the form that holds items, built as SubitemsToTree builds
    ''' the nodes below it.
    ''' </summary>
    Private Sub MenuItemsToTree()
        Dim MainMenu As Windows.Forms.MainMenu = CurrentForm.Menu.GetMainMenu()
        ' Only top-level items with children become root nodes; Checked mirrors Enabled, and the
        ' image index shows Visible as 1 or 0.
        For Each M As MenuItem In MainMenu.MenuItems
            If M.IsParent Then 'Loading only Parent Menu Items
                Dim T As New Windows.Forms.TreeNode
                T.Text = M.Text
                T.Checked = M.Enabled
                T.Tag = M.Tag
                T.ImageIndex = IIf(M.Visible, 1, 0)
                T.SelectedImageIndex = T.ImageIndex
                TreeToLoad.Nodes.Add(T)
                ' The recursion happens in SubitemsToTree, which adds the child nodes under T.
                SubitemsToTree(M, T)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only CallavelMenu items get nodes. Any other item's children are skipped along with it.
    ''' </summary>
    Private Sub SubitemsToTree(ByVal M As MenuItem, ByVal N As Windows.Forms.TreeNode)
        For Each SubMenu As MenuItem In M.MenuItems
            If SubMenu.GetType Is GetType(CallavelMenu) Then
                Dim T As New Windows.Forms.TreeNode
                T.Text = SubMenu.Text
                T.Checked = SubMenu.Enabled
                ' A Tag set by the column-index filter carries the row array into the node.
                T.Tag = CType(SubMenu, CallavelMenu).Tag

                If SubMenu.Visible = True Then
                    T.ImageIndex = 1
                    T.SelectedImageIndex = 1
                Else
                    T.ImageIndex = 0
                    T.SelectedImageIndex = 0
                End If

                N.Nodes.Add(T)
                SubitemsToTree(SubMenu, T)
            End If
        Next
    End Sub

End Class
