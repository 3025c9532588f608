' Handles the lookup keys and label clicks for the buyer order form's garment, season, costing and
' sample fields, and opens a secondary dialog for order processes and document attachments. The
' garment, season and costing boxes keep the chosen record's id in their Tag, and F2 or Enter
' opens a search only while that Tag is zero. Clearing the text clears the Tag, so a new search
' can run. A label click replays F2 through the same key handler. The process and attachment
' buttons pass any existing table from dsOrder to the dialog, then replace that table with
' whatever the dialog returns in DTPrc.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports VB = Microsoft.VisualBasic
Imports System.Linq

Imports Microsoft.Office.Interop
Imports Target.Isst


Partial Public Class frmBuyerOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the same image routine that a successful costing lookup triggers.
    ''' </summary>
    Private Sub BtnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpdate.Click
        SaveAndGetImage()
    End Sub

    Private Sub TxtGarment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtGarment.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            ' Val of an empty Tag is 0, so the search opens only until a garment id is stored;
            ' after that, F2 or Enter does nothing until the Tag is reset.
            If Val(TxtGarment.Tag) = 0 Then
                GarmentHelp()
            Else
                Exit Sub
            End If
        ElseIf e.KeyCode = Keys.Back Then
            ' Backspace wipes the whole name and its id together, so an edited name never keeps
            ' the id of the old garment.
            TxtGarment.Text = ""
            TxtGarment.Tag = ""
            TxtGarment.Focus()
        End If
    End Sub

    Private Sub lblGarment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGarment.Click
        ' A synthetic F2 event sends the label click through the same Tag-guarded path as the
        ' keyboard.
        Dim Key As New KeyEventArgs(Keys.F2)
        Call TxtGarment_KeyDown(sender, Key)
    End Sub
    Private Sub TxtGarment_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtGarment.KeyPress
    End Sub


    Private Sub TxtGarment_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtGarment.KeyUp
        ' LTrim makes text of only spaces count as empty, which also releases the stored id.
        If Len(LTrim(TxtGarment.Text)) = 0 Then TxtGarment.Tag = ""
    End Sub

    'Season Help
    Private Sub txtSeason_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            If Val(txtSeason.Tag) = 0 Then
                SeasonHelp()
            Else
                Exit Sub
            End If
        End If
    End Sub
    Private Sub txtSeason_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyUp
        ' No trim here, unlike the garment box, so text of only spaces keeps the season id.
        If Len(txtSeason.Text) = 0 Then txtSeason.Tag = ""
    End Sub
    Private Sub lblSeason_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSeason.Click
        Dim Key As New KeyEventArgs(Keys.F2)
        Call txtSeason_KeyDown(sender, Key)
    End Sub

    'Costing Help
    Private Sub txtCostNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCostNo.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            If Val(txtCostNo.Tag) = 0 Then
                CostingHelp()
                ' The image is refreshed only when the search actually stored a costing id; a
                ' cancelled search leaves the Tag at zero and skips it.
                If Val(txtCostNo.Tag) > 0 Then
                    SaveAndGetImage()
                End If
            Else
                Exit Sub
            End If
        End If
    End Sub
    Private Sub txtCostNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCostNo.KeyUp
        If Len(txtCostNo.Text) = 0 Then
            txtCostNo.Tag = ""
            ' The label's Tag is cleared together with the text box, so no costing value survives
            ' the cleared number.
            lblCostNo.Tag = ""
        End If
    End Sub
    Private Sub lblCostNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCostNo.Click
        Dim Key As New KeyEventArgs(Keys.F2)
        Call txtCostNo_KeyDown(sender, Key)
    End Sub

    'Sample Help
    Private Sub txtSampleNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSampleNo.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            ' There is no Tag check here, so the sample search opens again even after a sample has
            ' been chosen.
            SampleNoHelp()
        End If
    End Sub
    Private Sub txtSampleNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSampleNo.KeyUp
        If Len(txtSampleNo.Text) = 0 Then txtSampleNo.Tag = ""
    End Sub

    Private Sub lblSampleNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSampleNo.Click
        Dim Key As New KeyEventArgs(Keys.F2)
        Call txtSampleNo_KeyDown(sender, Key)
    End Sub

    Private Sub lblnotfound_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblnotfound.LinkClicked
        OpenFile()
    End Sub

    Private Sub SeasonHelp()
        ' The guard is repeated so that a direct call also leaves an already chosen season alone.
        If Val(txtSeason.Tag) = 0 Then
            Dim ObjGblSearch As New clsGblSearch
            Dim IntSN As clsGblSearch.SeasonType = Nothing
            IntSN = ObjGblSearch.SeasonMaster(Trim(txtSeason.Text))
            If IntSN.Ret = True Then
                txtSeason.Text = Trim(IntSN.Season)
                txtSeason.Tag = Val(IntSN.SeasonId)

            End If
        End If

    End Sub


    ''' <summary>
    ''' Builds a buyer filter for the sample search, for example buyer Tag "42" gives " And
    ''' S.BuyerID=42". A successful pick fills the sample, garment, style and order number fields.
    ''' </summary>
    Sub SampleNoHelp()
        Dim StrBuyer As String
        Dim StrGar As String

        Dim doc As New System.Xml.XmlDocument()
        Dim proxy As New WovenServ.WovenService()

        Dim ds As New DataSet
        Dim ObjGblSearch As New clsGblSearch
        Dim IntSN As clsGblSearch.SampleType = Nothing

        If Val(txtBuyer.Tag) <> 0 Then
            ' StrBuyer starts as Nothing, which string concatenation treats as empty, so the
            ' result is just the filter fragment.
            StrBuyer = StrBuyer + " And S.BuyerID=" & Val(txtBuyer.Tag)
        Else
            MsgBox("Please Select Buyer", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            txtBuyer.Focus()
            ' Without a buyer the method returns before searching and leaves every sample field
            ' unchanged.
            Exit Sub
        End If

        IntSN = ObjGblSearch.SampleHelp(Trim(txtSampleNo.Text), StrBuyer)


        If IntSN.Ret = True Then
            ' The Tag holds SampNo as the key, while the box shows SampSNo; Val turns text such as
            ' "007" into 7.
            txtSampleNo.Tag = Val(IntSN.SampNo)
            txtSampleNo.Text = Val(IntSN.SampSNo)
            TxtGarment.Text = Trim(IntSN.Garment)
            ' Filling the garment Tag means a later F2 on the garment box will not reopen its
            ' search.
            TxtGarment.Tag = Val(IntSN.GarmentId)
            txtstyle.Text = Trim(IntSN.Style)
            txtOrderNo.Text = Trim(IntSN.OrderNo)
        End If
        ObjGblSearch = Nothing
        IntSN = Nothing
    End Sub

    Private Sub txtstyle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtstyle.KeyPress
        If e.KeyChar = Chr(13) Then TxtGarment.Focus()
    End Sub
    Private Sub TxtFabric_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then txtUser1.Focus()
    End Sub

    Private Sub cboSampType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSampType.KeyPress
        If e.KeyChar = Chr(13) Then txtLabel.Focus()
    End Sub

    Private Sub txtLabel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLabel.KeyPress
        If e.KeyChar = Chr(13) Then txtQty.Focus()
    End Sub


    Private Sub btnProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcess.Click
        ' Mode "PC" is used only when process rows exist and a costing is selected. Otherwise "P"
        ' is used, and an empty or absent table is passed as Nothing.
        If dsOrder Is Nothing Then
            ObjBuyer = New Target.frmBuyerOrderNew(Nothing, "P")
        Else

            If dsOrder.Tables.Contains("tblOrderProcMst") Then
                If dsOrder.Tables("tblOrderProcMst").Rows.Count > 0 Then
                    If Val(txtCostNo.Tag) > 0 Then
                        ObjBuyer = New Target.frmBuyerOrderNew(dsOrder.Tables("tblOrderProcMst"), "PC")
                    Else
                        ObjBuyer = New Target.frmBuyerOrderNew(dsOrder.Tables("tblOrderProcMst"), "P")
                    End If
                Else
                    ObjBuyer = New Target.frmBuyerOrderNew(Nothing, "P")
                End If
            Else
                ObjBuyer = New Target.frmBuyerOrderNew(Nothing, "P")
            End If
        End If

        ' The dialog is sized to show only Panel1 with the process grid, and Panel2 is hidden.
        ObjBuyer.Location = New Point(0, 0)
        ObjBuyer.Size = New Size(457, 285)
        ObjBuyer.Panel1.Location = New Point(1, 2)
        ObjBuyer.Panel1.Size = New Size(454, 281)
        ObjBuyer.Button1.Location = New Point(367, 257)
        ObjBuyer.Tag = "Process"
        ObjBuyer.Panel2.Visible = False
        ObjBuyer.ShowDialog()
        ' A Nothing DTPrc means the dialog returned no table, and dsOrder is kept as it was.
        If ObjBuyer.DTPrc IsNot Nothing Then
            If dsOrder IsNot Nothing Then
                If dsOrder.Tables.Contains("tblOrderProcMst") Then
                    ' The old table is removed first; a second table of the same name in one
                    ' DataSet would make Add throw.
                    dsOrder.Tables.Remove("tblOrderProcMst")
                    dsOrder.AcceptChanges()
                End If
                dsOrder.Tables.Add(ObjBuyer.DTPrc)
            Else
                ' dsOrder is created on demand when the form has no order data yet.
                dsOrder = New DataSet
                dsOrder.Tables.Add(ObjBuyer.DTPrc)
            End If
        End If

    End Sub

    Private Sub btnAttachment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttachment.Click
        ' Uses the same pattern as the process button, with mode "A" and the attachment table.
        If dsOrder Is Nothing Then
            ObjBuyer = New Target.frmBuyerOrderNew(Nothing, "A")
        Else
            If dsOrder.Tables.Contains("tblOrderDocAttachDtl") Then
                If dsOrder.Tables("tblOrderDocAttachDtl").Rows.Count > 0 Then
                    ObjBuyer = New Target.frmBuyerOrderNew(dsOrder.Tables("tblOrderDocAttachDtl"), "A")
                Else
                    ObjBuyer = New Target.frmBuyerOrderNew(Nothing, "A")
                End If
            Else
                ObjBuyer = New Target.frmBuyerOrderNew(Nothing, "A")
            End If

        End If

        ObjBuyer.Location = New Point(0, 0)
        ObjBuyer.Size = New Size(806, 300)
        ' Panel2 fills the whole dialog and Panel1 is hidden, the reverse of the process layout.
        ObjBuyer.Panel2.Location = New Point(0, 0)
        ObjBuyer.Panel2.Size = New Size(806, 300)
        ObjBuyer.Tag = "Attach"
        ObjBuyer.Panel1.Visible = False
        ObjBuyer.BtnGo.Location = New Point(685, 270)

        ObjBuyer.ShowDialog()

        ' ObjBuyer is shared with the process button, so DTPrc here is the table from the
        ' attachment dialog that just closed.
        If ObjBuyer.DTPrc IsNot Nothing Then
            If dsOrder IsNot Nothing Then
                If dsOrder.Tables.Contains("tblOrderDocAttachDtl") Then
                    dsOrder.Tables.Remove("tblOrderDocAttachDtl")
                    dsOrder.AcceptChanges()
                End If
                dsOrder.Tables.Add(ObjBuyer.DTPrc)
            Else
                dsOrder = New DataSet
                dsOrder.Tables.Add(ObjBuyer.DTPrc)
            End If
        End If

    End Sub

    ''' <summary>
    ''' When the user leaves column 6, a zero or blank column 8 in the same row defaults to the
    ''' costing rate. For example, txtCostRate "12.5" with column 8 empty writes 12.5.
    ''' </summary>
    Private Sub fpDetail_LeaveCell(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_LeaveCellEvent) Handles fpDetail.LeaveCell
        With fpDetail
            Select Case fpDetail.ActiveCol
                Case 6
                    ' Setting Row and Col selects the cell that .Text then reads and writes.
                    .Row = .ActiveRow
                    .Col = 8
                    If Val(.Text) = 0 Then .Text = Val(txtCostRate.Text)

            End Select
        End With
    End Sub

End Class
