Partial Public Class AlterFabricStockReport
    Inherits System.Windows.Forms.Form

    Public WithEvents txtTotalQty As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Delegates to View, so the button holds no logic of its own.
    ''' </summary>
    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        View()
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Clear()
    End Sub
    ''' <summary>
    ''' Resets the Text and Tag of each filter box, plus the dates, the grid and the option
    ''' checkboxes, to their starting state; txtWidth and txtColor only have their Text cleared.
    ''' </summary>
    Private Sub Clear()
        txtChellanRef.Text = ""
        txtChellanRef.Tag = ""
        pnlImage.Visible = False
        txtBuyer.Tag = ""
        txtBuyer.Text = ""
        txtReceivedFrom.Text = ""
        txtReceivedFrom.Tag = ""
        txtSampleType.Text = ""
        txtSampleType.Tag = ""
        txtStyle.Text = ""
        txtStyle.Tag = ""
        txtGDNNo.Text = ""
        txtGDNNo.Tag = ""
        txtFabricQuality.Text = ""
        txtFabricQuality.Tag = ""
        txtfabCompo.Text = ""
        txtfabCompo.Tag = ""
        txtGsm.Text = ""
        txtGsm.Tag = ""
        txtWidth.Text = ""
        txtColor.Text = ""
        txtDivision.Text = ""
        txtDivision.Tag = ""
        txtSeason.Text = ""
        txtSeason.Tag = ""
        txtBuyerGrp.Text = ""
        txtBuyerGrp.Tag = ""
        ' Both dates take the same gDate value, so the range starts as a single day.
        dtpFromDate.Text = CStr(CDate(gDate))
        dtpToDate.Text = CStr(CDate(gDate))
        cbWidth.Checked = True
        ' Width is checked again and its column unhidden together, so the checkbox and the grid
        ' agree.
        GridDetails.Col = colWidth
        GridDetails.ColHidden = False
        ' Setting the row count to zero before restoring sixteen discards rows left from a
        ' previous view.
        GridDetails.MaxRows = 0
        GridDetails.MaxRows = 16
        CmbFabricType.SelectedIndex = 0
        ' Only the GRN number/date and unit options start checked.
        Me.ChkGRNNo_Date.Checked = True
        Me.ChkBuyer.Checked = False
        Me.ChkDivision.Checked = False
        Me.ChkSampleType.Checked = False
        Me.ChkIPO_Style.Checked = False
        Me.ChkSeason.Checked = False
        Me.ChkHOD.Checked = False
        Me.ChkFabricType.Checked = False
        Me.ChkPreparedBy.Checked = False
        Me.ChkUnit.Checked = True
        Me.ChkRackNo.Checked = False
        ' Runs after every checkbox is reset, so it works from the default states.
        ColHide_UnHide()
    End Sub
End Class
