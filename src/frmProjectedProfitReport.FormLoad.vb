' Sets up the report filter form when it loads, showing only the controls that suit the report
' code stored in the form's Tag. Shared defaults come first: descending sort enabled with
' ascending checked, both ship dates set to now, and the first item picked in the ship-mode and
' type lists. The graph button and garment-type selector are then decided by Tag, and a Select
' Case adjusts panels, ship-date types and order-by choices for each report. Common setup calls
' run last, after the controls they read are configured.
Imports System.Web.UI.WebControls
Imports Target.Library

Partial Public Class frmProjectedProfitReport
    Inherits System.Windows.Forms.Form

#Region "Clicked Event"
    Private Sub frmFilters_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        StrAlias = ""
        ' Centres Panel1 on the form; for example, a form 800 wide with a panel 400 wide gives X =
        ' (800 - 400) / 2 = 200.
        Panel1.Location = New Point((Me.Width - Panel1.Width) / 2, (Me.Height - Panel1.Height) / 2)
        radSDDes.Enabled = True
        radSDAsc.Checked = True
        dtShipFrom.Value = Now()
        dtShipTo.Value = Now()
        cboShipMode.SelectedIndex = 0
        cboType.SelectedIndex = 0
        lblReportType.Visible = False
        supress.Visible = False
        If (Me.Tag = "OrdFabStatus" Or Me.Tag = "BOR" Or Me.Tag = "POR") Then
            BtnGraph.Visible = True
        Else
            BtnGraph.Visible = False
        End If
        ' The garment-type list gets a selection only for these report codes, so it has a value
        ' whenever it is shown.
        If (Me.Tag = "SOR" Or Me.Tag = "BOR" Or Me.Tag = "POR" Or Me.Tag = "BORC" Or Me.Tag = "ASOR") Then
            cmbgartype.SelectedIndex = 0
            cmbgartype.Visible = True
            lblgrmtype.Visible = True
        Else
            cmbgartype.Visible = False
            lblGarment.Visible = False
        End If
        Select Case Me.Tag
            ' The PPR layout hides most filter panels, offers only ShipDt as the date type, and
            ' moves Panel1 to a fixed spot at (8, 23), replacing the centred position set above.
            Case "PPR" ''Projected Profit Report
                lblCountry.Enabled = False
                txtCountry.Enabled = False
                lblCurrency.Enabled = False
                txtCurrency.Enabled = False
                lblReportType.Visible = False
                cmbStyle.Visible = False
                supress.Visible = False
                chkSuppress.Visible = False
                Panel2.Visible = False
                Panel6.Visible = False
                PnlBOR.Visible = False
                Panel7.Visible = False
                Panel4.Visible = False
                Panel3.Visible = False
                btnColumn.Visible = False
                chkStyle.Visible = False
                BtnGraph.Visible = False
                cboShipType.Items.Clear()
                cboShipType.Items.Add("ShipDt")
                cboShipType.SelectedIndex = 0
                ChkLstCol.Visible = False
                lblGarment.Visible = True
                Panel1.Visible = True
                Panel1.Location = New Point(8, 23)
                Panel1.BringToFront()
            Case "BOR", "BORC"
                btnColumn.Visible = True
                cmbStyle.Visible = True
                PnlBOR.Left = chkDateFilter.Left
                cmbStyle.SelectedIndex = 0
                cmborderby.SelectedIndex = 0
                cmborderby.Visible = True
                lblReportType.Visible = True
                supress.Visible = True
                chkPending.Visible = False
                ListAdd()
                Dim loc As New Point
                loc.X = 0
                loc.Y = 10
                ' Moving chkSuppress into PnlBOR makes its location relative to that panel, so (0,
                ' 10) places it near the panel's top-left corner.
                Me.PnlBOR.Controls.Add(Me.chkSuppress)
                chkSuppress.Location = loc
                chkSuppress.Text = "BuyerWise"
                chkSuppress.Visible = True
                ' BORC clears the ship-type choices, keeping only DelDt, and hides the BuyerWise
                ' checkbox.
                If (Me.Tag = "BORC") Then
                    cboShipType.Items.Clear()
                    cboShipType.Items.Add("DelDt")
                    chkSuppress.Visible = False
                End If

                ' For BOR the list is not cleared, so OrderDt is appended after whatever items the
                ' list already holds.
                If Me.Tag = "BOR" Then
                    cboShipType.Items.Add("OrderDt")
                End If
                ' Selecting index 0 needs at least one item; for BORC that item is DelDt.
                cboShipType.SelectedIndex = 0

            Case "SOR"
                LstAdd()
                btnColumn.Visible = True
                If (Me.Tag = "BOR") Then
                    cmbStyle.Visible = True
                    PnlBOR.Left = chkDateFilter.Left
                    cmbStyle.SelectedIndex = 0
                    cmborderby.SelectedIndex = 0
                    cmborderby.Visible = True
                Else
                    cmbStyle.Visible = False
                End If
                chkStyle.Visible = False
                Panel2.Visible = False
                PnlBOR.Left = chkDateFilter.Left
                cmborderby.SelectedIndex = 0
                cmborderby.Visible = True
                ' Puts the column button 5 pixels below the Show button.
                btnColumn.Top = butShow.Top + butShow.Height + 5
                Panel1.Location = New Point((Me.Width - Panel1.Width) / 2, (Me.Height - Panel1.Height) / 2)
            Case "ASOR"
                LstAdd()
                btnColumn.Visible = True
                cmbStyle.Visible = False
                chkStyle.Visible = False
                Panel2.Visible = False
                PnlBOR.Left = chkDateFilter.Left
                cmborderby.Visible = True
                btnColumn.Top = butShow.Top + butShow.Height + 5
                Panel1.Location = New Point((Me.Width - Panel1.Width) / 2, (Me.Height - Panel1.Height) / 2)
                cboShipType.Items.Clear()
                cboShipType.Items.Add("InvDt")
                ' ShipDt is swapped for InvDt at the head of the order-by list, so index 0 below
                ' selects InvDt; Remove leaves the list unchanged if ShipDt is absent.
                cmborderby.Items.Remove("ShipDt")
                cmborderby.Items.Insert(0, "InvDt")
                cmborderby.SelectedIndex = 0
                cboShipType.SelectedIndex = 0
            Case "POR"
                LstAdd()
                btnColumn.Visible = True
                If Me.Tag = "BOR" Or Me.Tag = "BORC" Then
                    cmbStyle.Visible = True
                    PnlBOR.Left = chkDateFilter.Left
                    cmbStyle.SelectedIndex = 0
                    cmborderby.SelectedIndex = 0
                    cmborderby.Visible = True
                Else
                    cmbStyle.Visible = False
                End If
                PnlBOR.Left = chkDateFilter.Left
                cmborderby.Visible = True
                cmborderby.SelectedIndex = 0
        End Select
        ' Runs after every branch, so the ship-date controls follow the date-filter checkbox state
        ' whatever the report code.
        Ena_DisShipDt(chkDateFilter.Checked)
        Init()
        ' The heading is taken from the form caption, which the Tag-specific code above does not
        ' change.
        reportHeading = Me.Text
        Me.lblReport.Text = Me.Text
        GetGenderRecords(CboDiv)
        ' Index 0 needs GetGenderRecords to have loaded at least one division; an empty list would
        ' make this assignment throw.
        CboDiv.SelectedIndex = 0
        ReadXmlChkEvent()
        Clear()
    End Sub
#End Region

End Class
