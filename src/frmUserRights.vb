' Edits the menu rights of one user: a lookup fills the user fields and loads the user's stored
' rights into the tree tv1, where each node is a menu item. A node's check mark is its Enable
' flag, its image index is its Visible flag, and its Tag holds an object array with a "Y"/"N" flag
' per action at the index constants. The privilege checkboxes show and edit the Tag of the
' selected node, and the "all" checkboxes apply one state to every node. Saving flattens the tree
' into a DataTable, one row per node, and sends it as XML to the WovenService.
Imports System.Xml
Imports Target.WovenServ
Public Class frmUserRights

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Code To Save"

    ''' <summary>
    ''' Running row number shared by the recursive calls of PrintRecursive; SaveUserDetails resets
    ''' it after each walk so the next save numbers from 1 again.
    ''' </summary>
    Dim IntSLNo As Integer = 0
    ''' <summary>
    ''' Adds one tblUserRights row for node n, then recurses into its children, so rows come out in
    ''' depth-first pre-order.
    ''' </summary>
    Private Sub PrintRecursive(ByVal n As TreeNode, ByVal DT As DataTable, ByVal Userid As Integer)

        Dim DR As DataRow, v() As Object

        DR = DT.NewRow
        DR("UserId") = Userid
        v = n.Tag

        ' A node without a Tag adds no row and returns before the child loop, so its whole subtree
        ' is left out of the save.
        If v Is Nothing Then
            Exit Sub
        End If

        ' The second-to-last Tag element is the stored menu name; the marker "X" instead builds
        ' the name from the node text followed by the parent text, so such a node needs a parent.
        If v(v.Length - 2).ToString = "X" Then
            DR("MenuName") = "X" & n.Text & n.Parent.Text
        Else
            DR("MenuName") = v(v.Length - 2).ToString
        End If
        DR("DisplayName") = n.Text.Replace("&", "")
        DR("ModifyId") = gblUserId


        If n.Checked = True Then
            DR("Enable") = "Y"
        Else
            DR("Enable") = "N"
        End If

        ' Visibility is kept only as the node's image index, so VisibleIndex (1) becomes "Y" and
        ' anything else "N".
        If n.ImageIndex = VisibleIndex Then
            DR("Visible") = "Y"
        Else
            DR("Visible") = "N"
        End If

        ' Each action flag is copied as stored in the Tag at its index constant, for example v(4)
        ' for New.
        DR("New") = v([New])
        DR("Edit") = v(Edit)
        DR("Del") = v(Delete)
        DR("Search") = v(Search)
        DR("Cancel") = v(Cancel)
        IntSLNo += 1
        DR("SlNo") = IntSLNo
        DR("Print") = v(Print)
        DR("Save") = v(Save)
        DR("Product") = "T"

        DT.Rows.Add(DR)

        Dim nn As TreeNode
        For Each nn In n.Nodes
            PrintRecursive(nn, DT, Userid)
        Next
    End Sub

    ''' <summary>
    ''' Builds a table whose columns match the row fields set in PrintRecursive, fills it from every
    ''' root of Tree, and posts it to sSaveUserRights; success or the service error is shown in a
    ''' message box.
    ''' </summary>
    Public Function SaveUserDetails(ByVal UserID As Integer, ByVal Tree As TreeView)
        Dim n As TreeNode, DT As DataTable = New DataTable("tblUserRights"), DS As DataSet = New DataSet
        With DT
            .Columns.Add("UserId", System.Type.GetType("System.Int32"))
            .Columns.Add("MenuName", System.Type.GetType("System.String"))
            .Columns.Add("Enable", System.Type.GetType("System.String"))
            .Columns.Add("Visible", System.Type.GetType("System.String"))
            .Columns.Add("New", System.Type.GetType("System.String"))
            .Columns.Add("Edit", System.Type.GetType("System.String"))
            .Columns.Add("Del", System.Type.GetType("System.String"))
            .Columns.Add("Search", System.Type.GetType("System.String"))
            .Columns.Add("Cancel", System.Type.GetType("System.String"))
            .Columns.Add("SlNo", System.Type.GetType("System.Int32"))
            .Columns.Add("Print", System.Type.GetType("System.String"))
            .Columns.Add("Save", System.Type.GetType("System.String"))
            .Columns.Add("Product", System.Type.GetType("System.String"))
            .Columns.Add("DisplayName", System.Type.GetType("System.String"))
            .Columns.Add("ModifyId", System.Type.GetType("System.Int64"))
        End With

        DS.Tables.Add(DT)

        For Each n In Tree.Nodes
            PrintRecursive(n, DS.Tables(0), UserID)
        Next

        ' Reset here so the row numbers of the next save start at 1.
        IntSLNo = 0

        Dim WovenServ As New WovenService
        Dim XD As New System.Xml.XmlDocument
        ' The service receives an XmlDocument, so the DataSet's XML text is parsed into one.
        XD.LoadXml(DS.GetXml)
        ' Only UnauthorizedAccessException is swallowed here; any other error from writing the
        ' file leaves the method before the service call.
        Try
            DS.WriteXml("C:\temp1.xml")
        Catch ex As UnauthorizedAccessException
        End Try
        Try
            WovenServ.sSaveUserRights(XD)
            MsgBox("Saved !", MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
        WovenServ.Dispose()
    End Function
#End Region

#Region " Code To Load "

    ''' <summary>
    ''' Fetches the stored rights of UserID for product "T", the same product code that
    ''' SaveUserDetails writes, and turns the returned XML into a DataSet through cnvtToDs.
    ''' </summary>
    Public Function LoadUserDetails(ByVal UserID As Integer) As DataSet
        Dim XdOutput As XmlDocument, WovenServ As New WovenService
        XdOutput = New XmlDocument
        XdOutput.LoadXml(WovenServ.sGetUserRights(UserID, "T").OuterXml)
        WovenServ.Dispose()
        Dim dsT As DataSet
        dsT = New DataSet
        dsT = cnvtToDs(XdOutput)
        Return dsT
    End Function

#End Region

#Region "Code"

    ''' <summary>
    ''' Image indexes for visible and hidden nodes, followed by the positions of the action flags
    ''' inside a node's Tag array.
    ''' </summary>
    Private Const VisibleIndex As Integer = 1
    Private Const NotVisibleIndex As Integer = 0
    Private Const [New] As Integer = 4
    Private Const Edit As Integer = 5
    Private Const Delete As Integer = 6
    Private Const Search As Integer = 7
    Private Const Print As Integer = 10
    Private Const Cancel As Integer = 8
    Private Const SLNO As Integer = 9
    Private Const Save As Integer = 11
    ''' <summary>
    ''' Counters filled by the recursive IsAll checks: bk counts visited nodes and ck counts the
    ''' matching ones; callers reset both to 0 before each check, because the fields carry over
    ''' between calls.
    ''' </summary>
    Dim ck As Long = 0
    Dim bk As Long = 0
    Dim BC As Object


    ''' <summary>
    ''' Sets the check mark on the node and every descendant; each assignment can raise
    ''' tv1_AfterCheck.
    ''' </summary>
    Public Sub EnableRecursive(ByVal Nodes As TreeNode, ByVal State As Boolean)
        Nodes.Checked = State
        Dim n As TreeNode
        For Each n In Nodes.Nodes
            EnableRecursive(n, State)
        Next
    End Sub
    Public Sub EnableAllNode(ByVal Tree As TreeView, ByVal State As Boolean)
        Dim n As TreeNode
        For Each n In Tree.Nodes
            EnableRecursive(n, State)
        Next
    End Sub
    ''' <summary>
    ''' Sets both the normal and selected image index, so the visible state looks the same whether
    ''' or not the node is selected.
    ''' </summary>
    Public Sub SetImageIndexRecursive(ByVal Nodes As TreeNode, ByVal Index As Integer)
        Nodes.ImageIndex = Index
        Nodes.SelectedImageIndex = Index
        Dim n As TreeNode
        For Each n In Nodes.Nodes
            SetImageIndexRecursive(n, Index)
        Next
    End Sub
    Public Sub SetImageIndexAllNode(ByVal Tree As TreeView, ByVal Index As Integer)
        Dim n As TreeNode
        For Each n In Tree.Nodes
            SetImageIndexRecursive(n, Index)
        Next
    End Sub
    ''' <summary>
    ''' Visits every node in the subtree, adding 1 to bk for each and 1 to ck for each one shown as
    ''' visible.
    ''' </summary>
    Public Function RecursiveIsAllVisible(ByVal Node As TreeNode, ByRef State As CheckState)
        bk += 1
        If Node.ImageIndex = VisibleIndex Then
            If State = CheckState.Indeterminate Then Exit Function
            ck += 1
            State = CheckState.Checked
        End If
        Dim Node1 As TreeNode
        For Each Node1 In Node.Nodes
            RecursiveIsAllVisible(Node1, State)
        Next
    End Function
    ''' <summary>
    ''' Turns the counts into a tri-state: with 5 nodes of which 2 are visible, ck=2 and bk=5,
    ''' giving Indeterminate; with 5 visible it is Checked, with none Unchecked. An empty tree gives
    ''' ck=bk=0 and so Checked, since that test comes first.
    ''' </summary>
    Public Function IsAllVisible(ByVal Tree As TreeView) As CheckState
        Dim State As CheckState = CheckState.Checked
        Dim Node As TreeNode
        For Each Node In Tree.Nodes
            RecursiveIsAllVisible(Node, State)
        Next
        If ck = bk Then Return CheckState.Checked
        If ck = 0 Then Return CheckState.Unchecked
        Return CheckState.Indeterminate
    End Function
    ''' <summary>
    ''' On a right click, selects the node under the pointer and opens the context menu with its
    ''' items set to that node's state.
    ''' </summary>
    Private Sub tv1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tv1.MouseDown
        If e.Button <> MouseButtons.Right Then Exit Sub
        Dim n As TreeNode = tv1.GetNodeAt(e.X, e.Y)
        If n Is Nothing Then Exit Sub
        tv1.SelectedNode = n

        ' Menu item 1 reflects Enable and item 0 reflects Visible, the same items handled by
        ' mnuEnable_Click and mnuvisible_Click.
        cmnu1.MenuItems(1).Checked = n.Checked
        If n.ImageIndex = VisibleIndex Then
            cmnu1.MenuItems(0).Checked = True
        Else
            cmnu1.MenuItems(0).Checked = False
        End If
        ' cbVisAll_CheckedChanged exits on Indeterminate, so this leaves every node unchanged.
        cbVisAll.CheckState = CheckState.Indeterminate
        cmnu1.Show(tv1, New Point(e.X, e.Y))
    End Sub
    ''' <summary>
    ''' Double click toggles the selected node between visible and hidden and gives its direct
    ''' children the same image; grandchildren keep their own state.
    ''' </summary>
    Private Sub tv1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tv1.DoubleClick
        Dim currNode, n As TreeNode, bProcessing As Boolean
        currNode = tv1.SelectedNode

        If currNode Is Nothing Then Exit Sub

        If currNode.ImageIndex = NotVisibleIndex Then
            currNode.ImageIndex = VisibleIndex
            currNode.SelectedImageIndex = VisibleIndex
        Else
            currNode.ImageIndex = NotVisibleIndex
            currNode.SelectedImageIndex = NotVisibleIndex
        End If
        If bProcessing Then Exit Sub
        For Each n In currNode.Nodes
            bProcessing = True
            n.ImageIndex = currNode.ImageIndex
            n.SelectedImageIndex = currNode.SelectedImageIndex
        Next
        bProcessing = False
        ' cup makes the CheckedChanged handler of cbVisAll return at once, so showing the
        ' recomputed state does not also apply it to every node.
        cup = True
        bk = 0 : ck = 0
        cbVisAll.CheckState = IsAllVisible(tv1)
        cup = False
        currNode.Expand()
    End Sub
    ''' <summary>
    ''' Shows the selected node's Tag flags in the privilege checkboxes; each change raises
    ''' CHeckChanged, which writes the same value back to this node's Tag and updates cbSelectAll.
    ''' </summary>
    Private Sub tv1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv1.AfterSelect
        gbPrev.Text = e.Node.Text
        Dim T() As Object
        T = e.Node.Tag

        If Not T Is Nothing Then
            If T([New]) = "Y" Then
                cbNew.Checked = True
            Else
                cbNew.Checked = False
            End If

            If T(Edit) = "Y" Then
                cbEdit.Checked = True
            Else
                cbEdit.Checked = False
            End If

            If T(Save) = "Y" Then
                cbSave.Checked = True
            Else
                cbSave.Checked = False
            End If

            If T(Search) = "Y" Then
                cbSearch.Checked = True
            Else
                cbSearch.Checked = False
            End If

            If T(Delete) = "Y" Then
                cbDelete.Checked = True
            Else
                cbDelete.Checked = False
            End If

            If T(Print) = "Y" Then
                cbPrint.Checked = True
            Else
                cbPrint.Checked = False
            End If

            If T(Save) = "Y" Then
                cbSave.Checked = True
            Else
                cbSave.Checked = False
            End If

        End If
    End Sub
    ''' <summary>
    ''' Toggles visibility of the selected node only, then recomputes the tri-state of cbVisAll
    ''' under the cup guard.
    ''' </summary>
    Private Sub mnuvisible_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuvisible.Click
        Dim n As TreeNode = tv1.SelectedNode
        If n Is Nothing Then Exit Sub

        mnuvisible.Checked = Not mnuvisible.Checked
        If mnuvisible.Checked = True Then
            n.ImageIndex = VisibleIndex
            n.SelectedImageIndex = VisibleIndex
        Else
            n.ImageIndex = NotVisibleIndex
            n.SelectedImageIndex = NotVisibleIndex
        End If

        cup = True
        bk = 0 : ck = 0
        cbVisAll.CheckState = IsAllVisible(tv1)
        cup = False

    End Sub
    Private Sub mnuEnable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEnable.Click
        Dim n As TreeNode = tv1.SelectedNode
        If n Is Nothing Then Exit Sub

        mnuEnable.Checked = Not mnuEnable.Checked
        ' Setting Checked raises tv1_AfterCheck, which passes the new state down to the children.
        n.Checked = mnuEnable.Checked

    End Sub
    ''' <summary>
    ''' Picks a user through the users help lookup and loads that user's rights into tv1; the menu
    ''' entries come from a new frmMain on which LoadMenuNames has been called.
    ''' </summary>
    Sub userHelp(Optional ByVal Repeat As Boolean = False)

        Dim auth As New Authentication

        Dim frm As New frmMain
        frm.LoadMenuNames()
        Dim gs As New clsGblSearch

        Dim UserCodeDet As clsGblSearch.UsersType, ds As DataSet
        ' In Repeat mode the lookup starts with an empty code and the user fields and
        ' tbuserCode.Tag are left as they are, so the tree shows the picked user's rights while a
        ' save still goes to the user already shown.
        If Repeat = True Then
            UserCodeDet = gs.UsersHelp("", 1, "Y", "Users Help")
        Else
            UserCodeDet = gs.UsersHelp(tbuserCode.Text, 1, "Y", "Users Help")
        End If
        If UserCodeDet.Ret = True Then
            If Repeat = False Then
                tbuserCode.Text = UserCodeDet.UserCode
                tbUserName.Text = UserCodeDet.UserName
                tbDept.Text = UserCodeDet.Dept
                tbDesig.Text = UserCodeDet.Designation
                If UserCodeDet.SampleDept.ToUpper = "Y" Then
                    tbUserLevel.Text = "Sample Department"
                End If
                ' The user id is kept in the Tag, and btnSave_Click reads it from there.
                tbuserCode.Tag = UserCodeDet.userid
            End If

            ds = LoadUserDetails(UserCodeDet.userid)
            ' Stored rights are applied through auth.Filter only when the service returned at
            ' least one table; the tree is then filled by LoadMenuItemsToTree.
            If ds.Tables.Count > 0 Then auth.Filter(frm, ds, VisibleIndex, NotVisibleIndex)
            auth.LoadMenuItemsToTree(frm, tv1)
            tv1.ExpandAll()
            cup = True
            bk = 0 : ck = 0
            cbVisAll.CheckState = IsAllVisible(tv1)
            cup = False
        End If
    End Sub

#End Region

#Region "user helf form"
    ''' <summary>
    ''' Enter or F2 in the user code box opens the lookup with the typed code.
    ''' </summary>
    Private Sub tbuserCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbuserCode.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then userHelp()
    End Sub
