Imports System.Data.SqlClient
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Partial Public Class frmSchedule
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set on the first Activated event so that the start-up setup in FrmSchedule_Activated runs
    ''' once and not each time the form regains focus.
    ''' </summary>
    Private blnFormInitialised As Boolean

    Private Sub FrmSchedule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtCompany.Focus()
        ' Index 0 is the default choice. In CmdPrint_Click it leads to Win_Actual and keeps the
        ' period chosen by the radio buttons, while index 1 forces a whole calendar year and uses
        ' Win_ActualDay.
        CmbMonthAndDay.SelectedIndex = 0

    End Sub




    Private Sub TxtCompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCompany.TextChanged
    End Sub
    Private Sub TxtCompany_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCompany.KeyDown
        ' The Tag holds the chosen company id, so help opens only while no id is set.
        ' TxtCompany_KeyUp blanks the Tag when the text is emptied, which lets Enter or F2 open
        ' the search again.
        If Val(TxtCompany.Tag) = 0 And (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter) Then
            CompanyHelp()
        End If
    End Sub

    ''' <summary>
    ''' On a successful search the trimmed name goes into Text and the numeric id into Tag, and
    ''' focus moves on to the buyer box if it is enabled. If the search fails, the box is left
    ''' unchanged.
    ''' </summary>
    Private Sub CompanyHelp()
        Dim ObjGblSearch As New clsGblSearch
        Dim ObjCompanyType As New clsGblSearch.CompanyType
        ObjCompanyType = ObjGblSearch.CompanyHelp(Trim(TxtCompany.Text))
        If ObjCompanyType.Ret = True Then
            TxtCompany.Text = Trim(ObjCompanyType.Company)
            TxtCompany.Tag = Val(ObjCompanyType.CompanyId)
            If TxtBuyer.Enabled = True Then TxtBuyer.Focus()
        End If
    End Sub

    Private Sub BuyerHelp()
        Dim ObjGblSearch As New clsGblSearch
        Dim ObjBuyerType As New clsGblSearch.BuyerType
        ObjBuyerType = ObjGblSearch.BuyerHelp(Trim(TxtBuyer.Text), True, 0)
        ' When the search returns no result, the earlier buyer text and Tag are kept.
        If ObjBuyerType.Ret = False Then Exit Sub
        TxtBuyer.Text = ObjBuyerType.Buyer
        TxtBuyer.Tag = ObjBuyerType.BuyerId
    End Sub

    Private Sub MerchHelp()
        ' Fills the shared column names, captions, widths and HelpQry before PopulateControls is
        ' called, with two columns: id at index 0 and name at index 1.
        StrColName = New Object(1) {}
        StrColCap = New Object(1) {}
        StrColWidth = New Object(1) {}
        StrColName(0) = "userid"
        StrColName(1) = "username"
        StrColCap(0) = "User Id"
        StrColCap(1) = "UserName"
        StrColWidth(0) = 0
        StrColWidth(1) = 380
        ' The "where 1=1" start lets each optional filter below be appended as " and ...". The
        ' company filter depends on the box having text, while the buyer filter depends on a
        ' non-zero buyer id.
        HelpQry = "select distinct userid,username from qrybookedorders where 1=1"

        If (Trim(TxtCompany.Text)).Length > 0 Then
            HelpQry = HelpQry & " and Companyid = " & TxtCompany.Tag
        End If
        If Val(TxtBuyer.Tag) <> 0 Then
            HelpQry = HelpQry & " and Buyerid = " & TxtBuyer.Tag
        End If
        Dim ObjHelp As New frmHelp
        ' The dialog is shown only when PopulateControls returns True.
        Dim BlnShow As Boolean = ObjHelp.PopulateControls(1, "Merchandiser Help", 1, Trim(TxtMerch.Text), True)
        If BlnShow = True Then
            ObjHelp.ShowDialog()
        End If
        Try
            ' True when HelpDT has at least one row. HelpDT is read whether or not the dialog was
            ' shown, and only its first row is used: column 1 gives the name and column 0 gives
            ' the user id.
            If HelpDT.Rows.Count = 0 = False Then
                TxtMerch.Text = Trim(HelpDT.Rows(0)(1))
                TxtMerch.Tag = Val(HelpDT.Rows(0)(0))
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub LLblMerch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LLblMerch.Click
        Try
            MerchHelp()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub TxtMerch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtMerch.KeyDown
        Try
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
                MerchHelp()

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub TxtMerch_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtMerch.KeyUp
        Try
            ' Any Backspace wipes the whole merchandiser entry and resets the id to 0, so a partly
            ' edited name never keeps an old id. An empty box is reset the same way.
            If e.KeyCode = Keys.Back Or Len(TxtMerch.Text) = 0 Then
                TxtMerch.Text = ""
                TxtMerch.Tag = 0
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub StyleHelp()
        StrColName = New Object(0) {}
        StrColCap = New Object(0) {}
        StrColWidth = New Object(0) {}
        StrColName(0) = "style"
        StrColCap(0) = "Style"
        StrColWidth(0) = 380
        ' A one-column list of distinct styles, narrowed by company, buyer and merchandiser when
        ' each is set. The style itself is the value kept, so TxtStyle.Tag is not filled here.
        HelpQry = "select distinct style from qrybookedorders where 1=1 "
        If (Trim(TxtCompany.Text)).Length > 0 Then
            HelpQry = HelpQry & " and Companyid = " & TxtCompany.Tag

        End If
        If Val(TxtBuyer.Tag) <> 0 Then
            HelpQry = HelpQry & " and Buyerid = " & TxtBuyer.Tag

        End If
        If (Trim(TxtMerch.Text)).Length > 0 Then
            HelpQry = HelpQry & " and Userid = " & TxtMerch.Tag

        End If
        Dim ObjHelp As New frmHelp
        Dim BlnShow As Boolean = ObjHelp.PopulateControls(0, "Style Help", 0, Trim(TxtStyle.Text), True)

        If BlnShow = True Then
            ObjHelp.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count = 0 = False Then
                TxtStyle.Text = Trim(HelpDT.Rows(0)(0))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub TxtStyle_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtStyle.KeyDown
        Try
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
                StyleHelp()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub TxtStyle_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtStyle.KeyUp
        Try
            If e.KeyCode = Keys.Back Or Len(TxtStyle.Text) = 0 Then
                TxtStyle.Text = ""
                TxtStyle.Tag = 0
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub LLblStyle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LLblStyle.Click
        Try
            StyleHelp()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub TxtBuyer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyDown
        ' As with company, Enter or F2 opens buyer help only while no buyer id is held in the Tag.
        If Val(Me.TxtBuyer.Tag) = 0 And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2) Then
            BuyerHelp()
        End If
    End Sub

    Private Sub TxtBuyer_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyUp
        If Trim(TxtBuyer.Text) = "" Then
            ' An empty string in the Tag gives Val = 0, which the other methods read as "no buyer
            ' chosen".
            TxtBuyer.Tag = ""
        End If
    End Sub

    Private Sub TxtCompany_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCompany.KeyUp
        If Trim(TxtCompany.Text) = "" Then
            TxtCompany.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Restores the defaults: the global company and its id, blank buyer, merchandiser and style,
    ''' today's dates, the first half-year period, and the buyer grouping.
    ''' </summary>
    Private Sub Clear()
        LabelTrackChanges.Tag = ""
        TxtCompany.Text = Trim(gblCompDet.Company)
        TxtCompany.Tag = Trim(gblCompDet.CompanyId)
        TxtBuyer.Text = ""
        TxtBuyer.Tag = ""
        TxtMerch.Text = ""
        TxtMerch.Tag = ""
        TxtStyle.Text = ""
        TxtStyle.Tag = ""
        dtpAssortYear.Value = Today
        DtpCustomFrom.Value = Today
        DtpCustomTo.Value = Today
        Rad1Half.Checked = True

        ' Day mode hides RadOrdered (see FrmSchedule_Activated), so there it starts at "To be
        ' Delivered"; the other modes start at Ordered.
        If (Me.Tag <> "Day") Then
            RadOrdered.Checked = True
            RadActual.Checked = True
        Else
            RadtoDelivered.Checked = True
        End If
        ' Custom dates stay disabled until RadCustom is clicked, and Clear disables them again.
        GrpCustom.Enabled = False
        RadioButtonBuyer.Checked = True
    End Sub

    Private Sub FrmSchedule_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If blnFormInitialised Then Exit Sub
        blnFormInitialised = True

        ' The factory options start disabled and are enabled only when the form's Tag is "Delivery
        ' Schedule". Day mode instead hides the order and status options and changes the heading.
        GroupBoxFactorywise.Enabled = False
        TxtFactory.Enabled = False
        LabelFactory.Enabled = False
        Clear()

        If Me.Tag = "Day" Then
            RadOrdered.Visible = False
            GrpActProjStatus.Visible = False
            lblHeading.Text = " Monthly Delivery Schedule "
        ElseIf Me.Tag = "Delivery Schedule" Then
            GroupBoxFactorywise.Enabled = True
        End If

    End Sub

    Private Sub RadCustom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadCustom.CheckedChanged
        If RadCustom.Checked = True Then SelDate(0)
    End Sub
    Private Sub RadCustom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadCustom.Click
        ' Enabling happens on Click only; the CheckedChanged handler above calls SelDate(0).
        GrpCustom.Enabled = True
    End Sub

    Private Sub DailySch()
        Dim GDSTotal As New DataSet
        Dim strFromDt As String
        Dim strToDt As String
        Dim StrSql As String

        Dim objService As New WovenServ.WovenService
        StrSql = ""
        StrSql = " select * from tblorderdtl where 1=1 "
        If Val(TxtCompany.Tag) <> 0 Then StrSql = StrSql & " and CompanyId=" & Val(TxtCompany.Tag)
        If Val(TxtBuyer.Tag) <> 0 Then StrSql = StrSql & " And Buyerid=" & Trim(TxtBuyer.Tag)
            ' "To be Delivered" keeps lines with unshipped quantity (Qty - ShipQty > 0), and
            ' "Delivered" keeps lines with any shipped quantity. With neither checked, no status
            ' filter is added.
            If (RadtoDelivered.Checked = True) Then
                StrSql = StrSql & " And  (Qty - ShipQty)  > 0 "
            ElseIf (RadDelivered.Checked = True) Then
                StrSql = StrSql & " And ShipQty  > 0 "
        End If

        ' Only the year of dtpAssortYear is used; each period option turns it into day/month/year
        ' strings.
        Dim FinancialYear As String = Year(dtpAssortYear.Value)
        If Rad1Half.Checked = True Then
            strFromDt = "01/01/" & Val(FinancialYear)
            strToDt = "30/06/" & Val(FinancialYear)

        ElseIf Rad2Half.Checked = True Then
            strFromDt = "01/07/" & Val(FinancialYear)
            strToDt = "31/12/" & Val(FinancialYear)
        ElseIf RadFullYear.Checked = True Then
            strFromDt = "01/01/" & Val(FinancialYear)
            strToDt = "31/12/" & Val(FinancialYear)
        ElseIf RadFiscialYear.Checked = True Then
            strFromDt = "01/04/" & Val(FinancialYear)
            ' The + binds tighter than &, so the year is incremented before it is joined. For 2023
            ' the range is 01/04/2023 to 31/03/2024.
            strToDt = "31/03/" & Val(FinancialYear) + 1
        ElseIf RadCustom.Checked = True Then
            ' A custom range whose start and end fall in the same month and year is refused. For
            ' example, 5 Mar 2024 to 20 Mar 2024 shows the message and nothing is queried.
            If Month(DtpCustomFrom.Value) = Month(DtpCustomTo.Value) And Year(DtpCustomFrom.Value) = Year(DtpCustomTo.Value) Then
                MsgBox("Same Month Can't be Seen", MsgBoxStyle.Critical, "Schedule ")
                Exit Sub
            Else
                ' The range is widened to whole months. The start becomes the 1st of the From
                ' month, and the end takes the 1st of the To month, adds one month and subtracts
                ' one day. For example, To = 15 Mar 2024 gives 1 Mar, then 1 Apr, then 31 Mar
                ' 2024.
                strFromDt = "01/" & Month(DtpCustomFrom.Value) & "/" & Year(DtpCustomFrom.Value)
                strToDt = DateSerial(Year(DtpCustomTo.Value), Month(DtpCustomTo.Value), 1)
                strToDt = DateAdd("M", 1, strToDt)
                strToDt = DateAdd("D", -1, strToDt)
            End If
        End If

        StrSql = StrSql & " and ShipDt between '" & DtToYMD(CDate(strFromDt)) & "'  And '" & DtToYMD(CDate(strToDt)) & "'"
        Dim s1 As String = objService.ExecuteQuery(Trim(StrSql)).OuterXml
        GDSTotal = GetDataSet(s1, "")

        ' CreateDirectory does nothing when the folder already exists. The result is written to
        ' order.xml before the empty check, so the file is replaced even when nothing was found.
        System.IO.Directory.CreateDirectory("C:\xml")
        GDSTotal.WriteXml("C:\xml\order.xml")
        If GDSTotal.Tables.Count = 0 Then
            Me.Cursor = Cursors.Default
            MsgBox("Records Not Found", MsgBoxStyle.Critical, Me.Text)

        End If

    End Sub
    Private Sub CmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Dim PrimaryStatus As Integer
        Dim StrWhere As String
        Dim StatusReportFilter As String = ""
        Dim StrMerchant As String
        Dim BuyerCriteria As Integer
        Dim FDate As String
        Dim TDate As String
        Dim Datevalue As String

        ' Day mode uses the separate DailySch path and records history there, then skips the
        ' report path below.
        If Me.Tag = "Day" Then
            DailySch()
            HistorySave()
            Exit Sub
        End If


        FDate = vbNullString
        TDate = vbNullString
        StrWhere = ""
        ' The aliases C, B and O must match the tables used by the report routines that receive
        ' StrWhere.
        If Val(TxtCompany.Tag) <> 0 Then StrWhere = StrWhere & " and C.CompanyId=" & Val(TxtCompany.Tag)

        If Val(TxtBuyer.Tag) <> 0 Then
            BuyerCriteria = Trim(TxtBuyer.Tag)
            StrWhere = StrWhere & " And B.Buyerid=" & Trim(TxtBuyer.Tag)
        Else
            BuyerCriteria = 0
        End If
        ' The user's allowed buyer ids are always applied: on O.BuyerId for factory grouping and
        ' on B.BuyerId otherwise.
        If RadioButtonFactory.Checked = True Then
            StrWhere = StrWhere & " and O.BuyerId in " & gblUserDet.strBuyerIds
        Else
            StrWhere = StrWhere & " and B.BuyerId in " & gblUserDet.strBuyerIds
        End If

        If Val(TxtMerch.Tag) <> 0 Then
            StrMerchant = " and M.Userid = " & Val(TxtMerch.Tag)
        End If
        If Trim(TxtStyle.Text).Length > 0 Then
            ' Single quotes in the style are doubled so the value stays inside its SQL string
            ' literal.
            StrMerchant = StrMerchant & " and M.StyleNo = '" & Replace(Trim(TxtStyle.Text), "'", "''") & "' "
        End If

        ' PrimaryStatus is 3 for Ordered, 1 for To be Delivered and 2 for Delivered, and it is
        ' passed on to the report routine. It stays 0 when no status is checked.
        If RadOrdered.Checked = True Then
            StatusReportFilter = "Ordered"
            PrimaryStatus = 3
        ElseIf RadtoDelivered.Checked = True Then
            PrimaryStatus = 1
            StatusReportFilter = "To be Delivered"
        ElseIf RadDelivered.Checked = True Then
            PrimaryStatus = 2
            StatusReportFilter = "Delivered"
        End If
        Datevalue = Year(dtpAssortYear.Value)

        If Rad1Half.Checked = True Then
            StatusReportFilter = "Jan " & Year(dtpAssortYear.Value) & " - June " & Year(dtpAssortYear.Value)


            FDate = "01/01/" & Val(Datevalue)
            TDate = "30/06/" & Val(Datevalue)

        ElseIf Rad2Half.Checked = True Then
            StatusReportFilter = "Jul& Year(dtpAssortYear.Value) & - Dec" & Year(dtpAssortYear.Value)

            FDate = "01/07/" & Datevalue
            TDate = "31/12/" & Val(Datevalue)
        ElseIf RadFullYear.Checked = True Then
            StatusReportFilter = "Jan& Year(dtpAssortYear.Value) & - Dec " & Year(dtpAssortYear.Value)

            FDate = "01/01/" & Val(Datevalue)
            TDate = "31/12/" & Val(Datevalue)
        ElseIf RadFiscialYear.Checked = True Then
            StatusReportFilter = "Apr& Year(dtpAssortYear.Value) & - Mar" & Year(dtpAssortYear.Value) + 1

            FDate = "01/04/" & Val(Datevalue)
            TDate = "31/03/" & Val(Datevalue) + 1
        ElseIf RadCustom.Checked = True Then
            If Month(DtpCustomFrom.Value) = Month(DtpCustomTo.Value) And Year(DtpCustomFrom.Value) = Year(DtpCustomTo.Value) Then
                MsgBox("Same Month Can't be Seen", MsgBoxStyle.Critical, "Schedule ")
                Exit Sub
            End If
            ' These are the same same-month check and whole-month widening as in DailySch. A
            ' refused range exits before the history is saved.
            FDate = "01/" & Month(DtpCustomFrom.Value) & "/" & Year(DtpCustomFrom.Value)
            TDate = DateSerial(Year(DtpCustomTo.Value), Month(DtpCustomTo.Value), 1)
            TDate = DateAdd("M", 1, TDate)
            TDate = DateAdd("D", -1, TDate)
        End If
        ' Index 1 replaces whatever period was chosen with the full calendar year of
        ' dtpAssortYear, for example 01/01/2024 to 31/12/2024. The custom-range check above can
        ' still stop the print first.
        If CmbMonthAndDay.SelectedIndex = 1 Then
                StatusReportFilter = "Jan& Year(dtpAssortYear.Value) & - Dec " & Year(dtpAssortYear.Value)

            FDate = "01/01/" & Val(Datevalue)
            TDate = "31/12/" & Val(Datevalue)
        End If
       ' The merchandiser and style conditions are appended after the company, buyer and access
       ' filters and passed to the report routine as one condition string.
       If CmbMonthAndDay.SelectedIndex = 1 Then
            Win_ActualDay(FDate, TDate, StrWhere & StrMerchant, Trim(TxtCompany.Text), CLng(Val(TxtCompany.Tag)), "Delivered", PrimaryStatus)
        Else
            Win_Actual(FDate, TDate, StrWhere & StrMerchant, Trim(TxtCompany.Text), CLng(Val(TxtCompany.Tag)), "Delivered", PrimaryStatus)
        End If

        ' History is saved only after a report routine has been called. The early exits above skip
        ' it.
        HistorySave()
    End Sub

    Public Function DelMonth() As Object

    End Function
End Class
