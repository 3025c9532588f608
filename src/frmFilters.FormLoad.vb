' Sets up the filter form on load according to the report code in Me.Tag. Shared defaults are
' applied first: Panel1 is centred, both ship dates are set to now, the combos start at their
' first entries, and the graph and garment-type controls are shown for some codes. A Select Case
' then shows or hides panels, fills the date-type lists and, for "PPR", shrinks the form. Init,
' the division list, ReadXmlChkEvent and Clear run afterwards in that order. Codes with no Case
' branch, such as "OrdFabStatus", get only the shared setup.
Partial Public Class frmFilters
    Inherits System.Windows.Forms.Form

    Private Sub frmFilters_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' StrAlias is reset on every load, so nothing from an earlier use of the form carries
        ' over.
        StrAlias = ""
        ' Integer division results are rounded when assigned; for example, a width of 800 and a
        ' panel width of 350 give X = 225.
        Panel1.Location = New Point((Me.Width - Panel1.Width) / 2, (Me.Height - Panel1.Height) / 2)
        radSDDes.Enabled = True
        radSDAsc.Checked = True
        ' The current date and time are converted to text, so both ends of the ship range start on
        ' the same day.
        dtShipFrom.Text = Now
        dtShipTo.Text = Now
        cboShipMode.SelectedIndex = 0
        cboType.SelectedIndex = 0
        lblReportType.Visible = False
        supress.Visible = False
        Dim loc As System.Drawing.Point
        ' Or does not short-circuit, so every comparison with Me.Tag is evaluated.
        If Me.Tag = "OrdFabStatus" Or Me.Tag = "BOR" Or Me.Tag = "POR" Then
            BtnGraph.Visible = True
        Else
            BtnGraph.Visible = False
        End If

        ' In the Else branch lblGarment is hidden; the "PPR" case later makes it visible again.
        If Me.Tag = "SOR" Or Me.Tag = "BOR" Or Me.Tag = "POR" Or Me.Tag = "BORC" Or Me.Tag = "ASOR" Then
            cmbgartype.SelectedIndex = 0
            cmbgartype.Visible = True
            lblgrmtype.Visible = True
        Else
            cmbgartype.Visible = False
            lblGarment.Visible = False
        End If
        Select Case Me.Tag
            Case "PPR"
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
                loc.X = 121
                loc.Y = 310
                butShow.Location = loc
                loc.X = 176
                loc.Y = 310
                butClear.Location = loc
                loc.X = 246
                loc.Y = 310
                butExit.Location = loc

                Panel1.Height = 342
                Panel1.Width = 348

                Me.Height = 415
                Me.Width = 398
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
                loc.X = 0
                loc.Y = 10
                ' Adding chkSuppress to PnlBOR moves it into that panel, so its location of (0,
                ' 10) is relative to PnlBOR.
                PnlBOR.Controls.Add(chkSuppress)
                chkSuppress.Location = loc
                chkSuppress.Text = "BuyerWise"
                chkSuppress.Visible = True
                ' For "BORC" the list ends up holding only "DelDt". For "BOR", "OrderDt" is
                ' appended to the existing items, so index 0 stays on the original first entry.
                If Me.Tag = "BORC" Then
                    cboShipType.Items.Clear()
                    cboShipType.Items.Add("DelDt")
                    chkSuppress.Visible = False

                End If
                If Me.Tag = "BOR" Then cboShipType.Items.Add("OrderDt")
                cboShipType.SelectedIndex = 0
            Case "SOR"
                LstAdd()
                btnColumn.Visible = True
                If Me.Tag = "BOR" Then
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
                ' btnColumn is placed 5 pixels below butShow; for example, Top 300 and Height 23
                ' give 328.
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
                ' Invoice date replaces ship date: cboShipType holds only "InvDt". "InvDt" is also
                ' inserted at the front of cmborderby, so SelectedIndex 0 picks it.
                cboShipType.Items.Clear()
                cboShipType.Items.Add("InvDt")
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

        ' This runs after all tag-specific setup and passes the checkbox's current state.
        Ena_DisShipDt(chkDateFilter.Checked)


        Init()
        ' The report heading and its label both come from the form caption.
        reportHeading = Me.Text
        lblReport.Text = Me.Text
        GetGenderRecords(CboDiv)
        ' This throws if GetGenderRecords leaves CboDiv empty.
        CboDiv.SelectedIndex = 0

        ReadXmlChkEvent()
        ' The "PPR" panels are hidden again after Init and ReadXmlChkEvent, so they end up hidden
        ' whatever those calls set.
        If Me.Tag = "PPR" Then
            Panel7.Visible = False
            supress.Visible = False
            Panel4.Visible = False
        End If
        ' Clear runs last, after all the defaults above have been applied.
        Clear()

    End Sub
End Class