#End Region

#Region "Imortant Functions"
    Private Sub TextBoxKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    ''' <summary>
    ''' Checking or clearing Select All sets all six privilege boxes; Indeterminate, which
    ''' CHeckChanged sets for mixed states, changes nothing.
    ''' </summary>
    Private Sub cbSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSelectAll.CheckedChanged

        If cbSelectAll.CheckState = CheckState.Indeterminate Then Exit Sub

        If cbSelectAll.Checked = True Then
            cbNew.Checked = True
            cbDelete.Checked = True
            cbSave.Checked = True
            cbEdit.Checked = True
            cbSearch.Checked = True
            cbPrint.Checked = True
        Else
            cbNew.Checked = False
            cbDelete.Checked = False
            cbSave.Checked = False
            cbEdit.Checked = False
            cbSearch.Checked = False
            cbPrint.Checked = False

        End If

    End Sub
    ''' <summary>
    ''' Returns under cup or Indeterminate, so only a user change to Checked or Unchecked sets every
    ''' node's check mark.
    ''' </summary>
    Private Sub cbEnbALl_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbEnbALl.CheckedChanged
        If cup Then Exit Sub
        If cbEnbALl.CheckState = CheckState.Indeterminate Then Exit Sub
        EnableAllNode(tv1, cbEnbALl.Checked)
    End Sub
    ''' <summary>
    ''' Applies VisibleIndex or NotVisibleIndex to every node, under the same guards as cbEnbALl.
    ''' </summary>
    Private Sub cbVisAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbVisAll.CheckedChanged
        If cup Then Exit Sub
        If cbVisAll.CheckState = CheckState.Indeterminate Then Exit Sub
        Dim n As Integer
        If cbVisAll.Checked = True Then n = VisibleIndex Else n = NotVisibleIndex
        SetImageIndexAllNode(tv1, n)
    End Sub

    ''' <summary>
    ''' Same counting as RecursiveIsAllVisible, but a node counts in ck when its check mark is set.
    ''' </summary>
    Public Function RecursiveIsAllChecked(ByVal Node As TreeNode, ByRef State As CheckState)
        bk += 1
        If Node.Checked Then
            If State = CheckState.Indeterminate Then Exit Function
            ck += 1
            State = CheckState.Checked
        End If
        Dim Node1 As TreeNode
        For Each Node1 In Node.Nodes
            RecursiveIsAllChecked(Node1, State)
        Next
    End Function
    ''' <summary>
    ''' Tri-state of the Enable marks, worked out the same way as IsAllVisible: all checked gives
    ''' Checked, none Unchecked, a mix Indeterminate.
    ''' </summary>
    Public Function IsAllChecked(ByVal Tree As TreeView) As CheckState
        Dim State As CheckState = CheckState.Checked
        Dim Node As TreeNode
        For Each Node In Tree.Nodes
            RecursiveIsAllChecked(Node, State)
        Next
        If ck = bk Then Return CheckState.Checked
        If ck = 0 Then Return CheckState.Unchecked
        Return CheckState.Indeterminate

    End Function


    ''' <summary>
    ''' Links every control in gbPrev to CHeckChanged; the loop variable is a CheckBox, so the group
    ''' box must hold only CheckBoxes or the cast fails at run time.
    ''' </summary>
    Private Sub frmUserRights_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim cr As CheckBox
        For Each cr In gbPrev.Controls
            AddHandler cr.CheckedChanged, AddressOf CHeckChanged
        Next

    End Sub

    ''' <summary>
    ''' Saves the tree for the user id stored in tbuserCode.Tag by the lookup.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveUserDetails(Val(tbuserCode.Tag), tv1)
        ' Changes to the signed-in user's own rights only apply after logging on again.
        If Val(tbuserCode.Tag) = gblUserDet.intUserId Then MsgBox("Log off To Take Effect !", MsgBoxStyle.Information, Me.Text)
    End Sub

    ''' <summary>
    ''' Writes one privilege checkbox back into the selected node's Tag at the index chosen from the
    ''' checkbox name, then sets cbSelectAll from the six boxes.
    ''' </summary>
    Private Sub CHeckChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim s As TreeNode = tv1.SelectedNode, intIndex As Integer, T() As Object
        If s Is Nothing Then Exit Sub
        T = s.Tag
        If T Is Nothing Then Exit Sub
        intIndex = -1

        Dim cn As CheckBox = sender, ms As String
        ms = cn.Name.ToUpper
        ' The literal indexes match the constants: 4 New, 5 Edit, 6 Delete, 7 Search, 8 Cancel; a
        ' box with any other name leaves intIndex at -1 and changes nothing.
        If ms = "CBNEW" Then intIndex = 4
        If ms = "CBEDIT" Then intIndex = 5
        If ms = "CBSAVE" Then intIndex = Save
        If ms = "CBDELETE" Then intIndex = 6
        If ms = "CBPRINT" Then intIndex = Print
        If ms = "CBSEARCH" Then intIndex = 7
        If ms = "CBCANCEL" Then intIndex = 8

        If intIndex <> -1 Then

            If cn.Checked = True Then
                T(intIndex) = "Y"
            Else
                T(intIndex) = "N"
            End If
            s.Tag = T
            ' Six of six checked gives Checked and none gives Unchecked, which only confirm the
            ' boxes in cbSelectAll_CheckedChanged; a mix such as 3 of 6 gives Indeterminate.
            ' cbCancel is not part of this count.
            If (cbNew.Checked And cbDelete.Checked And cbSave.Checked And cbEdit.Checked And cbSearch.Checked And cbPrint.Checked) = True Then
                cbSelectAll.CheckState = CheckState.Checked
            ElseIf (cbNew.Checked = False And cbDelete.Checked = False And cbSave.Checked = False And cbEdit.Checked = False And cbSearch.Checked = False And cbPrint.Checked = False) = True Then
                cbSelectAll.CheckState = CheckState.Unchecked
            Else
                cbSelectAll.CheckState = CheckState.Indeterminate
            End If

        End If
    End Sub

    ''' <summary>
    ''' Gives every child the check state of e.Node; each assignment raises this handler again, so
    ''' the change spreads through the whole subtree.
    ''' </summary>
    Private Sub tv1_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv1.AfterCheck
        'Check All the Sub Nodes When any node is checked.
        cup = True
        Dim bmulticheck As Boolean
        If bmulticheck = True Then Exit Sub
        Dim n As TreeNode
        For Each n In e.Node.Nodes
            bmulticheck = True
            n.Checked = e.Node.Checked
        Next
        bmulticheck = False
        ' The counters are reset before IsAllChecked, since the fields keep the totals of earlier
        ' checks.
        bk = 0 : ck = 0
        cbEnbALl.CheckState = IsAllChecked(tv1)
        cup = False
    End Sub

