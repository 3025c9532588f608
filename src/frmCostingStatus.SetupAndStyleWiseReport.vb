' Drives a costing-status filter form and renders a style-wise cost report as HTML. On the first
' activation the form clears its filters and changes its layout to suit the mode held in Me.Tag.
' The View button then dispatches on that same mode. Lookup text boxes keep a display value in
' Text and a selected key in Tag. Both CostStatusStyleWise, which builds a SQL condition, and
' CostStatusStyleWiseDS, which renders a three-table DataSet, test those Tags with Val(...) > 0,
' so a box with no positive key adds no filter. Clear must therefore reset Text and Tag together.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class frmCostingStatus
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by the first Activated event so the one-time layout and reset in that handler never run
    ''' again for this instance.
    ''' </summary>
    Private blnActivatedOnce As Boolean = False

    ''' <summary>
    ''' Load runs before the first Activated. Selecting index 0 here needs cmbtype to already hold
    ''' at least one designer item; in mode "C" the items are replaced later and index 0 is selected
    ''' again.
    ''' </summary>
    Private Sub frmSampleStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbtype.SelectedIndex = 0
        Clear()
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub CmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClear.Click
        Clear()
    End Sub

    ''' <summary>
    ''' Resets every filter to its "no filter" state. Text and Tag are both cleared, because the
    ''' query and report code read the Tag key while the Text is only shown. The dates go back to
    ''' today with both pickers disabled, the summary and select-all options are ticked, and the
    ''' grid is emptied of earlier results.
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
        DtpFrom.Value = Today
        DtpTo.Value = Today
        DtpTo.Enabled = False
        DtpFrom.Enabled = False
        ChkSelectAll.Checked = True
        ChkSummary.Checked = True
        ChkWithDate.Checked = False
        txtDivision.Text = ""
        txtDivision.Tag = ""
        ComboBoxStatus.SelectedIndex = 0
        cmbtype.SelectedIndex = 0
        ' Setting MaxRows to zero removes any rows left in the grid by a previous view.
        GrdDetails.MaxRows = 0
    End Sub

    Private Sub frmSampleStatus_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Activated fires every time the form regains focus, so the setup below runs only on the
        ' first activation and the user's filters survive switching away and back.
        If blnActivatedOnce Then Exit Sub
        blnActivatedOnce = True
        Clear()
        ' Me.Tag must be set before the form first activates. Its value picks the layout: "C" for
        ' costing, "E" for enquiry, "S" for sampling and "P". Any other value keeps the designer
        ' layout.
        Select Case Me.Tag
            Case "C"
                Panel1.Visible = False
                RbtnPipeLine.Visible = True
                lblstyle.Visible = True
                txtstyle.Visible = True
                txtcostno.Visible = True
                cmbtype.Visible = True
                ' The list is cleared before the formats are added so they are never
                ' duplicated.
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
                RadConfirmBoth.Checked = True
                ' In enquiry mode the shared confirm radio buttons and date checkbox are
                ' relabelled, so the same controls serve as Confirmed, Dropped and All filters on
                ' the enquiry date.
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
                ' Modes "S" and "P" hide the confirm group, move the select-all box into its
                ' place, shrink GrpDetail to end 5 pixels below that box, and butt the buttons
                ' against it. For example, a box at Top 40 with Height 17 gives GrpDetail a Height
                ' of 62.
                ChkSelectAll.Top = GrpConfirm.Top
                GrpDetail.Height = ChkSelectAll.Top + ChkSelectAll.Height + 5
                GrpButtons.Top = GrpDetail.Top + GrpDetail.Height
            Case "P"
                ' Mode "P" also hides the season box. Its Tag is still reset by Clear, so the
                ' season filter stays inactive.
                txtseason.Visible = False
                GrpConfirm.Visible = False
                ChkSelectAll.Top = GrpConfirm.Top
                GrpDetail.Height = ChkSelectAll.Top + ChkSelectAll.Height + 5
                GrpButtons.Top = GrpDetail.Top + GrpDetail.Height
        End Select

    End Sub

    ''' <summary>
    ''' Each focus pair paints the focused lookup box with intHlpColor and restores white when focus
    ''' leaves.
    ''' </summary>
    Private Sub TxtBuyer_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBuyer.GotFocus
        TxtBuyer.BackColor = intHlpColor
    End Sub
    Private Sub TxtBuyer_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBuyer.LostFocus
        TxtBuyer.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub TxtCompany_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCompany.GotFocus
        TxtCompany.BackColor = intHlpColor
    End Sub

    Private Sub TxtCompany_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCompany.LostFocus
        TxtCompany.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub TxtGarment_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtGarment.GotFocus
        TxtGarment.BackColor = intHlpColor
    End Sub

    Private Sub TxtGarment_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtGarment.LostFocus
        TxtGarment.BackColor = System.Drawing.Color.White
    End Sub


    Private Sub txtseason_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtseason.BackColor = intHlpColor
    End Sub

    Private Sub txtseason_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtseason.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub txtUserCode_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserCode.GotFocus
        txtUserCode.BackColor = intHlpColor
    End Sub

    Private Sub txtUserCode_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserCode.LostFocus
        txtUserCode.BackColor = System.Drawing.Color.White
    End Sub

    ''' <summary>
    ''' The View button dispatches on the same mode tag as Activated. "E" and "P" return at once.
    ''' "C" runs CostStatus and then HistorySave, in that order.
    ''' </summary>
    Private Sub cmdWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWindows.Click
        Select Case Me.Tag
            Case "S"
                ' The sampling group is shown only when the user presses OK and OptSampling is
                ' False. Because And does not short-circuit, both conditions are always evaluated.
                If MsgBox("Are U Want to Select The Option From Grid", MsgBoxStyle.OkCancel, "Sampling") = MsgBoxResult.Ok And OptSampling = False Then
                    GrpSampling.Visible = True
                Else

                End If
            Case "E"
                Exit Sub
            Case "P"
                Exit Sub
            Case "C"
                CostStatus()
                HistorySave()
        End Select
    End Sub

    Function CostStatusStyleWise()
        Dim strCrireria As String
        Try
            ' Starting from " 1=1" lets every later filter be appended as " and ..." no matter
            ' which filters are active.
            strCrireria = " 1=1"
            If Val(txtseason.Tag) > 0 Then
                strCrireria = strCrireria & " and H.SeasonID=" & Val(txtseason.Tag).ToString
            End If
            ' The presence test uses the Text, but the IN list uses the Tag. The Tag must
            ' therefore already hold a comma-separated SQL list of styles.
            If Not Trim(txtstyle.Text) = "" Then
                strCrireria = strCrireria & " and H.Style in(" & Trim(txtstyle.Tag) & ")"
            End If
            If ChkWithDate.Checked = True Then
                ' A From date later than the To date shows a message and leaves before any date
                ' filter is added. BETWEEN includes both end dates, which DtToYMD formats for the
                ' query.
                If DtpFrom.Value > DtpTo.Value Then
                    MsgBox("From Date Should be Less than To Date")
                    Exit Function
                Else
                    strCrireria = strCrireria & " and H.CostDt between '" & DtToYMD(DtpFrom.Value) & "' and  '" & DtToYMD(DtpTo.Value) & "' "
                End If
            End If
            If Val(txtcostno.Text) > 0 Then
                ' A positive key in the Tag filters on CostNo. Otherwise the typed number filters
                ' on CostSNo. For example, Text "15" with no key gives " and H.CostSNo=15", while
                ' Tag "302" gives " and H.CostNo=302". IIf evaluates both branches, but each
                ' branch only formats a number.
                strCrireria = strCrireria & " and H." & IIf(Val(txtcostno.Tag) > 0, "CostNo=" & Val(txtcostno.Tag), "CostSNo=" & Val(txtcostno.Text))
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Function
    ''' <summary>
    ''' Renders a DataSet with three tables. Table 0 holds one row per costing with Style, CostNo,
    ''' CostSNo and the fabric and trim amounts. Table 1 lists the process names, which become
    ''' dynamic columns. Table 2 holds amounts keyed by Style, ProcessName and CostNo. On any error
    ''' it shows the message and returns an empty string.
    ''' </summary>
    Function CostStatusStyleWiseDS(ByVal ds As DataSet) As String
        Dim strData As String
        Dim intI As Integer
        Dim strDetails As String
        strData = ""
        Try

            Dim intCount As Integer = ds.Tables(1).Rows.Count
            strData = "<HTML><BODY>"

            '=====================================
            strData = strData & "<h4 align = center>" & gblCompDet.Company.ToUpper() & "</h4>"
            strData = strData & "<h5 align = center>" & "STYLE WISE COST REPORT" & "</h5>"

            strData = strData & "<table border=0>"
            ' The heading block lists only the filters that are active, using the same
            ' positive-key or non-blank tests as the criteria code.
            If Val(TxtCompany.Tag) > 0 Then
                strData = strData & "<TR>"
                strData = strData & "<TD align = Left><font face=verdana size=2><B>Company</B></Font></TD><TD align=left><font face=verdana size=2>: " & Trim(TxtCompany.Text) & "</Font></TD>"
                strData = strData & "<TR>"
            End If
            If Val(TxtBuyer.Tag) > 0 Then
                strData = strData & "<TR>"
                strData = strData & "<TD align = Left><font face=verdana size=2><B>Buyer</B></Font></TD><TD align=left><font face=verdana size=2>: " & Trim(TxtBuyer.Text) & "</Font></TD>"
                strData = strData & "<TR>"
            End If
            If Val(txtseason.Tag) > 0 Then
                strData = strData & "<TR>"
                strData = strData & "<TD align = Left><font face=verdana size=2><B>Season</B></Font></TD><TD align=left><font face=verdana size=2>: " & Trim(txtseason.Text) & "</Font></TD>"
                strData = strData & "<TR>"
            End If
            If Not Trim(txtstyle.Text) = "" Then
                strData = strData & "<TR>"
                strData = strData & "<TD align = Left><font face=verdana size=2><B>Style</B></Font></TD><TD align=left><font face=verdana size=2>: " & Trim(txtstyle.Text) & "</Font></TD>"
                strData = strData & "<TR>"
            End If
            If Val(TxtGarment.Tag) > 0 Then
                strData = strData & "<TR>"
                strData = strData & "<TD align = Left><font face=verdana size=2><B>Garment</B></Font></TD><TD align=left><font face=verdana size=2>: " & Trim(TxtGarment.Text) & "</Font></TD>"
                strData = strData & "<TR>"
            End If
            If Val(txtUserCode.Tag) > 0 Then
                strData = strData & "<TR>"
                strData = strData & "<TD align = Left><font face=verdana size=2><B>User Code</B></Font></TD><TD align=left><font face=verdana size=2>: " & Trim(txtUserCode.Text) & "</Font></TD>"
                strData = strData & "<TR>"
            End If
            If Val(txtcostno.Text) > 0 Then
                strData = strData & "<TR>"
                strData = strData & "<TD align = Left><font face=verdana size=2><B>Cost No</B></Font></TD><TD align=left><font face=verdana size=2>: " & Trim(txtcostno.Text) & "</Font></TD>"
                strData = strData & "<TR>"
            End If
            strData = strData & "</Table>"
            strData = strData & "<Table  border = 1 bordercolorlight = gray bordercolordark = white cellspacing = 0>"

            strData = strData & "<TR>"
            strData = strData & "<TD align=center><font face=verdana size=2><B>Slno</B></font></TD>"
            strData = strData & "<TD align=center><font face=verdana size=2><B>Total Cost</B></font></TD>"
            strData = strData & "<TD align=center><font face=verdana size=2><B>Style #</B></font></TD>"
            strData = strData & "<TD align=center><font face=verdana size=2><B>Cost #</B></font></TD>"
            strData = strData & "<TD align=center colspan=3><font face=verdana size=2><B>Fabric</B></font></TD>"
            strData = strData & "<TD align=center colspan=3><font face=verdana size=2><B>Trims</B></font></TD>"
            ' The Process heading spans one column per row of table 1. This keeps it aligned with
            ' the per-process cells written for each cost row below.
            strData = strData & "<TD align=center colspan=" & ds.Tables(1).Rows.Count.ToString & "><font face=verdana size=2><B>Process</B></font></TD>"
            strData = strData & "</TR>"
            strData = strData & "<TR>"
            strData = strData & "<TD align=center><font face=verdana size=2><B>&nbsp;</B></font></TD>"
            strData = strData & "<TD align=center><font face=verdana size=2><B>&nbsp;</B></font></TD>"
            strData = strData & "<TD align=center><font face=verdana size=2><B>&nbsp;</B></font></TD>"
            strData = strData & "<TD align=center><font face=verdana size=2><B>&nbsp;</B></font></TD>"
            strData = strData & "<TD align=center><font face=verdana size=2><B>Buyer Source</B></font></TD>"
            strData = strData & "<TD align=center><font face=verdana size=2><B>India Fab</B></font></TD>"
            strData = strData & "<TD align=center><font face=verdana size=2><B>Imported Fab</B></font></TD>"
            strData = strData & "<TD align=center><font face=verdana size=2><B>Buyer Source</B></font></TD>"
            strData = strData & "<TD align=center><font face=verdana size=2><B>India Trim</B></font></TD>"
            strData = strData & "<TD align=center><font face=verdana size=2><B>Imported Trim</B></font></TD>"
            Dim drProcess As DataRow
            ' The process sub-headings follow table 1 row order. The detail loop walks the same
            ' table in the same order, which keeps each amount under its heading.
            For Each drProcess In ds.Tables(1).Rows
                strData = strData & "<TD align=center><font face=verdana size=2><B>" & Trim(drProcess("ProcessName")) & "&nbsp;</B></font></TD>"
            Next
            strData = strData & "</TR>"
            Dim intSlNo As Integer = 1
            Dim drCost, drprocesscost As DataRow
            Dim dblTotalCost As Double
            Dim drArr() As DataRow
            For Each drCost In ds.Tables(0).Rows
                ' The total and the process cells are rebuilt for each cost row, so no value
                ' carries over from the previous style.
                dblTotalCost = 0
                strDetails = ""
                For Each drprocesscost In ds.Tables(1).Rows

                    ' Single quotes are doubled so that a style or process name containing a quote
                    ' stays a valid DataTable filter expression. If several rows match, only the
                    ' first amount is used.
                    drArr = ds.Tables(2).Select("Style='" & Trim(drCost("Style")).Replace("'", "''") & "' and ProcessName='" & Trim(drprocesscost("ProcessName")).Replace("'", "''") & "' and CostNo=" & Val(drCost("CostNo")).ToString)
                    If drArr.Length > 0 Then
                        strDetails = strDetails & "<TD align=right><font face=verdana size=2>" & Format(Val(drArr(0)("Amount")), "#0.00") & "&nbsp;</font></TD>"
                        ' Total Cost sums only the process amounts and leaves out the fabric and
                        ' trim columns. For example, process amounts 2.50 and 1.25 with a third
                        ' process missing give cells 2.50, 1.25 and 0, and a total of 3.75.
                        dblTotalCost = dblTotalCost + Val(drArr(0)("Amount"))
                    Else
                        strDetails = strDetails & "<TD align=right><font face=verdana size=2>0&nbsp;</font></TD>"
                    End If
                Next
                ' The process cells are built before the row starts because Total Cost, the second
                ' column, is known only after the process loop. They are appended after the fixed
                ' fabric and trim columns.
                strData = strData & "<TR>"
                strData = strData & "<TD align=Left><font face=verdana size=2>" & intSlNo.ToString & "&nbsp;</font></TD>"
                strData = strData & "<TD align=center><font face=verdana size=2>" & Format(dblTotalCost, "#0.00") & "</font></TD>"
                strData = strData & "<TD align=center><font face=verdana size=2>" & Trim(drCost("Style")) & "&nbsp;</font></TD>"
                strData = strData & "<TD align=center><font face=verdana size=2>" & Trim(drCost("CostSNo")) & "&nbsp;</font></TD>"
                strData = strData & "<TD align=right><font face=verdana size=2>" & Format(Val(drCost("FOutSource")), "#0.00") & "</font></TD>"
                strData = strData & "<TD align=right><font face=verdana size=2>" & Format(Val(drCost("IndiaFabric")), "#0.00") & "</TD>"
                strData = strData & "<TD align=right><font face=verdana size=2>" & Format(Val(drCost("ImportedFabric")), "#0.00") & "</font></TD>"
                strData = strData & "<TD align=right><font face=verdana size=2>" & Format(Val(drCost("TOutSource")), "#0.00") & "</font></TD>"
                strData = strData & "<TD align=right><font face=verdana size=2>" & Format(Val(drCost("IndiaTrim")), "#0.00") & "</font></TD>"
                strData = strData & "<TD align=right><font face=verdana size=2>" & Format(Val(drCost("ImportedTrim")), "#0.00") & "</font></TD>"
                strData = strData & strDetails
                strData = strData & "</TR>"
                intSlNo = intSlNo + 1
            Next
            strData = strData & "</Table>"

            '=======================================
            strData = strData & "<p align = Left><font face=verdana size=2><b>Prepared by:</b>" & gblUserName & "</font></h4></p>"
            strData = strData & "</BODY></HTML>"
            Return strData
        Catch ex As Exception
            ' The message is shown here and an empty string is returned, so callers must treat an
            ' empty result as a failed render.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Return ""
        End Try

    End Function

End Class
