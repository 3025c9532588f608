' Sets up the work-order report form according to its Tag (WOHTML, BOMHTML, FBOM, FABPACK or
' TRIMPACK), showing or hiding options and loading saved BOM preferences through GetSetting. Load
' clears the entry fields, and Activated then recomputes visibility each time the form regains
' focus. Buyer and work-order lookups go through clsGblSearch and are opened by Enter, F2 or a
' link click. Each text box keeps the chosen record's ID in its Tag, and WOHelp reads the company,
' buyer and IPO values to build its filter.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Windows.Forms

Partial Public Class frmWO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set the first time the FBOM branch runs, so later activations do not overwrite the user's
    ''' checkbox and trims-break edits with stored values.
    ''' </summary>
    Private mBomSettingsLoaded As Boolean

    ''' <summary>
    ''' The trims-break controls and ChkRate are hidden first, and then each tag branch shows only
    ''' what it needs.
    ''' </summary>
    Private Sub frmReq_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        lblTrimsBreak.Visible = False
        lblTrimsbreak1.Visible = False
        txtTrimsBreak.Visible = False
        ChkRate.Visible = False
        ' Activated runs every time the form regains focus, so visibility is recomputed each
        ' time; FBOM preferences load only once. Tags not listed here keep whatever Enad state
        ' they had before.
        Select Case Me.Tag
            Case "WOHTML"
                LinkReq.Text = "FOS No."
                chkPageBrk.Visible = False
                chkAmendHistory.Visible = False
                ChkShwCo.Text = "Show Cons"
                Enad(True)
                Try
                    ' With Option Strict Off, stored "True"/"False" strings convert implicitly to
                    ' Boolean; an unconvertible value throws, which skips the remaining
                    ' assignments and shows the message.
                    ShowCons = GetSetting(Application.ProductName, "BOM", "Allow", "False")
                    ChkActual.Checked = GetSetting(Application.ProductName, "BOM", "AssortAcutal", "True")
                    ChkAllow.Checked = GetSetting(Application.ProductName, "BOM", "AssortAllow", "False")
                    ChkShwCo.Checked = ShowCons
                    ChkShwCoEst.Checked = False
                    ChkShwCoEst.Visible = False
                    ' ChkRate is shown only for WOHTML, because every other branch leaves it
                    ' hidden from the top of the handler.
                    ChkRate.Visible = True
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                End Try
            Case "BOMHTML"
                LinkReq.Text = "FOS No."
                Enad(True)
            Case "FBOM"
                LinkReq.Text = "FOS. No."
                ChkShwCo.Text = "Show Actual Cons"
                chkPageBrk.Visible = True
                Enad(True)
                ' These two controls are hidden again after Enad(True), so this line must stay
                ' after the Enad call.
                chkbill.Visible = False
                LblL.Visible = False
                ChkShwCoEst.Visible = True
                ChkShwCoEst.Enabled = True
                ChkShwCo.Enabled = True
                chkFabric.Enabled = True
                chkTrims.Enabled = True
                ' Moves these checkboxes into chkPack's column.
                ChkShwCo.Left = chkPack.Left
                ChkShwCoEst.Left = chkPack.Left
                chkFabric.Left = chkPack.Left
                chkTrims.Left = chkPack.Left
                lblTrimsBreak.Visible = True
                lblTrimsbreak1.Visible = True
                txtTrimsBreak.Visible = True
                If Not mBomSettingsLoaded Then
                    ' The flag is set before reading, so a failed read is not retried on later
                    ' activations.
                    mBomSettingsLoaded = True
                    Try
                        ShowCons = GetSetting(Application.ProductName, "BOM", "Allow", "False")
                        ShowConsEst = GetSetting(Application.ProductName, "BOM", "EstCons", "False")
                        ' Val takes the leading number, so "15abc" gives 15 and non-numeric text
                        ' gives 0; the default of 20 applies only when the key is absent.
                        TrimBreak = Val(GetSetting(Application.ProductName, "BOM", "TrimBrek", CStr(20)))
                        txtTrimsBreak.Text = CStr(Val(TrimBreak))
                        ChkActual.Checked = GetSetting(Application.ProductName, "BOM", "AssortAcutal", "True")
                        ChkAllow.Checked = GetSetting(Application.ProductName, "BOM", "AssortAllow", "False")
                        ChkShwCo.Checked = ShowCons
                        ChkShwCoEst.Checked = ShowConsEst
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                    End Try
                End If
            Case "FABPACK", "TRIMPACK"
                Enad(False)
        End Select
    End Sub

    ''' <summary>
    ''' Toggles visibility only, never Enabled.
    ''' </summary>
    Private Sub Enad(ByVal ena As Boolean)
        chkbill.Visible = ena
        chkPack.Visible = ena
        ChkShwCo.Visible = ena
        chkCountry.Visible = ena
        ChkBuyer.Visible = ena
        chkTrimSize.Visible = ena
        chkDelDt.Visible = ena
        LblL.Visible = ena

    End Sub
    Private Sub BuyerHelp()
        Dim BuyerHlp As clsGblSearch
        Dim sTrimRef As clsGblSearch.BuyerType
        BuyerHlp = New clsGblSearch
        ' The trimmed text seeds the search; the text and Tag change only when Ret is True, and
        ' the Tag then holds the BuyerId that WOHelp filters on.
        sTrimRef = BuyerHlp.BuyerHelp(Trim(txtBuyer.Text), True, 0)
        If sTrimRef.Ret = True Then
            txtBuyer.Text = sTrimRef.Buyer
            txtBuyer.Tag = sTrimRef.BuyerId
        End If

    End Sub

    Private Sub frmReq_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
        If Me.Tag = "WOHTML" Or Me.Tag = "FBOM" Then ChkBuyer.Visible = True
        If Me.Tag = "FBOM" Then
            ComboBoxFormat.Visible = True
            ' For FBOM the format combo defaults to its first entry.
            ComboBoxFormat.SelectedIndex = 0
        End If
    End Sub
    Private Sub Init()
        ClearTExt()
        LabelTrackChanges.Tag = ""
    End Sub
    ''' <summary>
    ''' The company is reset from gblCompDet rather than blanked, the date is set to today, and
    ''' chkTrimSize defaults to checked.
    ''' </summary>
    Private Sub ClearTExt()
        txtCompany.Text = gblCompDet.Company
        txtCompany.Tag = gblCompDet.CompanyId
        txtBuyer.Text = ""
        txtBuyer.Tag = ""
        txtReqNo.Text = ""
        txtSampDt.Text = Today
        txtOrderNo.Text = ""
        txtOrderNo.Tag = ""
        txtStyle.Text = ""
        txtGarDesc.Text = ""
        txtUnit.Text = ""
        txtIpoNo.Text = ""
        chkPack.Checked = False
        chkTrimSize.Checked = True

    End Sub


    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then BuyerHelp()
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' Val("") is 0, so an empty Tag means no buyer is held; the link clears a held buyer and
        ' otherwise opens the lookup.
        If Val(txtBuyer.Tag) <> 0 Then
            txtBuyer.Text = ""
            txtBuyer.Tag = ""
        Else
            BuyerHelp()
        End If
    End Sub

    Private Sub WOHelp()

        Dim WoHelp As clsGblSearch
        Dim sTrimRef As clsGblSearch.WOTYPE = Nothing
        ' swhere starts as Nothing, which concatenates as empty, and every clause begins with "
        ' And "; company 3 and buyer 12 give " And Q.CompanyID=3 And BuyerID=12".
        Dim swhere As String
        WoHelp = New clsGblSearch
        If Val(txtCompany.Tag) <> 0 Then
            swhere = swhere & " And Q.CompanyID=" & Val(txtCompany.Tag)
        End If
        If Val(txtBuyer.Tag) <> 0 Then
            swhere = swhere & " And BuyerID=" & Val(txtBuyer.Tag)
        End If
        If Len(txtIpoNo.Text) <> 0 Then
            ' The length test looks at the raw text, but Val turns non-numeric input into 0, so
            ' "abc" becomes "W.Ipono=0".
            swhere = swhere & " And W.Ipono=" & Val(txtIpoNo.Text)
        End If

        sTrimRef = WoHelp.WOHelp(Trim(txtReqNo.Text), swhere, True, True, True)
        If sTrimRef.Ret = True Then
            ' A successful pick fills every header field and its ID Tags, but the company comes
            ' from gblCompDet, not from the result.
            txtReqNo.Text = Val(sTrimRef.WONO)
            txtSampDt.Text = Trim(sTrimRef.WODate)
            txtIpoNo.Text = Trim(sTrimRef.Ipono)
            txtOrderNo.Text = Trim(sTrimRef.OrderNo)
            txtOrderNo.Tag = Val(sTrimRef.Orderid)
            txtGarDesc.Text = Trim(sTrimRef.Garment)
            txtStyle.Text = Trim(sTrimRef.Style)
            txtBuyer.Text = Trim(sTrimRef.Buyer)
            txtBuyer.Tag = Val(sTrimRef.BuyerID)
            txtCompany.Text = Trim(gblCompDet.Company)
            txtCompany.Tag = Val(gblCompDet.CompanyId)
            txtUnit.Text = Trim(sTrimRef.Unit)
            txtUnit.Tag = Val(sTrimRef.UnitId)
        End If
    End Sub

    Private Sub txtReqNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtReqNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then WOHelp()
    End Sub

    Private Sub LinkReq_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkReq.LinkClicked
        WOHelp()
    End Sub


    Private Sub txtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyUp
        ' Clearing the text drops the stale buyer ID, so WOHelp no longer filters on it and
        ' LinkLabel2 opens the lookup again.
        If Len(txtBuyer.Text) = 0 Then txtBuyer.Tag = ""
    End Sub

End Class
