''' <summary>
''' Color Template Buyerwise: the colours a buyer's orders pick from. The template of a buyer is
''' kept in tblColor_Template_Detail under the buyer's id (Color_Template_Id), one row a colour,
''' which is what clsGblSearch.ColorTemplateHelp lists.
''' </summary>
Public Class FormColorTemplate
    ''' <summary>
    ''' Grid column numbers. Column 1 holds the colour code, with the ColorId in its cell tag for
    ''' GridColors to read. Column 2 holds the description.
    ''' </summary>
    Private Const COLCODE As Integer = 1
    Private Const COLDESC As Integer = 2
    ''' <summary>
    ''' Holds "" when no operation is chosen, otherwise "New", "Edit" or "Delete" from the toolbar.
    ''' It decides whether BuyerHelp loads the saved template and which path Save takes.
    ''' </summary>
    Private OpType As String = ""
    ''' <summary>
    ''' Pale background for the buyer box, whose value comes from the buyer lookup opened by F1 or
    ''' Help.
    ''' </summary>
    Private intHlpColor As Color = Color.FromArgb(247, 254, 214)

    Private Sub FormColorTemplate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With grdColors
            .MaxCols = 2
            ' Row 0 is the header row, so the captions go there and data rows start at 1.
            .Row = 0
            .Col = COLCODE : .Text = "Color Code"
            .Col = COLDESC : .Text = "Color Description"
            .ColWidth(COLCODE) = 15
            .ColWidth(COLDESC) = 40
        End With
        txtBuyer.BackColor = intHlpColor
        Init()
    End Sub

    ''' <summary>
    ''' Returns the form to idle: no buyer, an empty grid, inputs disabled and OpType cleared. Add,
    ''' Edit, Delete and Mode all pass through here first; Help, Save and Exit do not.
    ''' </summary>
    Private Sub Init()
        OpType = ""
        txtBuyer.Text = ""
        txtBuyer.Tag = ""
        ClearGrid()
        EnaDis(False)
        modCommon.ToolbarWhenEditOrExit(tbrGeneral)
        tbrGeneral.Buttons(0).Visible = True
        tbrGeneral.Buttons(2).Visible = True
    End Sub

    Private Sub ClearGrid()
        ' Dropping to 0 rows first discards every cell's text and tag, then 10 empty rows are
        ' made. So no ColorId from an earlier buyer reaches GridColors.
        grdColors.MaxRows = 0
        grdColors.MaxRows = 10
    End Sub

    Private Sub EnaDis(ByVal Ena As Boolean)
        txtBuyer.Enabled = Ena
        grdColors.Enabled = Ena
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' Save has no operation of its own. It runs DeleteTemplate when OpType is "Delete" and
        ' SaveTemplate otherwise, so New and Edit both rebuild the buyer's whole template.
        Select Case e.Button.Tag
            Case "Add"
                Init()
                OpType = "New"
                EnaDis(True)
                modCommon.ToolbarWhenAdd(tbrGeneral)
                txtBuyer.Focus()
            Case "Edit", "Delete"
                Init()
                OpType = e.Button.Tag
                EnaDis(True)
                modCommon.ToolbarWhenAdd(tbrGeneral)
                ' For Delete only the buyer can be changed; the grid just shows the colours that
                ' will be removed.
                If OpType = "Delete" Then grdColors.Enabled = False
                BuyerHelp()
            Case "Help"
                BuyerHelp()
            Case "Save"
                If OpType = "Delete" Then
                    DeleteTemplate()
                Else
                    SaveTemplate()
                End If
            Case "Mode"
                Init()
            Case "Exit"
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Picks the buyer; on Edit, Delete or Search the buyer's template is shown.
    ''' </summary>
    Private Sub BuyerHelp()
        Dim objSearch As New clsGblSearch
        Dim Ret As clsGblSearch.BuyerType = objSearch.BuyerHelp(Trim(txtBuyer.Text))
        ' Cancelling the lookup leaves the buyer box and the grid as they were.
        If Not Ret.Ret Then Exit Sub
        txtBuyer.Text = Trim(Ret.Buyer)
        ' Save and Delete check this tag, and 0 means no buyer has been picked.
        txtBuyer.Tag = Ret.BuyerId
        ' A new template starts from the empty grid, so saved colours are loaded only for Edit,
        ' Delete or a lookup with no operation chosen.
        If OpType <> "New" Then Retrieve(Ret.BuyerId)
        ' With no operation chosen, the loaded template is shown read-only.
        If OpType = "" Then EnaDis(False)
    End Sub

    Public Sub Retrieve(ByVal BuyerId As Long)
        ClearGrid()
        Dim ds As DataSet = modCommon.GetDataSet(New WovenServ.WovenService().FillDatasetFromQuery( _
            "select C.ColorId, C.ColorCode, C.ColorDesc from tblColorMst C, tblColor_Template_Detail T where C.ColorId = T.ColorId and T.Color_Template_Id = @BuyerId order by C.ColorCode", _
            Params(BuyerId)).OuterXml, "")
        If ds.Tables.Count = 0 Then Exit Sub
        ' The grid keeps at least the 10 rows from ClearGrid. For example, 14 saved colours raise
        ' MaxRows to 14, while 3 fill rows 1 to 3 and leave 7 blank.
        If ds.Tables(0).Rows.Count > grdColors.MaxRows Then grdColors.MaxRows = ds.Tables(0).Rows.Count
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            With grdColors
                .Row = i + 1
                .Col = COLCODE
                .Text = Trim(ds.Tables(0).Rows(i)("ColorCode"))
                ' The ColorId goes in the tag of the code cell, where GridColors reads it back on
                ' Save.
                .CellTag = Val(ds.Tables(0).Rows(i)("ColorId"))
                .Col = COLDESC
                .Text = Trim(ds.Tables(0).Rows(i)("ColorDesc"))
            End With
        Next
    End Sub

    Private Function Params(ByVal BuyerId As Long, Optional ByVal ColorId As Long = 0) As WovenServ.SqlParameter()
        Dim pBuyer As New WovenServ.SqlParameter, pColor As New WovenServ.SqlParameter
        pBuyer.ParameterName = "@BuyerId" : pBuyer.DbType = WovenServ.DbType.Int64 : pBuyer.Value = BuyerId
        pColor.ParameterName = "@ColorId" : pColor.DbType = WovenServ.DbType.Int64 : pColor.Value = ColorId
        Return New WovenServ.SqlParameter() {pBuyer, pColor}
    End Function

    ''' <summary>
    ''' The colour ids of the grid, each once; rows without a colour are skipped.
    ''' </summary>
    Public Function GridColors() As List(Of Long)
        Dim ids As New List(Of Long)
        For r As Integer = 1 To grdColors.MaxRows
            grdColors.Row = r
            grdColors.Col = COLCODE
            ' Blank or cleared rows have a tag of 0 and are skipped, and repeated ids are added
            ' once. For example, tags 5, 0, 5 and 9 give the list 5, 9.
            If Val(grdColors.CellTag) > 0 AndAlso Not ids.Contains(Val(grdColors.CellTag)) Then ids.Add(Val(grdColors.CellTag))
        Next
        Return ids
    End Function

    Public Function SaveTemplate() As Boolean
        If Val(txtBuyer.Tag) = 0 Then
            MsgBox("Select the Buyer", MsgBoxStyle.Information, Me.Text)
            txtBuyer.Focus()
            Return False
        End If
        Dim ids = GridColors()
        If ids.Count = 0 Then
            MsgBox("Select atleast one Color", MsgBoxStyle.Information, Me.Text)
            grdColors.Focus()
            Return False
        End If
        Dim Ws As New WovenServ.WovenService
        ' The template is replaced, not merged: every row for the buyer is deleted, then one row
        ' is inserted per id.
        Dim strRes As String = Ws.EcecuteQuery("delete from tblColor_Template_Detail where Color_Template_Id = @BuyerId", Params(Val(txtBuyer.Tag)))
        For Each id In ids
            ' The service reports failure as a string starting with "Error". Once the delete or
            ' any insert fails, no more inserts run and that message is shown.
            If strRes.StartsWith("Error") Then Exit For
            strRes = Ws.EcecuteQuery("insert into tblColor_Template_Detail (Color_Template_Id, ColorId) values (@BuyerId, @ColorId)", Params(Val(txtBuyer.Tag), id))
        Next
        If strRes.StartsWith("Error") Then
            MsgBox(strRes, MsgBoxStyle.Critical, Me.Text)
            Return False
        End If
        MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
        Init()
        Return True
    End Function

    Public Function DeleteTemplate() As Boolean
        If Val(txtBuyer.Tag) = 0 Then
            MsgBox("Select the Buyer", MsgBoxStyle.Information, Me.Text)
            Return False
        End If
        ' Answering No returns False and leaves the template untouched.
        If MsgBox("Do You Want to Delete ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Return False
        Dim strRes As String = New WovenServ.WovenService().EcecuteQuery("delete from tblColor_Template_Detail where Color_Template_Id = @BuyerId", Params(Val(txtBuyer.Tag)))
        If strRes.StartsWith("Error") Then
            MsgBox(strRes, MsgBoxStyle.Critical, Me.Text)
            Return False
        End If
        MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
        Init()
        Return True
    End Function

    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        If e.KeyCode = Keys.F1 Then BuyerHelp()
        If e.KeyCode = Keys.Enter Then grdColors.Focus()
    End Sub

    ''' <summary>
    ''' F1 on a row picks its colour from the colour master; Delete clears the row.
    ''' </summary>
    Private Sub grdColors_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles grdColors.KeyDownEvent
        With grdColors
            ' Each key acts on the active row, so Row is set to it before any cell is read or
            ' written.
            .Row = .ActiveRow
            If e.keyCode = Keys.F1 Then
                .Col = COLCODE
                ' The text already in the code cell starts the colour master search.
                Dim Ret As clsGblSearch.ColorType = New clsGblSearch().ColorMaster("", "Color(Master)", Trim(.Text))
                If Not Ret.Ret Then Exit Sub
                .Col = COLCODE : .Text = Trim(Ret.ColorCode) : .CellTag = Ret.ColorId
                .Col = COLDESC : .Text = Trim(Ret.ColorDesc)
                ' Picking on the last row adds one, so 10 rows become 11. An empty row then always
                ' stays below for the next colour.
                If .ActiveRow = .MaxRows Then .MaxRows = .MaxRows + 1
            ElseIf e.keyCode = Keys.Delete Then
                ' Setting the tag to "" makes Val give 0, so GridColors drops this row on Save.
                .Col = COLCODE : .Text = "" : .CellTag = ""
                .Col = COLDESC : .Text = ""
            End If
        End With
    End Sub

    Private Sub FormColorTemplate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F9 acts as a click on toolbar button 4 and F5 resets the form, each only while that
        ' button is visible. F8 closes the form at any time.
        If e.KeyCode = Keys.F9 AndAlso tbrGeneral.Buttons(4).Visible Then tbrGeneral_ButtonClick(tbrGeneral, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4)))
        If e.KeyCode = Keys.F5 AndAlso tbrGeneral.Buttons(5).Visible Then Init()
        If e.KeyCode = Keys.F8 Then Me.Close()
    End Sub
End Class
