' Handles the events of the scheduling form's two grids: it copies rows picked in Grddetails back
' into one cell of grdUser, keeps at most one row ticked in grdUser's first column, sets whole
' checkbox columns at once and recomputes plan dates. Plan dates go through the DataTable TempDT.
' createTempTable adds its columns once, LoadTempTable copies each grid row into it, and
' UpdatePlanDate sets the ticked row's date from a date picker before CalcPlanDate passes dates on
' to rows that depend on another row. The date pickers call Evaluate only while their own radio
' button is checked, and a thumbnail routine scales an image to fit the photo box.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient

Partial Public Class frmShedTA
	Inherits System.Windows.Forms.Form 
	

    ''' <summary>
    ''' Column numbers as integers; the members are not declared in numeric order, so a member's
    ''' value, not its place in the list, gives the column.
    ''' </summary>
    Public Enum DCol As Integer
        ColTaskName = 2
        lEADDAYS = 4
        Shipdate = 3
        ColDepend = 5
        ColDescription = 8
        ColRemarks = 7
        ColUserName = 6
        ColPurpose = 9
        AdvDays = 10
    End Enum

    Public Enum DcolNew As Integer
        Selected = 1
        UserName = 2
        UserCode = 3
        Dept = 4
        EmailId = 5
        IntimateBefore = 6
        Completed = 7
    End Enum

   ''' <summary>
   ''' Collects every Grddetails row whose column 1 value is 1 and writes the result into the
   ''' grdUser cell at gar and gac. Column 2 tags are joined with commas, column 2 texts with " | "
   ''' and column 6 texts with commas, each with a trailing separator, so ticked rows tagged 5 and 8
   ''' give "5,8,".
   ''' </summary>
   Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim strDays As String
        Dim strPlan As String
        Dim strDepId As String
        Dim strLeadTime As String
        Dim iCnt As Integer
        Dim arrListVw(lvUsers.SelectedItems.Count - 1) As Integer
        Dim intCol As Integer
        Dim intLeadTime As Integer
        Dim intRW As Integer

        ' intCol holds the active row number, so focus can go back to column 6 of that row once
        ' the panel is hidden.
        intCol = grdUser.ActiveRow

        Try

            For intRW = 1 To Grddetails.MaxRows

                With Grddetails
                    .Row = intRW
                    .Col = 1
                    If .Value = 1 Then
                        .Col = 2
                        strDepId = strDepId & .CellTag & ","
                        strLeadTime = strLeadTime & .Text & " | "

                        .Col = 6
                        strDays = strDays & .Text & ","

                        .Col = 7
                        ' This is overwritten on every ticked row, so only the last ticked row's
                        ' column 7 value reaches Colcompleted.
                        intLeadTime = .Value
                    End If
                End With

            Next

            With grdUser
                .Row = gar
                .Col = gac
                .CellTag = strDepId
                .Text = strLeadTime
                If strPlan <> "" Then
                    .Col = ColCancelAll
                    .CellTag = strPlan
                    .Col = ColSnoozeall
                    .Text = strPlan
                End If
                .Col = coldays
                .Text = strDays
                .Col = Colcompleted
                .Value = intLeadTime
            End With

            PnlnewUser.Visible = False
            grdUser.SetActiveCell(6, intCol)
            grdUser.Focus()

        Catch Excep As Exception
            MsgBox(Excep.Message)
        End Try
   End Sub

    ''' <summary>
    ''' Closes the panel without copying anything and puts focus back on column 6 of the active row.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim intCol As Integer
        PnlnewUser.Visible = False
        intCol = grdUser.ActiveRow
        grdUser.SetActiveCell(6, intCol)
        grdUser.Focus()
    End Sub

    ''' <summary>
    ''' Sets ColSnoozeall to 1 in every row when the box is checked and to 0 when it is cleared;
    ''' with no rows the loop does nothing.
    ''' </summary>
    Private Sub Chkcompleted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chkcompleted.CheckedChanged
        Dim I As Integer
        With grdUser
            If Chkcompleted.Checked = True Then

                For I = 1 To .MaxRows
                    .Row = I
                    .Col = ColSnoozeall
                    .Value = 1
                Next
            Else

                For I = 1 To .MaxRows
                    .Row = I
                    .Col = ColSnoozeall
                    .Value = 0
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same pattern as Chkcompleted, applied to the ColCancelAll column.
    ''' </summary>
    Private Sub chkdontshow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkdontshow.CheckedChanged
        Dim I As Integer
        With grdUser
            If chkdontshow.Checked = True Then
                For I = 1 To .MaxRows
                    .Row = I
                    .Col = ColCancelAll
                    .Value = 1
                Next
            Else
                For I = 1 To .MaxRows
                    .Row = I
                    .Col = ColCancelAll
                    .Value = 0
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Only lowercase letters are rejected; uppercase letters and punctuation still get through. A
    ''' rejected key also empties the whole box, and the key itself is discarded.
    ''' </summary>
    Private Sub txtrefid_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtrefid.KeyPress
        If CStr(e.KeyChar) >= "a" And CStr(e.KeyChar) <= "z" Then
            MsgBox("Enter the Numeric  Value")
            txtrefid.Focus()
            txtrefid.Clear()
            e.Handled = True
        End If
    End Sub

   'UPGRADE_WARNING: Event grdUser.Enter may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
   Private Sub grdUser_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdUser.Enter

        ' Sets NENTER and colours columns 2 through colActDays of the active row. BlockMode must
        ' be on so that BackColor covers the Row/Col to Row2/Col2 range, and it is turned off
        ' again so later single-cell writes do not act on a block.
        With grdUser
            NENTER = True
            .Row = .ActiveRow
            .Row2 = .ActiveRow
            .BlockMode = True
            .Col = 2
            .Col2 = colActDays
            .BackColor = MROWSELCOLOR
            .BlockMode = False
        End With

    End Sub

   Private Sub grdUser_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdUser.Leave
   End Sub

   Private Sub grdUser_LeaveCell(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_LeaveCellEvent) Handles grdUser.LeaveCell

   End Sub

   'UPGRADE_WARNING: Event frmShedTA.Closing may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
   Private Sub frmShedTA_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

      ' CloseFlag is cleared both here and in Closed, so it ends up False by either path.
      CloseFlag = False

    End Sub

   'UPGRADE_WARNING: Event frmShedTA.Closed may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
   Private Sub frmShedTA_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
      CloseFlag = False
    End Sub

   Private Sub lblTemplate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTemplate.Click
        TATemplateHelp("", "")


   End Sub

   ''' <summary>
   ''' F2 and Enter do the same thing; note that the lookup text comes from txtref, not from
   ''' txtTemplate.
   ''' </summary>
   Private Sub txtTemplate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTemplate.KeyDown
      If e.KeyCode = System.Windows.Forms.Keys.F2 Then
            TATemplateHelp(Trim(txtref.Text), "")
      ElseIf e.KeyCode = System.Windows.Forms.Keys.Enter Then
            TATemplateHelp(Trim(txtref.Text), "")
      End If
   End Sub

   Private Sub grdUser_EditChange(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_EditChangeEvent) Handles grdUser.EditChange

   End Sub

   Private Sub grdUser_Advance(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_AdvanceEvent) Handles grdUser.Advance
      
   End Sub

   ''' <summary>
   ''' Returns False and shows a message as soon as a second row with column 1 equal to 1 is found,
   ''' and True when zero or one row is ticked. For example, with rows 2 and 5 ticked the message
   ''' appears on reaching row 5. The function has no declared type, so it returns an Object.
   ''' </summary>
   Private Function MarkGrid() 'Used to select the number of rows.
        Dim InitFlag As Boolean
        Dim j As Integer

        'Sets InitFlag to false

        InitFlag = False

        With grdUser

            For j = 1 To .MaxRows
                .Row = j
                .Col = 1
                If Val(.Text) = 1 Then
                    If InitFlag = True Then
                        MsgBox("Select Option One Row Only", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, Me.Text)
                        MarkGrid = False
                        Exit Function
                    End If
                    InitFlag = True
                End If
            Next
            MarkGrid = True
        End With
    End Function

    ''' <summary>
    ''' A click in column 1 is kept only when MarkGrid allows it; otherwise the cell is reset to 0.
    ''' MarkGrid moves Row and Col while scanning, which is why the active cell is selected again
    ''' before writing.
    ''' </summary>
    Private Sub grdUser_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_ClickEvent) Handles grdUser.ClickEvent
        
        With grdUser
            If .ActiveCol = 1 Then
                If MarkGrid() Then
                    .Row = .ActiveRow
                    .Col = .ActiveCol
                    .Text = 1
                Else
                    .Row = .ActiveRow
                    .Col = .ActiveCol
                    .Text = 0
                End If
            End If

        End With
    End Sub


    ''' <summary>
    ''' Must run once before LoadTempTable; a second call would add column names that already exist,
    ''' which DataTable rejects.
    ''' </summary>
    Private Function createTempTable()
        With TempDT
            .Columns.Add("Dependid", Type.GetType("System.Int64"))
            .Columns.Add("LeadDays", Type.GetType("System.Int64"))
            .Columns.Add("PlanDt", Type.GetType("System.String"))
        End With
    End Function

    ''' <summary>
    ''' Clear removes rows but keeps the columns, so the table can be reloaded again and again. Each
    ''' grid row becomes one row: Dependid from the ColTaskName tag, LeadDays from column 4 and
    ''' PlanDt from column 3's trimmed text. Val turns an empty tag or text into 0.
    ''' </summary>
    Private Function LoadTempTable()
        Dim i As Integer

        With grdUser
            TempDT.Clear()
            For i = 1 To .MaxRows
                TempDR = TempDT.NewRow
                .Row = i
                .Col = ColTaskName
                TempDR("Dependid") = Val(.CellTag)
                .Col = 4
                TempDR("LeadDays") = Val(.Text)
                .Col = 3
                TempDR("PlanDt") = Trim(.Text)
                TempDT.Rows.Add(TempDR)
            Next
        End With

    End Function

    ''' <summary>
    ''' Writes the date as a short date string into the first row with a matching Dependid; if no
    ''' row matches, nothing changes.
    ''' </summary>
    Private Function UpdateTempTable(ByVal DependId As Integer, ByVal PlanDtt As Date)
        Dim DR() As DataRow

        DR = TempDT.Select("Dependid = '" & DependId & "'")

        If DR.Length > 0 Then
            DR(0).Item("PlanDt") = PlanDtt.ToShortDateString()
        End If

    End Function

    ''' <summary>
    ''' For each unticked row, finds the TempDT row whose Dependid equals this row's column 5 tag,
    ''' the row it depends on. When that row has a plan date, this row's date becomes that date
    ''' minus its lead days in ship-date mode, or plus them otherwise. For example, a dependency
    ''' dated the 20th with 5 lead days gives the 15th or the 25th. The result is also stored under
    ''' this row's own id.
    ''' </summary>
    Private Function CalcPlanDate()


        Dim intRw As Integer
        Dim intLeadDays As Integer
        Dim dtPlanDt As Date
        Dim intDependid As Integer
        Dim DR() As DataRow

        With grdUser
            ' There is a single pass from top to bottom, so a row sees a dependency's new date
            ' only if that dependency is above it in the grid.
            For intRw = 1 To .MaxRows
                .Row = intRw
                .Col = 1
                If Val(.Text) <> 1 Then
                    .Col = 2
                    intDependid = Val(.CellTag)
                    .Col = 4
                    intLeadDays = Val(.Text)
                    .Col = 5
                    DR = TempDT.Select("Dependid = '" & Val(.CellTag) & "'")

                    If DR.Length > 0 Then
                        If Trim(DR(0).Item("PlanDt")) <> "" Then
                            ' The stored string is turned back into a Date implicitly, which
                            ' Option Strict Off allows; an empty value was ruled out just above.
                            dtPlanDt = DR(0).Item("PlanDt")
                            If RBtnShipDt.Checked = True Then
                                .Col = 3
                                .Text = dtPlanDt.AddDays(Val(intLeadDays) * (-1))
                                UpdateTempTable(intDependid, dtPlanDt.AddDays(Val(intLeadDays) * (-1)))
                            Else
                                .Col = 3
                                .Text = dtPlanDt.AddDays(intLeadDays)
                                UpdateTempTable(intDependid, dtPlanDt.AddDays(intLeadDays))
                            End If
                        End If
                    End If
                End If
            Next
        End With
    End Function

    ''' <summary>
    ''' Sets the ticked row's date from DTPShift minus its lead days in ship-date mode, or from
    ''' DTPPackage plus its lead days otherwise. It then calls CalcPlanDate to pass the change on,
    ''' so TempDT must already have been loaded.
    ''' </summary>
    Private Function UpdatePlanDate()
        Dim intRw As Integer
        Dim intLeadDays As Integer
        Dim dtPlanDt As Date
        Dim intDependid As Integer

        With grdUser
            For intRw = 1 To .MaxRows
                .Row = intRw
                .Col = 1
                If Val(.Text) = 1 Then
                    .Col = 2
                    intDependid = Val(.CellTag)
                    .Col = 4
                    intLeadDays = Val(.Text)
                    .Col = 3
                    If RBtnShipDt.Checked = True Then
                        dtPlanDt = DTPShift.Value
                        intLeadDays = intLeadDays * (-1)
                        .Text = dtPlanDt.AddDays(intLeadDays)
                        UpdateTempTable(intDependid, dtPlanDt.AddDays(intLeadDays))
                    Else
                        dtPlanDt = DTPPackage.Value
                        .Text = dtPlanDt.AddDays(intLeadDays)
                        UpdateTempTable(intDependid, dtPlanDt.AddDays(intLeadDays))
                    End If
                End If
            Next
        End With
        CalcPlanDate()
    End Function

    ''' <summary>
    ''' Only order-date mode reacts to this picker, so changing it while ship-date mode is selected
    ''' does nothing.
    ''' </summary>
    Private Sub DTPPackage_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPPackage.ValueChanged
        If RBtnOrderDt.Checked = True Then
            Evaluate()
        End If
    End Sub

    Private Sub DTPShift_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPShift.ValueChanged
        If RBtnShipDt.Checked = True Then
            Evaluate()
        End If
    End Sub

    ''' <summary>
    ''' A Tag of 0 or one that is not numeric means no order is loaded, so nothing is fetched.
    ''' </summary>
    Private Sub BtnImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImage.Click
        If Val(txtOrderNo.Tag) = 0 Then Exit Sub
        RetriveImage(Val(txtOrderNo.Tag))
    End Sub

    ''' <summary>
    ''' Stops when there is no order id or when GetImageId returns 0, and only then calls
    ''' UpdateXMlFile.
    ''' </summary>
    Private Sub ShowPicture()

        Dim imgId As Integer

        If Val(txtOrderNo.Tag) = 0 Then Exit Sub

        imgId = GetImageId(txtOrderNo.Tag)
        If Val(imgId) = 0 Then Exit Sub
        UpdateXMlFile(imgId)
    End Sub

    Private Sub RetriveImage(ByVal IntOrderId As Integer)


    
    End Sub


    ''' <summary>
    ''' Fits the image to the photo box while keeping its aspect ratio. A wide image takes the box
    ''' width and a height of width divided by the ratio; for example, 800x400 in a 200-wide box
    ''' gives ratio 2 and height 100. A tall image takes the box height and a width of height times
    ''' the ratio.
    ''' </summary>
    Private Sub Compress(ByVal img As Image)

        Dim Width As Integer
        Dim Width1 As Integer
        Dim height As Integer
        Dim temp As Double


        If (img.Width > img.Height) Then
            Width1 = pbxPhoto.Width
            temp = ((img.Width) / (img.Height))
            height = Math.Round((Width1 / temp))

        Else
            height = pbxPhoto.Height 'size of the pic
            temp = ((img.Width) / (img.Height))
            Width1 = Math.Round((height * temp))
        End If
        ' Create a new thumbnail image
        pbxPhoto.Image = img.GetThumbnailImage(Width1, height, Nothing, System.IntPtr.Zero)
        ' This is the file path and filename
        Try
            ' Any failure to save the thumbnail is ignored, so the panel is still shown.
            pbxPhoto.Image.Save("C:\jnew.jpg")
        Catch Excep As Exception
        End Try
        pnlPhotofront.Visible = True
    End Sub

    Private Sub ClearPhoto()
        pbxPhoto.Image = Nothing
    End Sub

    ''' <summary>
    ''' Hides the photo panel and then clears the picture box.
    ''' </summary>
    Private Sub BtnClearImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClearImg.Click
        pnlPhotofront.Visible = False
        ClearPhoto()
    End Sub

   Private Sub Grddetails_Advance(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpreadADO._DSpreadEvents_AdvanceEvent) Handles Grddetails.Advance
   End Sub

End Class
