Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports bcl = BarcodeLib.Barcode
Imports IsstProductionControlNet

Partial Public Class frmCutSlips
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' F2, or Enter on column 2, opens the colour lookup. Left arrow and the other Enter cases move
    ''' the cursor by hand. Because the first branch takes Enter on column 2, the later Enter branch
    ''' only sees the other columns.
    ''' </summary>
    Private Sub GrdAssort_KeyDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles GrdAssort.KeyDownEvent
        With GrdAssort
            ' 113 is F2 and 13 is Enter. Enter on the colour column opens the help list instead of
            ' moving on.
            If eventArgs.keyCode = 113 Or (eventArgs.keyCode = 13 And GrdAssort.ActiveCol = 2) Then
                ' Val(CStr(...)) turns the active row and column into the integer parameters.
                ' GetDetails sets Row and Col itself before it reads the cell.
                GetDetails(Val(CStr(GrdAssort.ActiveRow)), Val(CStr(GrdAssort.ActiveCol))) 'F2 Button
                GrdAssort.Focus()
            ElseIf eventArgs.keyCode = 37 Then
                .SetActiveCell((.ActiveCol - 1), .ActiveRow)
                ' Clearing the key code stops the grid's own Left-arrow handling, so the cursor
                ' moves only one cell.
                eventArgs.keyCode = 0
            ElseIf eventArgs.keyCode = 13 Then

                ' Enter on column 4 wraps to the colour column of the next row.
                If .ActiveCol = 4 Then
                    .SetActiveCell(2, .ActiveRow + 1)
                    .Focus()
                Else
                    ' Enter on column 1 steps to the colour column and Enter on column 3 steps to
                    ' column 4, on the same row.
                    .SetActiveCell(.ActiveCol + 1, .ActiveRow)
                    .Focus()
                End If
            End If
        End With
    End Sub


#Region "F2 Help  detail"

    ''' <summary>
    ''' Only column 2 has a lookup; any other column falls through the Select and nothing happens.
    ''' Any exception raised by the lookup is shown as a critical message with the form caption and
    ''' then swallowed.
    ''' </summary>
    Private Function GetDetails(ByVal Actrow As Integer, ByVal ActCol As Integer)

        Try
            Dim StrDefText As String : StrDefText = ""
            Dim Semicount As Integer : Semicount = 0
            With GrdAssort
                ' Row and Col must point at the active cell so that .Text gives the lookup its
                ' trimmed default text.
                .Row = Actrow : .Col = ActCol
                Select Case ActCol
                    Case 2
                        ColorMasterhelp(Trim(.Text), Actrow, ActCol)
                End Select
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Function

    ''' <summary>
    ''' The colour description search gets the cell text as its default and an empty condition. When
    ''' it returns Ret False, the grid is left untouched.
    ''' </summary>
    Private Sub ColorMasterhelp(Optional ByVal StrDefText As String = "", Optional ByVal Actrow As Integer = 1, Optional ByVal ActCol As Integer = 1)
        Dim objclsGblSearchHelp As clsGblSearch : objclsGblSearchHelp = New clsGblSearch
        Dim Condition As String : Condition = ""
        Dim ColorCode As New clsGblSearch.ColorCode : ColorCode = Nothing
        ColorCode = objclsGblSearchHelp.ColorDescHelp(Trim(StrDefText), Condition, 1)
        If ColorCode.Ret = True Then
            With Me.GrdAssort
                ' Help succeeded, so the cell left of the colour column is set to 1.
                .Row = Actrow : .Col = ActCol - 1 : .Text = 1
                ' The cell shows the description and keeps the colour id in CellTag.
                .Col = ActCol : .Text = ColorCode.ColorDesc : .CellTag = ColorCode.ColorId
                ' Setting Row and Col only moves Spread's read/write pointer. SetActiveCell is
                ' what moves the visible cursor to column 3, the size column the save reads, on
                ' the same row.
                .Row = Actrow
                .Col = 3
                .Focus()
                .Row = Actrow
                .Col = 3
                .SetActiveCell(3, Actrow)
                .Focus()
            End With
        End If
    End Sub
