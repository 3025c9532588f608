' Routes lookup requests and radio-button changes on the trim/general purchase form to helper
' routines and field updates. The key handlers treat F2 (key code 113) or Enter as a request to
' open a lookup. Several label click handlers build a synthetic F2 event and pass it to the
' matching key handler, so a click and a key press take the same path. Billing radio buttons set
' the dynamic billing label, and the adjustment combo and adjustment text both recompute the net
' amount from the total.
Imports ADODB
Imports System.Data.SqlClient
Imports System.Math
Partial Public Class frmTrimGenPurchase
    Inherits System.Windows.Forms.Form


#Region "Help Routine"

    Private Sub txtPoNo_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPoNo.KeyDown
        ' Key code 113 is F2, so this test matches the Keys.F2 test used elsewhere in the form.
        If (e.KeyCode = 113) Or (e.KeyCode = Keys.Enter) Then
            TrimGenHelp()
        End If
    End Sub
    Private Sub Label16_Click(sender As Object, e As EventArgs) Handles Label16.Click
        ' The label is passed as sender, which the key handler never reads, so only the F2 key
        ' code matters.
        Dim KeyArgs As KeyEventArgs = New KeyEventArgs(System.Windows.Forms.Keys.F2)
        txtCurr_KeyDown1(sender, KeyArgs)
    End Sub

    Private Sub txtCurr_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCurr.KeyDown
        If (e.KeyCode = 113) Or (e.KeyCode = Keys.Enter) Then
            currencyHelp()
        End If
    End Sub

    Private Sub lbldynamicbilling_Click(sender As Object, e As EventArgs) Handles lbldynamicbilling.Click
        ' This reaches the bill-unit key handler, so which lookup opens depends on the checked
        ' billing button; with Self or Others checked, nothing opens.
        Dim KeyArgs As KeyEventArgs = New KeyEventArgs(System.Windows.Forms.Keys.F2)
        txtbillunit_KeyDown(sender, KeyArgs)
    End Sub

    Private Sub txtUnit_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtUnit.KeyDown
        ' F2 or Enter opens the factory lookup here, but only while delivery to
        ' factory is selected.
        If ((e.KeyCode = Keys.F2) Or (e.KeyCode = Keys.Enter)) And RBDelFactory.Checked Then
            DelivertoFactoryHelp()
        End If
    End Sub

    Private Sub RBDelSelf_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBDelSelf.CheckedChanged
        ' CheckedChanged fires for the button being unchecked as well as the one being checked, so
        ' a switch between these two runs the rebind twice.
        BindDynamicDeliveryLable()
    End Sub

    Private Sub RBDelOthers_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBDelOthers.CheckedChanged
        BindDynamicDeliveryLable()
    End Sub

    Private Sub RBBillSelf_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBBillSelf.CheckedChanged
        ' The handler acts only on the newly checked button, because the event also fires on
        ' unchecking. Self fills the bill unit with the company name, while Buyer and Others only
        ' relabel and keep whatever text was there.
        If RBBillSelf.Checked = True Then
            lbldynamicbilling.Text = "Self"
            txtbillunit.Text = gblCompDet.Company
        End If
    End Sub

    Private Sub RBBillBuyer_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBBillBuyer.CheckedChanged
        If RBBillBuyer.Checked = True Then
            lbldynamicbilling.Text = "Buyer"
        End If
    End Sub

    Private Sub RBBillOthrs_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBBillOthrs.CheckedChanged
        If RBBillOthrs.Checked = True Then
            lbldynamicbilling.Text = "Others"
        End If
    End Sub

    Private Sub txtVendor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.TextChanged

    End Sub

    Private Sub lblSampNo_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSampNo.Click
        Dim KeyArgs As KeyEventArgs = New KeyEventArgs(System.Windows.Forms.Keys.F2)
        txtSampNo_KeyDown1(sender, KeyArgs)
    End Sub

    Private Sub RBGeneral_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBGeneral.CheckedChanged
        ' This tests RBSample rather than RBGeneral, so both option handlers set the same
        ' visibility whichever one fired.
        If RBSample.Checked = True Then
            lblSampNo.Visible = True
            txtSampNo.Visible = True
        Else
            lblSampNo.Visible = False
            txtSampNo.Visible = False
        End If
    End Sub

    Private Sub RBSample_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBSample.CheckedChanged
        If RBSample.Checked = True Then
            lblSampNo.Visible = True
            txtSampNo.Visible = True
        Else
            lblSampNo.Visible = False
            txtSampNo.Visible = False
        End If
    End Sub

    Private Sub CBAdjustment_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBAdjustment.SelectedIndexChanged

        Dim tot_amt As Double
        tot_amt = Val(txtTotAmt.Text)
        Dim adj_amt As Double
        adj_amt = Val(txtadjustment.Text)
        ' Index 0 adds the adjustment, and any other index subtracts it, including -1 when nothing
        ' is selected. For example, a total of 100 and an adjustment of 15 gives 115.00 at index 0
        ' and 85.00 otherwise. Val reads only the leading number, so text without digits counts as
        ' 0.
        If CBAdjustment.SelectedIndex = 0 Then
            txtnetAmt.Text = Format((tot_amt + adj_amt), "#0.00")
        Else
            txtnetAmt.Text = Format((tot_amt - adj_amt), "#0.00")
        End If
    End Sub

    Private Sub txtSampNo_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSampNo.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.F2 Or e.KeyCode = Keys.Enter Then
            SampleHelp()
        End If
    End Sub

    Private Sub txtSampNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSampNo.KeyUp
        ' Emptying the box resets Tag to 0, so an id from an earlier sample lookup does not
        ' outlive its text.
        If Trim(txtSampNo.Text).Length = 0 Then
            txtSampNo.Tag = 0
        End If
    End Sub

    Private Sub txtSampNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSampNo.TextChanged

    End Sub

    Private Sub txtadjustment_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtadjustment.TextChanged

        Dim tot_amt As Double
        tot_amt = Val(txtTotAmt.Text)
        Dim adj_amt As Double
        adj_amt = Val(txtadjustment.Text)
        ' This repeats the combo handler's calculation, so the net amount follows edits to either
        ' input.
        If CBAdjustment.SelectedIndex = 0 Then
            txtnetAmt.Text = Format((tot_amt + adj_amt), "#0.00")
        Else
            txtnetAmt.Text = Format((tot_amt - adj_amt), "#0.00")
        End If
    End Sub

