' Routes each toolbar click on the purchase order form to an action, chosen by the button's Tag
' string. Add and Edit set the OpType field, unlock the header and detail fields, and switch the
' toolbar with ToolbarWhenAdd. Delete, Save, Mode, Print and Help hand the work to their own
' routines. An approved order, marked by txtDetails.Tag "Y", cannot be edited or deleted.
Option Strict Off
Option Explicit On
Partial Public Class frmOthPurchase
    Inherits System.Windows.Forms.Form

#Region "Toolbar Click Event "
    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        With e.Button
            ' Tag is an Object compared as a string, which Option Strict Off allows; a tag that
            ' matches no case does nothing.
            Select Case .Tag
                Case "Add"
                    OpType = "New"
                    Call ClearText()
                    Call Ena_Head(False)
                    Call Ena_Det(True)
                    txtVendor.Enabled = True
                    txtPoDT.Enabled = True
                    txtDelDt.Enabled = True
                    cboSource.Enabled = True
                    cboSource.Text = "Local"
                    txtCurr.Enabled = False
                    txtUnit.Text = Trim(gblCompDet.Company)
                    lblGoods.Tag = Trim("C")
                    txtUnit.Tag = Val(gblCompDet.CompanyId)
                    lblCompany.Text = Trim(gblCompDet.Company)
                    lblCompany.Tag = Val(gblCompDet.CompanyId)
                    EnaTermsAndCond()
                    ' The delivery date defaults to seven days after the PO date, so an order
                    ' dated the 1st gets the 8th; CDate throws if txtPoDT holds no valid date.
                    txtDelDt.Text = DateAdd(DateInterval.Day, 7, CDate(txtPoDT.Text))

                    Call ToolbarWhenAdd(tbrGeneral)
                    txtVendor.Focus()
                Case "Edit"
                    OpType = "Edit"
                    ' OpType is already "Edit" when this check refuses an approved order.
                    If txtDetails.Tag = "Y" Then
                        MsgBox("PO Already Approved,Can't Edit", MsgBoxStyle.Critical, Me.Text)
                        Exit Sub
                    End If
                    Call Ena_Head(False)
                    Call Ena_Det(True)
                    EnaTermsAndCond()
                    cboSource.Enabled = True
                    txtPoDT.Enabled = True
                    txtDelDt.Enabled = True
                    txtRemarks.Enabled = True
                    Call ToolbarWhenAdd(tbrGeneral)
                Case "Delete"
                    If txtDetails.Tag = "Y" Then
                        MsgBox("PO Already Approved,Can't Edit", MsgBoxStyle.Critical, Me.Text)
                        Exit Sub
                    End If
                    ' OpType becomes "Delete" only after the approval check and Valid_ToDelete
                    ' both pass.
                    If Valid_ToDelete() = False Then Exit Sub
                    OpType = "Delete"
                    Call Delete()
                Case "Exit"
                    Call Me.Close()
                Case "Save"
                    Call Save()

                Case "Mode"
                    ' Answering No keeps the current entries; any other answer lets init reset the
                    ' form.
                    If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                    Call init()
                Case "Print"
                    ' SaveRegistry runs before Print on every print request.
                    SaveRegistry()
                    Call Print()
                Case "Help"
                    TrimGenHelp()
            End Select
        End With
    End Sub
#End Region
End Class