#End Region

    ''' <summary>
    ''' KeyUp fires after every key release in the grid, so the check runs on whichever row is
    ''' active once the key has been handled. Column 1 is not touched here.
    ''' </summary>
    Private Sub GrdAssort_KeyUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpreadADO._DSpreadEvents_KeyUpEvent) Handles GrdAssort.KeyUpEvent
        With GrdAssort
            ' Spread reads Text from the current Row and Col, so they must be set first.
            .Row = .ActiveRow
            .Col = 2

            ' A blank colour cell clears columns 2 to 4 on every key release.
            If .text = "" Then
                .Row = .ActiveRow
                .Col = 2
                .Text = ""
                ' A CellTag of 0 drops the stored colour id, so Val(CellTag) reads 0 for this row
                ' afterwards.
                .CellTag = 0
                .Row = .ActiveRow
                .Col = 3
                .text = ""
                .Row = .ActiveRow
                .Col = 4
                .Text = ""
            End If
        End With
    End Sub

    ''' <summary>
    ''' Function keys press toolbar buttons by position, as in the other sample screens: F1 is 0
    ''' (New), F3 is 1 (Edit), F5 is 5 (Cancel), F6 is 2 (Delete), F8 is 7 (Close), F9 is 4 (Save).
    ''' </summary>
    Private Sub frmSample_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' -1 marks an unmapped key. The Visible check means a key can never press a button that is
        ' hidden, such as those Init or view mode hide.
        Dim Index As Integer = -1
        Select Case e.KeyCode
            Case Keys.F1 : Index = 0
            Case Keys.F3 : Index = 1
            Case Keys.F5 : Index = 5
            Case Keys.F6 : Index = 2
            Case Keys.F8 : Index = 7
            Case Keys.F9 : Index = 4
        End Select
        If Index >= 0 AndAlso tbrGeneral.Buttons.Item(Index).Visible Then
            ' The event arguments wrap the button itself, so tbrGeneral_ButtonClick dispatches on
            ' that button's Tag exactly as it does for a mouse click.
            tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons.Item(Index)))
        End If
    End Sub

    Private Sub frmCutSlips_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The fiscal year is read again each time the form becomes active. SampleCutSlipSAve sends
        ' it as Fiscal_Year.
        finyear = gblParameterValue("FinYear", gblCompDet.CompanyId)
    End Sub

    Private Sub frmCutSlips_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' The same value is set when the form loads.
        GuIdentity = "T"
    End Sub

    Private Sub HistorySave()
        ' SaveHistory takes its input from these shared History_ values, so all four must be
        ' assigned before it is called.
        History_Form_Id = 31
        History_Transaction_Comments = "Cut Slip No : " & Trim(txtCutSlipNo.Text) & " Style : " & Trim(txtStyle.Text)
        History_Transaction_Type = OpType
        ' Left keeps at most 200 characters of the trimmed note entered through LabelTrackChanges.
        ' After Init the Tag is empty, which gives an empty note.
        History_TrackChanges = VB.Left(Trim(LabelTrackChanges.Tag), 200)
        SaveHistory()
    End Sub

    Private Sub LabelTrackChanges_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        ' InputBox returns an empty string on Cancel, so cancelling replaces any earlier note with
        ' nothing.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
    End Sub

    Private Sub lblCutSlipNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCutSlipNo.Click
        Retrieve()
    End Sub

    Private Sub txtCutSlipNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCutSlipNo.KeyDown
        ' Enter and F2 do the same as clicking lblCutSlipNo.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then Retrieve()
    End Sub

    Private Sub txtCutSlipNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCutSlipNo.KeyUp
        ' Emptying a lookup box also drops its stored id. Every check that reads Val(Tag) then
        ' sees 0 and treats the entry as not chosen; the KeyUp handlers below follow the same
        ' rule.
        If Len(txtCutSlipNo.Text) = 0 Then txtCutSlipNo.Tag = ""
    End Sub

    Private Sub txtCutSlipDt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCutSlipDt.LostFocus
        DisposeError()
    End Sub

    Private Sub lblBoxNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBoxNo.Click
        txtBoxNo.Focus()
    End Sub

    Private Sub txtBoxNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBoxNo.KeyDown
        ' Enter passes focus along a fixed chain: box number to buyer here, and fabric type to GSM
        ' to weight further down.
        If e.KeyCode = Keys.Enter Then txtBuyer.Focus()
    End Sub

    Private Sub txtBoxNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBoxNo.KeyUp
        If Len(txtBoxNo.Text) = 0 Then txtBoxNo.Tag = ""
    End Sub

    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click
        ' A chosen buyer is cleared by a click; an empty one opens the lookup.
        If Val(txtBuyer.Tag) <> 0 Then
            txtBuyer.Text = "" : txtBuyer.Tag = ""
            Exit Sub
        End If
        ' BuyerHelp also fills txtAgent and moves focus to the sample type when a buyer is picked.
        BuyerHelp()
    End Sub

    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then BuyerHelp()
    End Sub

    Private Sub txtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyUp
        If Len(txtBuyer.Text) = 0 Then txtBuyer.Tag = ""
    End Sub

    Private Sub Label20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label20.Click
        ' Ena_Det enables Label20 only in Add or Edit. A disabled label raises no Click, so
        ' outside those modes the importer lookup is reached only through txtImporter's keys.
        ImporterHelp()
    End Sub

    Private Sub txtImporter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtImporter.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then ImporterHelp()
    End Sub

    Private Sub txtImporter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtImporter.KeyUp
        If Len(txtImporter.Text) = 0 Then txtImporter.Tag = ""
    End Sub

    Private Sub txtCountry_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCountry.KeyUp
        If Len(txtCountry.Text) = 0 Then txtCountry.Tag = ""
    End Sub

    Private Sub Label25_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label25.Click
        ' Label25 is not switched by Ena_Det, so this lookup stays clickable in browse mode as
        ' well.
        SampleTypeHelp()
    End Sub

    Private Sub txtSampleType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSampleType.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then SampleTypeHelp()
    End Sub

    Private Sub txtSampleType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSampleType.KeyUp
        If Len(txtSampleType.Text) = 0 Then txtSampleType.Tag = ""
    End Sub

    Private Sub Label8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label8.Click
        ' StyleHelp filters styles by the company and buyer ids already stored in their Tags, so
        ' choosing the buyer first narrows the list.
        StyleHelp()
    End Sub

    Private Sub txtStyle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then StyleHelp()
    End Sub

    Private Sub txtStyle_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyUp
        If Len(txtStyle.Text) = 0 Then txtStyle.Tag = ""
    End Sub

    Private Sub lblcountry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblcountry.Click
        ' The lblcountry label opens the garment lookup. The country lookup is started from
        ' txtCountry's own keys, and Ena_Det disables this label outside Add or Edit.
        GarmentHelp()
    End Sub

    Private Sub txtGarDesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarDesc.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then GarmentHelp()
    End Sub

    Private Sub txtGarDesc_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarDesc.KeyUp
        If Len(txtGarDesc.Text) = 0 Then txtGarDesc.Tag = ""
    End Sub

    Private Sub txtFabType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFabType.KeyDown
        ' Plain Enter only moves focus. txtFabType has no lookup, so F2 does nothing here.
        If e.KeyCode = Keys.Enter Then txtGSM.Focus()
    End Sub

    Private Sub txtGSM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGSM.KeyDown
        If e.KeyCode = Keys.Enter Then txtWgt.Focus()
    End Sub

End Class