#End Region

    Private Sub TabTrimPur_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabTrimPur.Click

    End Sub

    Private Sub txtbillunit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtbillunit.KeyDown
        If (e.KeyCode = 113) Or (e.KeyCode = Keys.Enter) Then
            ' Factory billing opens the factory lookup and buyer billing opens the buyer lookup;
            ' other billing choices have no lookup.
            If RBBillFactory.Checked = True Then
                BilltoFactoryHelp()
            ElseIf RBBillBuyer.Checked = True Then
                BuyerHelp()
            End If
        End If
    End Sub
    Private Sub BuyerHelp()
        Dim objCommon As clsGblSearch = New clsGblSearch
        Dim returnValue As clsGblSearch.BuyerType
        Try
            ' The current text is passed as the search seed. On success, the buyer name goes to
            ' Text and its id, read through Val, goes to Tag. Otherwise Text is cleared but Tag
            ' keeps its previous id.
            returnValue = objCommon.BuyerHelp(Trim(txtbillunit.Text), True, 0)
            If returnValue.Ret = True Then
                txtbillunit.Text = Trim(returnValue.Buyer)
                txtbillunit.Tag = Val(returnValue.BuyerId)
            Else
                txtbillunit.Text = ""
            End If
        Catch exp As Exception
            ' Any exception from the search is shown as a message titled with the form caption
            ' instead of propagating.
            MsgBox(exp.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

End Class