#End Region

#Region "Menu Search"
    ''' <summary>
    ''' Set by the first match so the rest of the search stops, and reset by SearchMenu before each
    ''' search.
    ''' </summary>
    Private bfound As Boolean = False
    ''' <summary>
    ''' Guard flag; while True, the "all" checkbox handlers ignore changes that the code itself
    ''' makes.
    ''' </summary>
    Private cup As Boolean = False
    ''' <summary>
    ''' Depth-first pre-order search; a node matches when its text contains the trimmed search text,
    ''' ignoring case, and the first match is selected, expanded and focused.
    ''' </summary>
    Public Function RecursiveSearch(ByVal Node As TreeNode)


        If Node.Text.ToUpper.LastIndexOf(Trim(tbSearch.Text).ToUpper) > -1 Then
            bfound = True
            tv1.SelectedNode = Node
            Node.Expand()
            tv1.Focus()
            Exit Function
        End If

        If bfound Then Exit Function
        Dim Node1 As TreeNode
        For Each Node1 In Node.Nodes
            If bfound Then Exit Function
            RecursiveSearch(Node1)
        Next
    End Function
    ''' <summary>
    ''' Searches the roots in order and stops once bfound is set, so only the first match in tree
    ''' order is shown.
    ''' </summary>
    Public Function MenuSearch(ByVal Tree As TreeView) As CheckState
        Dim State As CheckState = CheckState.Checked
        Dim Node As TreeNode
        For Each Node In Tree.Nodes
            If bfound Then Exit Function
            RecursiveSearch(Node)
        Next
    End Function
    Public Sub SearchMenu()
        ' Cleared first so a result left from the last search cannot stop this one.
        bfound = False
        MenuSearch(tv1)
        If bfound = False Then
            MsgBox("Menu Not Found !", MsgBoxStyle.Exclamation, Me.Text)
            tbSearch.Focus()
        End If
    End Sub


    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        SearchMenu()
    End Sub

    Private Sub tbSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSearch.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        SearchMenu()
    End Sub
#End Region

    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        userHelp()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads another picked user's rights into the tree without changing the current user.
    ''' </summary>
    Private Sub BtnRepeat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRepeat.Click
        userHelp(True)
    End Sub
End Class
