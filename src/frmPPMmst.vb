Imports System.Text
''' <summary>
''' The PPM master (tblppmst): the pre-production meeting checklist items that frmPPMsheet lists in
''' their serial order and its PPMHelp picks from. No file held this form; frmMain opens it (Tag
''' "PPM") with its toolbar (tbrGeneral), and it is written from that caller and from what the
''' sheet reads: each item's description, type and serial number.
''' </summary>
Public Class frmPPMmst
    Inherits System.Windows.Forms.Form

    Friend WithEvents tbrGeneral As New ToolBar
    Friend WithEvents txtDesc As New TextBox
    Friend WithEvents txtType As New TextBox
    Friend WithEvents txtSlno As New TextBox
    ''' <summary>
    ''' Set to "New" by Add and "Edit" by Edit so that Save picks insert or update; Save and Cancel
    ''' reset it to "".
    ''' </summary>
    Private OpType As String = ""

    Public Sub New()
        ' Each entry is "Tag|caption", and an entry with an empty tag becomes a separator.
        ' ButtonClick tells the buttons apart by these tags.
        Dim buttons() As String = {"Add|New", "Edit|Edit", "Delete|Delete", "|", "Save|Save", "Mode|Cancel", "|", "Exit|Close", "Help|Search"}
        For i As Integer = 0 To buttons.Length - 1
            Dim b As New ToolBarButton(Split(buttons(i), "|")(1))
            b.Tag = Split(buttons(i), "|")(0)
            If b.Tag = "" Then b.Style = ToolBarButtonStyle.Separator
            b.ImageIndex = Array.IndexOf(New Integer() {0, 1, 2, -1, 3, 4, -1, 5, 6}, i)
            tbrGeneral.Buttons.Add(b)
        Next
        tbrGeneral.Appearance = ToolBarAppearance.Flat
        tbrGeneral.ShowToolTips = True
        ' The three rows are stacked 30 pixels apart starting at y = 50, with each label nudged 3
        ' pixels down to line up with its box.
        Dim y As Integer = 50
        For Each field As Object() In New Object()() {New Object() {"Description", txtDesc}, New Object() {"Type", txtType}, New Object() {"Serial No", txtSlno}}
            Controls.Add(New Label With {.Text = field(0), .Location = New Point(12, y + 3), .Size = New Size(90, 20)})
            CType(field(1), TextBox).Location = New Point(110, y)
            CType(field(1), TextBox).Size = New Size(300, 22)
            Controls.Add(CType(field(1), Control))
            y += 30
        Next
        Controls.Add(tbrGeneral)
        ' After the three rows y is 140, so the client area is 150 pixels high.
        ClientSize = New Size(430, y + 10)
        KeyPreview = True
        Text = "PPM Master"
    End Sub

    Private Sub frmPPMmst_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form opens empty and locked until Add, Edit or Help is used.
        Clear()
        ToolbarWhenLoad(tbrGeneral)
    End Sub

    Private Sub Clear()
        ' txtDesc.Tag holds the PPId of the item on screen, and Run sends it as @PPId. 0 means no
        ' item has been loaded.
        txtDesc.Text = "" : txtDesc.Tag = 0
        txtType.Text = ""
        txtSlno.Text = ""
        Enable(False)
    End Sub

    Private Sub Enable(ByVal blnEnable As Boolean)
        txtDesc.Enabled = blnEnable
        txtType.Enabled = blnEnable
        txtSlno.Enabled = blnEnable
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                Clear()
                OpType = "New"
                Enable(True)
                ToolbarWhenAdd(tbrGeneral)
                txtDesc.Focus()
            Case "Edit"
                OpType = "Edit"
                Enable(True)
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                ' The row removed is the one whose PPId is in txtDesc.Tag, as set by Help.
                If MsgBox("Do you want to delete ?", MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then Exit Sub
                Run("delete from tblppmst where PPId = @PPId")
                Clear()
                ToolbarWhenLoad(tbrGeneral)
            Case "Save"
                ' Only the description is required; type and serial number may be blank.
                If Trim(txtDesc.Text) = "" Then
                    MsgBox("Enter the description", MsgBoxStyle.Information, Text)
                    txtDesc.Focus()
                    Exit Sub
                End If
                If OpType = "New" Then
                    ' The new id is the highest PPId plus one, e.g. max 12 gives 13, and an empty
                    ' table gives 1 through ifnull. It is stored in the Tag before Run so the
                    ' insert picks it up as @PPId.
                    txtDesc.Tag = Val(Rows("select ifnull(max(PPId), 0) + 1 as PPId from tblppmst").Rows(0)("PPId"))
                    Run("insert into tblppmst (PPId, PPDesc, Type, Slno) values (@PPId, @PPDesc, @Type, @Slno)")
                Else
                    Run("update tblppmst set PPDesc = @PPDesc, Type = @Type, Slno = @Slno where PPId = @PPId")
                End If
                MsgBox("Record Saved.", MsgBoxStyle.Information, Text)
                OpType = ""
                Clear()
                ToolbarWhenLoad(tbrGeneral)
            Case "Mode"
                OpType = ""
                Clear()
                ToolbarWhenLoad(tbrGeneral)
            Case "Help"
                ' When Ret is false nothing was chosen and the form is left as it was. The serial
                ' number comes from a separate query on the chosen id.
                Dim found As clsGblSearch.PPMType = New clsGblSearch().PPMHelp()
                If found.Ret Then
                    txtDesc.Tag = found.PPId
                    txtDesc.Text = found.PPDesc
                    txtType.Text = found.Type
                    txtSlno.Text = Rows("select Slno from tblppmst where PPId = " & Val(found.PPId)).Rows(0)("Slno")
                    ToolbarWhenDisplay(tbrGeneral)
                End If
            Case "Exit"
                Close()
        End Select
    End Sub

    ''' <summary>Runs the statement with the item on screen as its parameters.</summary>
    Private Sub Run(ByVal sql As String)
        ' Every statement receives all four parameters whether it uses them or not. Val turns
        ' blank or non-numeric text into 0, and "12a" gives 12.
        Dim values() As WovenServ.SqlParameter = {
            New WovenServ.SqlParameter With {.ParameterName = "@PPId", .Value = Val(txtDesc.Tag)},
            New WovenServ.SqlParameter With {.ParameterName = "@PPDesc", .Value = Trim(txtDesc.Text)},
            New WovenServ.SqlParameter With {.ParameterName = "@Type", .Value = Trim(txtType.Text)},
            New WovenServ.SqlParameter With {.ParameterName = "@Slno", .Value = Val(txtSlno.Text)}}
        ' The statement runs through FillDatasetFromQuery and its result is discarded.
        Call New WovenServ.WovenService().FillDatasetFromQuery(sql, values)
    End Sub

    Private Function Rows(ByVal sql As String) As DataTable
        ' The XML returned by ExecuteQuery is rebuilt into a DataSet by GetDataSet, and its first
        ' table is returned. Callers read Rows(0), so they expect at least one row.
        Return modCommon.GetDataSet(New WovenServ.WovenService().ExecuteQuery(sql).OuterXml, "").Tables(0)
    End Function

End Class
