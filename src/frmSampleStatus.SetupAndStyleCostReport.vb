' Filter and report screen whose mode comes from Me.Tag ("C", "E", "S" or "P"), which decides
' which controls show and what the action button does. Text boxes keep display text in Text and a
' numeric key in Tag, and most filters count as set only when Val(Tag) is above zero. On the first
' activation the form clears the filters and then lays itself out for its mode; in mode C the
' action button runs CostStatus and then HistorySave. CostStatusStyleWise turns the filters into a
' SQL condition on the alias H, and CostStatusStyleWiseDS renders a three-table DataSet into an
' HTML style-wise cost report headed by the active filters.
Partial Public Class frmSampleStatus
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only Activated reads and clears this flag, and nothing sets it back to True, so the reset
    ''' and layout code runs once per form instance.
    ''' </summary>
    Private blnFirstActivation As Boolean = True

    Private Sub frmSampleStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' cmbtype must already hold at least one item from the designer, since setting index 0 on
        ' an empty list throws ArgumentOutOfRangeException.
        cmbtype.SelectedIndex = 0
    End Sub
    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub CmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClear.Click

        Call Clear()
    End Sub
    ''' <summary>
    ''' Resets the filter boxes to their off state: empty Text and Tag give Val(Tag) = 0, so the
    ''' report methods skip those filters, and ChkWithDate is unchecked because CostStatusStyleWise
    ''' only applies the date range while that box is checked.
    ''' </summary>
    Private Sub Clear()

        LabelTrackChanges.Tag = ""
        TxtCompany.Text = ""
        TxtCompany.Tag = ""
        TxtBuyer.Text = ""
        TxtBuyer.Tag = ""
        TxtGarment.Text = ""
        TxtGarment.Tag = ""
        txtUserCode.Text = ""
        txtUserCode.Tag = ""
        txtseason.Text = ""
        txtseason.Tag = ""

        txtcostno.Text = ""
        txtcostno.Tag = ""
        txtstyle.Text = ""
        txtstyle.Tag = ""

        txtBGroup.Text = ""
        txtBGroup.Tag = ""
        ' Both pickers default to today, so a range that is later switched on covers a single day
        ' and passes the From-not-after-To check.
        DtpFrom.Value = Today
        DtpTo.Value = Today
        DtpTo.Enabled = False
        DtpFrom.Enabled = False
        ChkSelectAll.Checked = True
        ChkSummary.Checked = True
        ChkWithDate.Checked = False

        txtDivision.Text = ""
        txtDivision.Tag = ""
        ' ComboBoxStatus and cmbtype must already contain items here, because Clear runs before
        ' the mode C branch of Activated refills cmbtype.
        ComboBoxStatus.SelectedIndex = 0

        cmbtype.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' This runs only on the first activation, so the filters are reset when the form first
    ''' opens, not whenever it regains focus. Me.Tag selects which variant of the screen is
    ''' shown.
    ''' </summary>
    Private Sub frmSampleStatus_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        If Not blnFirstActivation Then Exit Sub
        blnFirstActivation = False
        ' Clear runs before the mode branch so each mode can override the defaults it sets, such
        ' as the cmbtype and ComboBoxStatus selections.
        Clear()
        Select Case Me.Tag
            Case "C"
                Panel1.Visible = False
                RbtnPipeLine.Visible = True
                lblstyle.Visible = True
                txtstyle.Visible = True
                txtcostno.Visible = True
                cmbtype.Visible = True
                ' Clearing Items resets SelectedIndex to -1, so the new Format1/Format2 list has
                ' to be reselected to index 0 afterwards.
                cmbtype.Items.Clear()
                cmbtype.Items.Add("Format1")
                cmbtype.Items.Add("Format2")
                cmbtype.SelectedIndex = 0
                cmdWindows.Text = "View"
                GroupBoxStatus.Visible = True
                ComboBoxStatus.Visible = True
                ComboBoxStatus.SelectedIndex = 0

            Case "E"
                ChkSummary.Visible = True
                ' In this mode the confirm radio buttons are relabelled and the All option is
                ' preselected.
                RadConfirmBoth.Checked = True
                ChkWithDate.Text = "Enquiry Date"
                RbtnPipeLine.Visible = True
                RadConfirmYes.Text = "Confirmed "
                RadNo.Text = "Dropped"
                RadConfirmBoth.Text = "All"
                lblUserName.Visible = False
                lblUser.Visible = False
                ChkSelectAll.Visible = False
            Case "S"
                GrpConfirm.Visible = False
                ' With GrpConfirm hidden, ChkSelectAll moves up into its slot, GrpDetail shrinks
                ' to end 5 pixels below the checkbox, and GrpButtons is pulled up to sit directly
                ' under GrpDetail; for example GrpConfirm.Top 120 and a checkbox height of 17 give
                ' GrpDetail.Height 142.
                ChkSelectAll.Top = GrpConfirm.Top
                GrpDetail.Height = ChkSelectAll.Top + ChkSelectAll.Height + 5
                GrpButtons.Top = GrpDetail.Top + GrpDetail.Height
            Case "P"
                ' Same compaction as mode S, with the season box also hidden.
                txtseason.Visible = False
                GrpConfirm.Visible = False
                ChkSelectAll.Top = GrpConfirm.Top
                GrpDetail.Height = ChkSelectAll.Top + ChkSelectAll.Height + 5
                GrpButtons.Top = GrpDetail.Top + GrpDetail.Height
        End Select
    End Sub


    ''' <summary>
    ''' Each focus pair paints its box with intHlpColor while it has focus and restores white when
    ''' focus leaves.
    ''' </summary>
    Private Sub TxtBuyer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBuyer.GotFocus
        TxtBuyer.BackColor = intHlpColor
    End Sub

    Private Sub TxtBuyer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBuyer.LostFocus
        TxtBuyer.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub TxtCompany_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCompany.GotFocus
        TxtCompany.BackColor = intHlpColor
    End Sub

    Private Sub TxtCompany_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCompany.LostFocus
        TxtCompany.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub TxtGarment_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtGarment.GotFocus
        TxtGarment.BackColor = intHlpColor
    End Sub

    Private Sub TxtGarment_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtGarment.LostFocus
        TxtGarment.BackColor = System.Drawing.Color.White
    End Sub
    Private Sub txtseason_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        txtseason.BackColor = intHlpColor
    End Sub

    Private Sub txtseason_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        txtseason.BackColor = System.Drawing.Color.White
    End Sub
    Private Sub txtUserCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserCode.GotFocus
        txtUserCode.BackColor = intHlpColor
    End Sub

    Private Sub txtUserCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserCode.LostFocus
        txtUserCode.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub cmdWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWindows.Click
        ' Modes E and P leave the button without effect; only S and C act on the click.
        Select Case Me.Tag
            Case "S"
                ' The message box is shown on every click in mode S because And evaluates both
                ' sides; GrpSampling appears only when the user picks OK and OptSampling is False.
                If MsgBox("Are U Want to Select The Option From Grid", MsgBoxStyle.OkCancel, "Sampling") = MsgBoxResult.Ok And OptSampling = False Then

                    GrpSampling.Visible = True
                ElseIf MsgBoxResult.Cancel Then

                    Exit Sub
                End If
            Case "E"
                Exit Sub
            Case "P"
                Exit Sub

            Case "C"

                ' Runs CostStatus first, then HistorySave.
                Call CostStatus()
                Call HistorySave()
        End Select
    End Sub


    ''' <summary>
    ''' Builds a WHERE fragment over a table aliased H, starting from 1=1 so each later condition
    ''' can be appended with a leading and. Example: season Tag 12 and cost-no Text 45 with an empty
    ''' Tag yield " 1=1 and H.SeasonID=12 and H.CostSNo=45"; a cost-no Tag of 300 would switch the
    ''' last part to H.CostNo=300. Returns Nothing after a message when the date range is reversed
    ''' or an exception is caught.
    ''' </summary>
    Function CostStatusStyleWise()
        Dim strSql As String
        Try
            strSql = " 1=1"
            If Val(txtseason.Tag) > 0 Then
                strSql = strSql & " and H.SeasonID=" & Val(txtseason.Tag).ToString
            End If

            ' The test looks at the style Text, but the IN list inserted is the Tag, so the
            ' condition uses whatever list is stored in Tag rather than the typed text.
            If Trim(txtstyle.Text) <> "" Then strSql = strSql & " and H.Style in(" & Trim(txtstyle.Tag) & ")"
            If ChkWithDate.Checked = True Then
                If DtpFrom.Value > DtpTo.Value Then
                    MsgBox("From Date Should be Less than To Date")
                    Exit Function
                End If
                ' Dates are formatted by DtToYMD and quoted as literals; BETWEEN includes both end
                ' dates.
                strSql = strSql & " and H.CostDt between '" & DtToYMD(DtpFrom.Value) & "' and  '" & DtToYMD(DtpTo.Value) & "' "

            End If
            ' A positive typed number enables this filter; a positive Tag key targets CostNo,
            ' otherwise the typed value itself is matched against CostSNo.
            If Val(txtcostno.Text) > 0 Then strSql = strSql & " and H." & IIf(Val(txtcostno.Tag) > 0, "CostNo=" & Val(txtcostno.Tag), "CostSNo=" & Val(txtcostno.Text))
            Return strSql
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Function

    ''' <summary>
    ''' Reads Tables(0) as one row per style and cost with fabric and trim amounts, Tables(1) as the
    ''' process names that become columns, and Tables(2) as amounts keyed by Style, ProcessName and
    ''' CostNo. Returns the full HTML page, or an empty string after a message box if anything
    ''' throws, for example when a column is missing.
    ''' </summary>
    Function CostStatusStyleWiseDS(ByVal ds As DataSet) As String
        Dim prtStr As String, clmCount As Integer
        Dim slno As Integer
        Try
            prtStr = ""
            prtStr = "<HTML><BODY>"
            prtStr = prtStr & "<h4 align = center>" & gblCompDet.Company.ToUpper & "</h4>"
            prtStr = prtStr & "<h5 align = center>" & "STYLE WISE COST REPORT" & "</h5>"
            prtStr = prtStr & "<table border=0>"

            ' Each set filter adds a label and value row to a borderless header table, using the
            ' same Val(Tag) > 0 test as the query, except style and cost number, which test the
            ' text.
            If Val(TxtCompany.Tag) > 0 Then
                prtStr = prtStr & "<TR>"
                prtStr = prtStr & "<TD align = Left><font face=verdana size=2><B>Company</B></Font></TD><TD align=left><font face=verdana size=2>: " & Trim(TxtCompany.Text) & "</Font></TD>"
                prtStr = prtStr & "<TR>"
            End If
            If Val(TxtBuyer.Tag) > 0 Then
                prtStr = prtStr & "<TR>"
                prtStr = prtStr & "<TD align = Left><font face=verdana size=2><B>Buyer</B></Font></TD><TD align=left><font face=verdana size=2>: " & Trim(TxtBuyer.Text) & "</Font></TD>"
                prtStr = prtStr & "<TR>"
            End If

            If Val(txtseason.Tag) > 0 Then
                prtStr = prtStr & "<TR>"
                prtStr = prtStr & "<TD align = Left><font face=verdana size=2><B>Season</B></Font></TD><TD align=left><font face=verdana size=2>: " & Trim(txtseason.Text) & "</Font></TD>"
                prtStr = prtStr & "<TR>"
            End If

            If Trim(txtstyle.Text) <> "" Then
                prtStr = prtStr & "<TR>"
                prtStr = prtStr & "<TD align = Left><font face=verdana size=2><B>Style</B></Font></TD><TD align=left><font face=verdana size=2>: " & Trim(txtstyle.Text) & "</Font></TD>"
                prtStr = prtStr & "<TR>"
            End If

            If Val(TxtGarment.Tag) > 0 Then
                prtStr = prtStr & "<TR>"
                prtStr = prtStr & "<TD align = Left><font face=verdana size=2><B>Garment</B></Font></TD><TD align=left><font face=verdana size=2>: " & Trim(TxtGarment.Text) & "</Font></TD>"
                prtStr = prtStr & "<TR>"
            End If
            If Val(txtUserCode.Tag) > 0 Then
                prtStr = prtStr & "<TR>"
                prtStr = prtStr & "<TD align = Left><font face=verdana size=2><B>User Code</B></Font></TD><TD align=left><font face=verdana size=2>: " & Trim(txtUserCode.Text) & "</Font></TD>"
                prtStr = prtStr & "<TR>"
            End If


            If Val(txtcostno.Text) > 0 Then
                prtStr = prtStr & "<TR>"
                prtStr = prtStr & "<TD align = Left><font face=verdana size=2><B>Cost No</B></Font></TD><TD align=left><font face=verdana size=2>: " & Trim(txtcostno.Text) & "</Font></TD>"
                prtStr = prtStr & "<TR>"
            End If
            prtStr = prtStr & "</Table>"
            clmCount = ds.Tables(1).Rows.Count
            prtStr = prtStr & "<Table  border = 1 bordercolorlight = gray bordercolordark = white cellspacing = 0>"
            prtStr = prtStr & "<TR>"
            prtStr = prtStr & "<TD align=center><font face=verdana size=2><B>Slno</B></font></TD>"
            prtStr = prtStr & "<TD align=center><font face=verdana size=2><B>Total Cost</B></font></TD>"
            prtStr = prtStr & "<TD align=center><font face=verdana size=2><B>Style #</B></font></TD>"
            prtStr = prtStr & "<TD align=center><font face=verdana size=2><B>Cost #</B></font></TD>"
            prtStr = prtStr & "<TD align=center colspan=3><font face=verdana size=2><B>Fabric</B></font></TD>"
            prtStr = prtStr & "<TD align=center colspan=3><font face=verdana size=2><B>Trims</B></font></TD>"
            ' The Process header spans one column per row of Tables(1), matching the per-process
            ' cells added for each style; three processes give colspan=3.
            prtStr = prtStr & "<TD align=center colspan=" & ds.Tables(1).Rows.Count.ToString & "><font face=verdana size=2><B>Process</B></font></TD>"
            prtStr = prtStr & "</TR>"
            prtStr = prtStr & "<TR>"
            prtStr = prtStr & "<TD align=center><font face=verdana size=2><B>&nbsp;</B></font></TD>"
            prtStr = prtStr & "<TD align=center><font face=verdana size=2><B>&nbsp;</B></font></TD>"
            prtStr = prtStr & "<TD align=center><font face=verdana size=2><B>&nbsp;</B></font></TD>"
            prtStr = prtStr & "<TD align=center><font face=verdana size=2><B>&nbsp;</B></font></TD>"
            prtStr = prtStr & "<TD align=center><font face=verdana size=2><B>Buyer Source</B></font></TD>"
            prtStr = prtStr & "<TD align=center><font face=verdana size=2><B>India Fab</B></font></TD>"
            prtStr = prtStr & "<TD align=center><font face=verdana size=2><B>Imported Fab</B></font></TD>"
            prtStr = prtStr & "<TD align=center><font face=verdana size=2><B>Buyer Source</B></font></TD>"
            prtStr = prtStr & "<TD align=center><font face=verdana size=2><B>India Trim</B></font></TD>"
            prtStr = prtStr & "<TD align=center><font face=verdana size=2><B>Imported Trim</B></font></TD>"

            Dim DRowHdr As DataRow
            For Each DRowHdr In ds.Tables(1).Rows
                prtStr = prtStr & "<TD align=center><font face=verdana size=2><B>" & Trim(DRowHdr.Item("ProcessName")) & "&nbsp;</B></font></TD>"
            Next

            prtStr = prtStr & "</TR>"
            slno = 1
            Dim DRow As DataRow
            Dim DRowPrc As DataRow
            Dim dblProcessVal As Double
            Dim stdProcessvAL As String
            For Each DRow In ds.Tables(0).Rows
                dblProcessVal = 0
                stdProcessvAL = ""
                For Each DRowPrc In ds.Tables(1).Rows
                    ' Quotes are doubled so names containing an apostrophe stay valid in the
                    ' DataTable.Select expression; only the first matching row's amount is used.
                    Dim filterValue() As DataRow = ds.Tables(2).Select("Style='" & Trim(DRow.Item("Style")).Replace("'", "''") & "' and ProcessName='" & Trim(DRowPrc.Item("ProcessName")).Replace("'", "''") & "' and CostNo=" & Val(DRow.Item("CostNo")).ToString)
                    If filterValue.Length > 0 Then
                        ' Example: two processes with amounts 10.5 and 4 and a third with no
                        ' matching row give cells 10.50, 4.00 and 0, and a total of 14.50.
                        stdProcessvAL = stdProcessvAL & "<TD align=right><font face=verdana size=2>" & Format(Val(filterValue(0).Item("Amount")), "#0.00") & "&nbsp;</font></TD>"
                        dblProcessVal = dblProcessVal + Val(filterValue(0).Item("Amount"))
                    Else
                        stdProcessvAL = stdProcessvAL & "<TD align=right><font face=verdana size=2>0&nbsp;</font></TD>"
                    End If
                Next
                prtStr = prtStr & "<TR>"
                prtStr = prtStr & "<TD align=Left><font face=verdana size=2>" & slno.ToString & "&nbsp;</font></TD>"
                ' Total Cost is the sum of the process amounts only; the fabric and trim amounts
                ' in the same row are not added in.
                prtStr = prtStr & "<TD align=center><font face=verdana size=2>" & Format(dblProcessVal, "#0.00") & "</font></TD>"
                prtStr = prtStr & "<TD align=center><font face=verdana size=2>" & Trim(DRow.Item("Style")) & "&nbsp;</font></TD>"
                ' The Cost # column shows CostSNo, while the process lookup above matched on
                ' CostNo.
                prtStr = prtStr & "<TD align=center><font face=verdana size=2>" & Trim(DRow.Item("CostSNo")) & "&nbsp;</font></TD>"
                prtStr = prtStr & "<TD align=right><font face=verdana size=2>" & Format(Val(DRow.Item("FOutSource")), "#0.00") & "</font></TD>"
                prtStr = prtStr & "<TD align=right><font face=verdana size=2>" & Format(Val(DRow.Item("IndiaFabric")), "#0.00") & "</TD>"
                prtStr = prtStr & "<TD align=right><font face=verdana size=2>" & Format(Val(DRow.Item("ImportedFabric")), "#0.00") & "</font></TD>"
                prtStr = prtStr & "<TD align=right><font face=verdana size=2>" & Format(Val(DRow.Item("TOutSource")), "#0.00") & "</font></TD>"
                prtStr = prtStr & "<TD align=right><font face=verdana size=2>" & Format(Val(DRow.Item("IndiaTrim")), "#0.00") & "</font></TD>"
                prtStr = prtStr & "<TD align=right><font face=verdana size=2>" & Format(Val(DRow.Item("ImportedTrim")), "#0.00") & "</font></TD>"

                prtStr = prtStr & stdProcessvAL
                prtStr = prtStr & "</TR>"
                slno = slno + 1
            Next
            prtStr = prtStr & "</Table>"
            prtStr = prtStr & "<p align = Left><font face=verdana size=2><b>Prepared by:</b>" & gblUserName & "</font></h4></p>"
            prtStr = prtStr & "</BODY></HTML>"

            Return prtStr
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Return ""
        End Try
    End Function

End Class
