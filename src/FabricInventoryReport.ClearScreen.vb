' Resets the fabric inventory report form to its starting filters: the View button runs View and
' the Clear button runs Clear. Clear empties the filter text boxes, sets the date range to the
' month ending on gDate, empties the grid and re-checks every column checkbox. It calls
' ColHide_UnHide last, after all checkboxes are set.
Option Strict Off
Option Explicit On
Partial Public Class FabricInventoryReport
    Inherits System.Windows.Forms.Form

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        View()
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Clear()
    End Sub

    Private Sub Clear()
        ' Tag is cleared along with Text so no stored value outlives the visible text; txtWidth
        ' and txtColor have only their Text reset.
        Me.txtChellanRef.Text = ""
        Me.txtChellanRef.Tag = ""
        pnlImage.Visible = False
        Me.txtBuyer.Tag = ""
        Me.txtBuyer.Text = ""
        Me.txtReceivedFrom.Text = ""
        Me.txtReceivedFrom.Tag = ""
        Me.txtSampleType.Text = ""
        Me.txtSampleType.Tag = ""
        Me.txtStyle.Text = ""
        Me.txtStyle.Tag = ""
        Me.txtGDNNo.Text = ""
        Me.txtGDNNo.Tag = ""
        Me.txtFabricQuality.Text = ""
        Me.txtFabricQuality.Tag = ""
        Me.txtfabCompo.Text = ""
        Me.txtfabCompo.Tag = ""
        Me.txtGsm.Text = ""
        Me.txtGsm.Tag = ""
        Me.txtWidth.Text = ""
        Me.txtColor.Text = ""
        Me.txtDivision.Text = ""
        Me.txtDivision.Tag = ""
        Me.txtSeason.Text = ""
        Me.txtSeason.Tag = ""
        Me.txtBuyerGrp.Text = ""
        Me.txtBuyerGrp.Tag = ""
        ' The from date is one month before gDate and the to date is gDate itself.
        Me.dtpFromDate.Text = CDate(gDate).AddMonths(-1)
        Me.dtpToDate.Text = CDate(gDate)

        cbWidth.Checked = True
        ' Col chooses the width column that ColHidden acts on, so the column is shown to match
        ' cbWidth being checked.
        Me.GridDetails.Col = colWidth
        GridDetails.ColHidden = False
        ' Going to 0 rows first drops existing data before 16 rows are restored.
        Me.GridDetails.MaxRows = 0
        Me.GridDetails.MaxRows = 16
        Me.CmbFabricType.SelectedIndex = 0

        Me.ChkGRNNo_Date.Checked = True
        Me.ChkBuyer.Checked = True
        Me.ChkDivision.Checked = True
        Me.ChkSampleType.Checked = True
        Me.ChkIPO_Style.Checked = True
        Me.ChkSeason.Checked = True
        Me.ChkHOD.Checked = True
        Me.ChkFabricType.Checked = True
        Me.ChkPreparedBy.Checked = True
        Me.ChkUnit.Checked = True
        Me.ChkRackNo.Checked = True

        ' Runs after the checkboxes are restored so it reads their new states.
        ColHide_UnHide()
    End Sub

End Class
