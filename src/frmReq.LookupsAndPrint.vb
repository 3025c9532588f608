' Drives a lookup-and-print form whose behaviour is chosen by the form's Tag string (SAMPLE,
' PATTERN, COST, Factorycost, ENQ or Doc). Loading fills in the company from the global company
' details and blanks everything else. The buyer and request-number boxes open clsGblSearch pick
' lists on Enter, F2 or a link click, and pass filter text built from the chosen company and buyer
' ids. Each box holds the shown value in Text and the record id in Tag, and a successful pick
' writes both. Printing takes the id from the request box's Tag and calls the print routine that
' matches the form's Tag.
Partial Public Class frmReq
    Inherits System.Windows.Forms.Form

    Private Sub CompanyHelp()
        Dim Obj As New clsGblSearch
        Dim Co As New clsGblSearch.CompanyType
        ' The typed text goes in as the search seed; on success the company name and its numeric
        ' id replace whatever was typed.
        Co = Obj.CompanyHelp(Trim(txtCompany.Text))
        If Co.Ret = True Then
            txtCompany.Text = Trim(Co.Company)
            txtCompany.Tag = Val(Co.CompanyId)
            ' Focus moves on to the buyer only when that box is editable, so a read-only buyer box
            ' is never focused.
            If txtBuyer.ReadOnly = False Then txtBuyer.Focus()
        Else
        End If
    End Sub

    Private Sub BuyerHelp()
        Dim Obj As New clsGblSearch
        Dim BR As New clsGblSearch.BuyerType
        ' The true and 0 arguments are passed to BuyerHelp unchanged; their meaning lies inside
        ' clsGblSearch.
        BR = Obj.BuyerHelp(Trim(txtBuyer.Text), True, 0)
        If BR.Ret = True Then
            txtBuyer.Text = BR.Buyer
            txtBuyer.Tag = BR.BuyerId
        Else
            Exit Sub
        End If
    End Sub
    Private Sub frmReq_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Init()
    End Sub

    Private Sub Init()
        Call ClearTExt()
        LabelTrackChanges.Tag = ""
        Exit Sub
    End Sub

    ''' <summary>
    ''' Resets the form for a fresh request. The company falls back to the logged-in company rather
    ''' than to blank, so the company filter is present from the start.
    ''' </summary>
    Private Sub ClearTExt()
        txtCompany.Text = gblCompDet.Company
        txtCompany.Tag = gblCompDet.CompanyId

        txtBuyer.Text = ""
        txtBuyer.Tag = ""
        txtReqNo.Text = ""
        txtReqNo.Tag = ""
        txtSampDt.Text = Today
        txtOrderNo.Text = ""
        txtStyle.Text = ""
        txtArtNo.Text = ""
        txtGarDesc.Text = ""
        ComboBoxFormat.SelectedIndex = 0
        TxtAmend.Text = ""
        chkMark.Checked = False
        rbtnFactory.Checked = True
        ' Any Tag other than "COST", Factorycost included, hides the password, fabric/trim, format
        ' and date controls.
        If Not Me.Tag = "COST" Then
            TextBoxPassword.Visible = False
            LabelPassWord.Visible = False
            chkFabric.Visible = False
            chkTrim.Visible = False
            ComboBoxFormat.Visible = False
            txtSampDt.Visible = False
            Label5.Visible = False
        End If
    End Sub

    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            BuyerHelp()
        Else
            Exit Sub
        End If
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' The link toggles: with a buyer already chosen (non-zero id) it clears the choice,
        ' otherwise it opens the buyer pick list.
        If Val(txtBuyer.Tag) <> 0 Then
            txtBuyer.Text = ""
            txtBuyer.Tag = ""
        Else
            Call BuyerHelp()
        End If
    End Sub

    Private Sub CostingHelp()
        Dim Obj As New clsGblSearch
        Dim Cs As New clsGblSearch.Costtype
        Dim pk As String

        ' With a costing already chosen (non-zero Tag), a second Enter does nothing; editing the
        ' number clears Tag through txtReqNo_TextChanged, which allows a new search.
        If Val(txtReqNo.Tag) <> 0 Then
        Else
            If LCase(Trim(Me.Tag)) = "factorycost" Then
                If Val(txtCompany.Tag) <> 0 Then
                    ' Each fragment begins with " And " so the text can be appended to an existing
                    ' WHERE clause. For example, company 3 and buyer 7 give " And CompanyID=3 And
                    ' BuyerID=7".
                    pk = pk & " And CompanyID=" & Val(txtCompany.Tag)
                End If
            End If
            If LCase(Trim(Me.Tag)) = "cost" Then
                If Val(txtCompany.Tag) <> 0 Then
                    pk = pk & " And CompanyID=" & Val(txtCompany.Tag)
                End If
            End If
            If Val(txtBuyer.Tag) <> 0 Then
                pk = pk & " And BuyerID=" & Val(txtBuyer.Tag)
            Else
                ' With no buyer picked, results are limited to the user's own buyer-id list.
                pk = pk & " And BuyerID in " & gblUserDet.strBuyerIds
            End If

            Try
                If LCase(Trim(Me.Tag)) = "factorycost" Then
                    Cs = Obj.FactoryCostingHelp(Trim(txtReqNo.Text), pk, True)
                Else
                    ' Only pre-costing is limited to the current financial year of the logged-in
                    ' company; the factory costing search is not.
                    pk = pk & " And FinYear='" & gblParameterValue("FinYear", gblCompDet.CompanyId) & "'"
                    Cs = Obj.preCostingHelp(Trim(txtReqNo.Text), pk, False)
                End If
                If Cs.Ret = True Then
                    txtBuyer.Text = Trim(Cs.Buyer)
                    ' Text takes the shown costing number and Tag the record id. They are written
                    ' in this order because setting Text clears Tag.
                    txtReqNo.Text = Val(Cs.CostsNo)
                    txtReqNo.Tag = Val(Cs.CostNo)
                    ' A picked costing always resets the company to the logged-in company, not to
                    ' one taken from the result.
                    txtCompany.Text = gblCompDet.Company
                    txtCompany.Tag = gblCompDet.CompanyId
                    txtStyle.Text = Cs.Style
                    txtGarDesc.Text = Cs.Garment
                    txtOrderNo.Text = Cs.OrderNo

                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            End Try
        End If
    End Sub

    Private Sub ReqHelp()
        Dim pk As String
        ' These filters use C. and B. table prefixes for the sample, pattern and enquiry searches.
        ' COST and Factorycost go to CostingHelp, which builds its own filter, so this text is
        ' unused for them.
        If (Me.Tag <> "COST") Then
            If Val(txtCompany.Tag) <> 0 Then
                pk = pk & " And C.CompanyID=" & Val(txtCompany.Tag)
            End If
            If Val(txtBuyer.Tag) <> 0 Then
                pk = pk & " And B.BuyerID=" & Val(txtBuyer.Tag)
            Else
                pk = pk & " And B.BuyerID in " & gblUserDet.strBuyerIds
            End If
        End If
        Select Case Me.Tag
            Case "Doc"
                ' Doc throws away the filter built above and starts again with a neutral " and 1=1
                ' " using the D. prefix. It adds no fallback to the user's buyer list when no
                ' buyer is picked.
                pk = " and 1=1 "
                If Val(txtCompany.Tag) > 0 Then
                    pk = pk & " and D.CompanyId=" & Val(txtCompany.Tag)
                End If
                If Val(txtBuyer.Tag) > 0 Then
                    pk = pk & " and D.BuyerId=" & Val(txtBuyer.Tag)
                End If
                Dim ObjEndr As New clsGblSearch
                Dim EDR As New clsGblSearch.EndorsType
                EDR = ObjEndr.EndorsmentHelp(Trim(txtReqNo.Text), pk)
                If EDR.Ret = True Then
                    txtReqNo.Text = Val(EDR.DocId)
                    txtReqNo.Tag = Val(EDR.DocId)
                    txtSampDt.Text = EDR.DocDt
                    txtBuyer.Tag = Val(EDR.BuyerId)
                    txtBuyer.Text = EDR.Buyer
                    txtCompany.Text = EDR.Company
                    txtCompany.Tag = Val(EDR.CompanyId)
                End If
            Case "SAMPLE"
                Dim Obj As New clsGblSearch
                Dim SR As New clsGblSearch.SampleType
                SR = Obj.SampleHelp(Trim(txtReqNo.Text), pk)
                If SR.Ret = True Then
                    txtReqNo.Text = Trim(SR.SampSNo)
                    ' SampSNo is what is displayed, while SampNo is the id that printing later
                    ' uses.
                    txtReqNo.Tag = Val(SR.SampNo)
                    txtSampDt.Text = SR.SampDt
                    txtBuyer.Text = Trim(SR.Buyer)
                    txtBuyer.Tag = Val(SR.BuyerID)
                    txtOrderNo.Text = Trim(SR.OrderNo)
                    txtStyle.Text = Trim(SR.Style)
                    txtGarDesc.Text = Trim(SR.Garment)
                    txtGarDesc.Tag = Val(SR.GarmentId)
                    txtArtNo.Text = Trim(SR.ArtNo)
                    txtCompany.Text = Trim(SR.Company)
                    txtCompany.Tag = Val(SR.CompanyID)
                Else
                End If
                Obj = Nothing
                SR = Nothing
            Case "PATTERN"
                Dim Obj As New clsGblSearch
                Dim Pr As New clsGblSearch.PatType
                Pr = Obj.PatHelp(Trim(txtReqNo.Text), pk)
                If Pr.Ret = True Then
                    txtReqNo.Text = Pr.PatNo
                    ' For patterns the same number is used both as the shown text and as the id.
                    txtReqNo.Tag = Pr.PatNo
                    txtSampDt.Text = Pr.PatDt
                    txtBuyer.Text = Pr.Buyer
                    txtBuyer.Tag = Pr.BuyerID
                    txtOrderNo.Text = Pr.OrderNo
                    txtStyle.Text = Pr.Style
                    txtGarDesc.Text = Pr.Garment
                    txtGarDesc.Tag = Pr.GarmentId
                    txtCompany.Text = Trim(Pr.Company)
                    txtCompany.Tag = Val(Pr.CompanyID)
                End If
                Obj = Nothing
                Pr = Nothing
            Case "COST"
                CostingHelp()
            Case "Factorycost"
                CostingHelp()
            Case "ENQ"
                Dim Obj As New clsGblSearch
                Dim Enqh As New clsGblSearch.EnqType
                Enqh = Obj.EnqHelp(Trim(txtReqNo.Text), pk, False)
                If Enqh.Ret = True Then
                    txtReqNo.Text = Enqh.EnqsNo
                    txtReqNo.Tag = Enqh.EnqNo
                    txtSampDt.Text = Enqh.EnqDt
                    txtBuyer.Text = Enqh.Buyer
                    txtBuyer.Tag = Enqh.BuyerID
                    txtOrderNo.Text = Enqh.OrderNo
                    txtStyle.Text = Enqh.Style
                    txtGarDesc.Text = Enqh.Garment
                    txtCompany.Text = Trim(Enqh.Company)
                    txtCompany.Tag = Val(Enqh.CompanyID)
                End If
        End Select
    End Sub

    Private Sub txtReqNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtReqNo.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            Call ReqHelp()
        Else
            Exit Sub
        End If
    End Sub

    Private Sub LinkReq_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkReq.LinkClicked
        Call ReqHelp()
    End Sub
    Private Sub txtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyUp
        ' Emptying the buyer box by keyboard also drops its id, so later searches fall back to the
        ' user's buyer list and do not keep filtering on the old buyer.
        If Len(txtBuyer.Text) = 0 Then
            txtBuyer.Tag = ""
        End If
    End Sub

    Private Sub txtReqNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReqNo.TextChanged
        ' Any change to the number drops the id; lookups set Tag after Text.
        txtReqNo.Tag = ""
    End Sub

    Private Sub CmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPrint.Click
        Dim ReqDt As String
        Dim str As String
        ' Both Text and Tag are checked here; the id passed to printing comes from Tag, which only a
        ' lookup sets, and Val gives 0 when Tag is empty.
        If Len(txtReqNo.Text) = 0 Or Val(txtReqNo.Tag) = 0 Then
            MsgBox("Please Enter the " & Trim(LinkReq.Text), MsgBoxStyle.Critical, Me.Text)
            txtReqNo.Focus()
            str = "Please Enter the " & Trim(LinkReq.Text)
            ShowError(txtReqNo, str)
            Exit Sub
        End If
        ReqDt = txtSampDt.Text
        ' The form's Tag picks the report. Only SAMPLE and COST record history after printing.
        Select Case Me.Tag
            Case "SAMPLE"
                SamplingPrint(CInt(Val(txtReqNo.Tag)))
                HistorySave()
            Case "PATTERN"
                PatternPrint(CInt(Val(txtReqNo.Tag)))
            Case "COST"
                If Trim(TxtAmend.Text).Length = 0 Then
                    ' Val turns an empty amendment box into 0, so a blank box prints amendment 0
                    ' and "2" prints amendment 2.
                    PreCostingPrint(CInt(Val(txtReqNo.Tag)), CInt(Val(TxtAmend.Text)))
                Else
                    PreCostingPrint(CInt(Val(txtReqNo.Tag)), CInt(Val(TxtAmend.Text)))
                End If
                HistorySave()
            Case "Factorycost"
                PreCostingPrint(CInt(Val(txtReqNo.Tag)), CInt(Val(TxtAmend.Text)))
            Case "ENQ"
                EnquiryPrint(CInt(Val(txtReqNo.Tag)))
            Case "Doc"
                EndorsPrint(CInt(Val(txtReqNo.Tag)))
        End Select
    End Sub

End Class
