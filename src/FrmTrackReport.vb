' Collects filters for a track-status report and turns them into a SQL condition string that is
' handed to the report routines. Each lookup box keeps the display name in Text and the chosen id
' in Tag. A Tag whose Val is 0 means nothing is picked, so most lookups open only then, and
' emptying a box resets its Tag on KeyUp. Each search dialog works through shared state: the help
' method fills StrColName, StrColCap, StrColWidth and HelpQry, then calls frmHelp.PopulateControls
' and ShowDialog, and reads the pick from row 0 of HelpDT. PrintValidate builds the StrCond field
' from the current filters, and the report buttons and TaskHelp read it straight after. Picking a
' track through TaskHelp copies its buyer, garment, type and status into the form and locks the
' date, type and status panels until clear runs.
Partial Public Class FrmTrackReport
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Background given to a lookup box while it has focus; its LostFocus handler sets it back to
    ''' white.
    ''' </summary>
    Dim intHlpColor As Color = Color.FromArgb(247, 254, 214)
    ''' <summary>
    ''' Condition text built by PrintValidate, with each part starting with " And " so it can be
    ''' appended after a WHERE clause that already has a condition. StyleHelp and TAHelp declare
    ''' their own local StrCond and leave this field alone.
    ''' </summary>
    Dim StrCond As String

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub lilblCompany_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

    End Sub

#End Region

    ''' <summary>
    ''' Opens the buyer search starting from the trimmed typed text. On a pick the name goes to Text
    ''' and the id to Tag; otherwise both stay as they were.
    ''' </summary>
    Private Sub BuyerHelp()
        Dim retval As clsGblSearch.BuyerType
        Dim obj As New clsGblSearch

        retval = obj.BuyerHelp(Trim(TxtBuyer.Text), True, 0)
        If retval.Ret = False Then Exit Sub
        TxtBuyer.Text = retval.Buyer
        TxtBuyer.Tag = retval.BuyerId
    End Sub
    ''' <summary>
    ''' Follows the same pattern as BuyerHelp for the user box. The id kept in tbUser.Tag later adds
    ''' a UserID condition and the N flag in cmdWindows_Click.
    ''' </summary>
    Private Sub UserHelp()
        Dim obj As New clsGblSearch
        Dim ret As clsGblSearch.UsersType
        ret = obj.UsersHelp(Trim(tbUser.Text), 2, "Y", "Users Help")
        If ret.Ret = False Then Exit Sub
        tbUser.Text = ret.UserName
        tbUser.Tag = ret.userid
    End Sub

    ''' <summary>
    ''' Opens the country search with no starting text and, on a pick, moves focus to the garment
    ''' box when it is enabled.
    ''' </summary>
    Private Sub CountryHelp()
        Dim retval As New clsGblSearch.CountryType
        Dim obj As New clsGblSearch
        retval = obj.CountryMaster("", "Country Master", "", 0)
        If retval.Ret Then
            If TxtGarment.Enabled Then TxtGarment.Focus()
        End If

        retval = Nothing
        obj = Nothing
    End Sub
    Private Sub GarmentHelp()
        Dim retval As New clsGblSearch.GarmentType
        Dim obj As New clsGblSearch
        retval = obj.GarmentMaster(Trim(TxtGarment.Text), False, "", "")
        If retval.Ret = True Then
            TxtGarment.Text = Trim(retval.Garment)
            ' The id is stored through Val, so the Tag holds a number that later Val(Tag) <> 0
            ' tests read directly.
            TxtGarment.Tag = Val(retval.GarmentId)
        End If
    End Sub
    Private Sub SeasonHelp()
        Dim retval As New clsGblSearch.SeasonType
        Dim obj As New clsGblSearch
        If retval.Ret Then
            If txtTaskName.Enabled Then txtTaskName.Focus()
        End If

        retval = Nothing
    End Sub
    ''' <summary>
    ''' Sets up the style search with four columns, where refid gets width 0 so it is carried in the
    ''' result but not shown. The listed rows are limited to lines not cancelled or closed, and
    ''' narrowed by garment and buyer when those are picked. On OK the style and order number are
    ''' shown, and the refid is kept in tbStyle.Tag, which PrintValidate sends as OrderId.
    ''' </summary>
    Public Sub StyleHelp()
        ReDim StrColName(3), StrColCap(3), StrColWidth(3)
        StrColName(0) = "IPONo"
        StrColName(1) = "OrderNo"
        StrColName(2) = "Style"
        StrColName(3) = "refid"

        StrColCap(0) = "Ipo NO"
        StrColCap(1) = "Order No"
        StrColCap(2) = "Style"
        StrColCap(3) = ""

        StrColWidth(0) = 80
        StrColWidth(1) = 80
        StrColWidth(2) = 120
        StrColWidth(3) = 0
        ' Declared locally, so it hides the StrCond field and this search does not change the
        ' report condition.
        Dim StrCond As String = Nothing
        If Val(TxtGarment.Tag) <> 0 Then
            StrCond = " And B.GarmentId = " & Val(TxtGarment.Tag).ToString
        End If
        If Val(TxtBuyer.Tag) <> 0 Then
            StrCond = StrCond & " And B.BuyerId = " & Val(TxtBuyer.Tag).ToString
        End If

        ' *= is the older SQL Server outer-join operator, and isnull shows '-' where no IPO number
        ' is found.
        HelpQry = "Select  isnull(B.IPono,'-')as ipono,A.OrderNO  , A.Style ,A.refid  from tblTahdr A,tblOrderDtl B  where A.Refid *= B.OrderID and B.Cancelled ='N' and B.Closed ='N'" & StrCond
        Dim frm As New frmHelp
        If frm.PopulateControls(1, "Style Help", 1, "", True) Then
            Dim ret As System.Windows.Forms.DialogResult = frm.ShowDialog()
            ' Any result other than OK leaves the style box, the order number box and the style
            ' Tag unchanged.
            If ret <> Windows.Forms.DialogResult.OK Or ret = Windows.Forms.DialogResult.None Then Exit Sub
            tbStyle.Text = HelpDT.Rows(0).Item("Style")
            tbStyle.Tag = HelpDT.Rows(0).Item("refid")
            tbOrderno.Text = HelpDT.Rows(0).Item("Orderno")

        End If
    End Sub
    ''' <summary>
    ''' Lists only tracks that match the filters already set, by reusing PrintValidate. After a pick
    ''' it loads that track's details through detailHelp.
    ''' </summary>
    Public Sub TaskHelp()
        ReDim StrColName(1), StrColCap(1), StrColWidth(1)
        StrColName(0) = "TrackID"
        StrColName(1) = "TrackName"
        StrColCap(0) = "TrackID"
        StrColCap(1) = "Status Name"
        StrColWidth(0) = 0
        StrColWidth(1) = 120
        StrCond = ""
        ' Rebuilds the StrCond field from the current form, so this search shares the report's
        ' filters.
        PrintValidate()
        ' Both tblTaUserDtl U and tblUserMst UM have a UserId column, so the bare name is
        ' qualified with U. Example: " And UserID  = 12" becomes " And U.UserID  = 12". The match
        ' relies on the space after UserID, which PrintValidate always writes.
        StrCond = Replace(StrCond, " And UserID ", " And U.UserID ")

        HelpQry = "Select  Distinct M.TrackId,M.TrackName  from  tblTaHdr H,tblTaDtl D,TblTrackMst M,tblTaUserDtl U,tblUserMst UM  Where D.TANo = H.TANO And M.TrackId = D.TrackId  and U.TaNo = D.TaNo and U.TaNo = H.TaNo and  Um.UserId  = U.UserId  " & Trim(StrCond) & "Order by M.TrackId "
        Dim frm As New frmHelp
        If frm.PopulateControls(1, "Status Description", 1, "", True) Then
            Dim ret As System.Windows.Forms.DialogResult = frm.ShowDialog()
            If ret <> Windows.Forms.DialogResult.OK Or ret = Windows.Forms.DialogResult.None Then Exit Sub
            txtTaskName.Text = HelpDT.Rows(0).Item("TrackName")
            txtTaskName.Tag = HelpDT.Rows(0).Item("TrackID")
            detailHelp()
        End If
        ' Focus moves to the type radios whether or not a track was picked.
        RadRegular.Focus()

    End Sub

    ''' <summary>
    ''' Fetches the header of the picked track through the web service, which returns XML that
    ''' GetDataSet turns into a DataSet. Only the first row is used. The buyer and garment names
    ''' fill their boxes but their Tags are not set, and the type and status radios follow the
    ''' stored codes.
    ''' </summary>
    Private Sub detailHelp()
        Dim ds As New DataSet
        Dim strqry As String
        Dim strxml As String
        Dim dr As DataRow
        Dim objlogin As New Target.WovenServ.WovenService
        strqry = "Select company,Buyer,Season,Garment,Co.Country,Season,Style,Status,H.Type  From tblTaHdr H,tblTaDtl D,TblTrackMst M,tblTaUserDtl U,tblUserMst UM, tblCompanyMst C,tblGarmentMst G,tblBuyerMst B,tblcountryMst co,tblSeasonMst S where D.TANo = H.TANO And M.TrackId = D.TrackId  and U.TaNo = D.TaNo and U.TaNo = H.TaNo and  Um.UserId = U.UserId  And c.companyId  = H.companyId and G.GarmentId  = H.GarmentId  and B.BuyerId  = H.BuyerId and  Co.countryId = H.countryId  and  S.SeasonId  = H.SeasonId  And M.TrackId = " & CStr(Val(txtTaskName.Tag)) & ""
        strxml = objlogin.ExecuteQuery(strqry).OuterXml
        ds = GetDataSet(strxml, "")
        If ds.Tables.Count > 0 Then
            dr = ds.Tables(0).Rows(0)
            TxtBuyer.Text = Trim(dr.Item("Buyer"))
            TxtGarment.Text = Trim(dr.Item("Garment"))

            ' Type codes R, E, O and S map to the same four radios that PrintValidate turns back
            ' into Type conditions. Any other code leaves the type radios as they were.
            If Trim(dr.Item("Type")) = "R" Then
                RadRegular.Checked = True
            ElseIf Trim(dr.Item("Type")) = "E" Then
                RadEnquiry.Checked = True
            ElseIf Trim(dr.Item("Type")) = "O" Then
                RadOther.Checked = True
            ElseIf Trim(dr.Item("Type")) = "S" Then
                radSample.Checked = True
            End If
            ' Any status other than Y selects not completed.
            If Trim(dr.Item("Status")) = "Y" Then
                RadCompleted.Checked = True
            Else
                radNotCompleted.Checked = True
            End If
            dr = Nothing
            ' Pnl_ena takes a Boolean, so 0 becomes False and the date, type and status panels are
            ' locked to the values just loaded. clear re-enables them by passing 1.
            Pnl_ena(0)
        End If
    End Sub

    ''' <summary>
    ''' Lists every assigned track with no filter. A pick only sets the task box Text and Tag,
    ''' without loading details as TaskHelp does.
    ''' </summary>
    Public Sub AllTaskHelp()
        ReDim StrColName(1), StrColCap(1), StrColWidth(1)
        StrColName(0) = "TrackID"
        StrColName(1) = "TrackName"
        StrColCap(0) = "TrackID"
        StrColCap(1) = "TrackName"

        StrColWidth(0) = 0
        StrColWidth(1) = 120
        HelpQry = "select a.trackid,b.trackname from tbltrackassign a ,tbltrackmst b  where a.trackid = b.trackid  "
        Dim frm As New frmHelp
        If frm.PopulateControls(1, "DC IN Details", 1, "", True) Then
            Dim ret As System.Windows.Forms.DialogResult = frm.ShowDialog()
            If ret <> Windows.Forms.DialogResult.OK Or ret = Windows.Forms.DialogResult.None Then Exit Sub
        End If
        ' The pick is read only when HelpDT has rows, so an empty result leaves the task box as it
        ' was.
        If HelpDT.Rows.Count <> 0 Then
            txtTaskName.Text = HelpDT.Rows(0).Item("TrackName")
            txtTaskName.Tag = HelpDT.Rows(0).Item("TrackID")
        End If
    End Sub

    Private Sub lilblTaskNo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lilblTaskName.LinkClicked
        ' The search opens only while no track is chosen. To choose another, the box has to be
        ' emptied, and that clears the whole form.
        If Val(txtTaskName.Tag) = 0 Then
            TaskHelp()
        End If
    End Sub

    Private Sub liLblBuyer_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles liLblBuyer.LinkClicked
        If Val(TxtBuyer.Tag) = 0 Then BuyerHelp()
    End Sub

    Private Sub liLblCountry_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
    End Sub


    Private Sub liLblGarment_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles liLblGarment.LinkClicked
        If Val(TxtGarment.Tag) = 0 Then GarmentHelp()
    End Sub


    Private Sub lilblSeason_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
    End Sub

    Private Sub TxtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyDown
        ' Enter or F2 opens the search only when no buyer is chosen yet.
        If Val(TxtBuyer.Tag) = 0 And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2) Then BuyerHelp()
    End Sub

    Private Sub txtCountry_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub

    Private Sub TxtGarment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtGarment.KeyDown
        If Val(TxtGarment.Tag) = 0 And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2) Then GarmentHelp()
    End Sub


    Private Sub TxtSeason_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub

    Private Sub txtTaskName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTaskName.KeyDown
        If Val(txtTaskName.Tag) = 0 And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2) Then TaskHelp()
    End Sub

    Private Sub TxtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyUp
        ' Emptying the box drops the stored id, so Val(Tag) becomes 0 and the search can open
        ' again.
        If Trim(TxtBuyer.Text) = "" Then TxtBuyer.Tag = ""
    End Sub

    Private Sub txtCountry_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub

    Private Sub TxtGarment_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtGarment.KeyUp
        If Trim(TxtGarment.Text) = "" Then TxtGarment.Tag = ""
    End Sub

    Private Sub TxtSeason_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub

    Private Sub txtTaskName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTaskName.KeyUp
        ' An empty task box calls clear instead of only resetting its Tag, because detailHelp
        ' filled other fields and locked the panels from the old track.
        If Trim(txtTaskName.Text) = "" Then clear()
    End Sub
    ''' <summary>
    ''' Resets every filter to its starting state. The boxes and Tags are emptied and the All radios
    ''' are selected. The date pickers are set to today and disabled, with their checkboxes cleared,
    ''' and the panels locked by detailHelp are enabled again.
    ''' </summary>
    Private Sub clear()
        TxtBuyer.Text = ""
        TxtBuyer.Tag = ""
        TxtGarment.Text = ""
        TxtGarment.Tag = ""
        txtTaskName.Text = ""
        txtTaskName.Tag = ""
        RadStatusAll.Checked = True
        RadTypeAll.Checked = True

        dtpActualFrom.Value = Today
        dtpActualTo.Value = Today
        dtpPlannedFrom.Value = Today
        DtpPlannedTo.Value = Today
        chkActualDt.Checked = False
        chkPlannedDt.Checked = False
        tbUser.Tag = ""
        tbUser.Text = ""
        tbStyle.Text = ""
        tbStyle.Tag = ""
        tbOrderno.Text = ""
        txttrackNo.Text = ""
        Pnl_ena(1)
        ena_ActDt(0)
        ena_PlaDt(0)
        ena_trackDt(0)

    End Sub

    ''' <summary>
    ''' Callers pass 0 or 1, which convert to False and True.
    ''' </summary>
    Private Sub ena_ActDt(ByVal Ena As Boolean)
        dtpActualFrom.Enabled = Ena
        dtpActualTo.Enabled = Ena
    End Sub

    Private Sub ena_PlaDt(ByVal ena As Boolean)
        dtpPlannedFrom.Enabled = ena
        DtpPlannedTo.Enabled = ena
    End Sub

    Private Sub ena_trackDt(ByVal Ena As Boolean)
    End Sub

    Private Sub Init()
        clear()
        ena_ActDt(0)
        ena_PlaDt(0)
        ena_trackDt(0)
        Pnl_ena(1)
    End Sub

    ''' <summary>
    ''' The date pickers are usable only while their checkbox is ticked, and PrintValidate adds the
    ''' date range only in that state.
    ''' </summary>
    Private Sub chkActualDt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkActualDt.Click
        If chkActualDt.Checked Then
            ena_ActDt(1)
        Else
            ena_ActDt(0)
        End If
    End Sub

    Private Sub chkPlannedDt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPlannedDt.Click
        If chkPlannedDt.Checked = True Then
            ena_PlaDt(1)
        Else
            ena_PlaDt(0)
        End If
    End Sub

    Private Sub ChkTrackDt_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Activated fires every time the form regains focus, including when a modal help dialog
    ''' closes. Init runs once from Load, so the chosen filters are kept here.
    ''' </summary>
    Private Sub FrmTrackReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub

    Private Sub TxtBuyer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBuyer.GotFocus
        TxtBuyer.BackColor = intHlpColor
    End Sub

    Private Sub TxtBuyer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBuyer.LostFocus
        TxtBuyer.BackColor = Color.White
    End Sub

    Private Sub TxtCompany_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub txtCountry_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub TxtGarment_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtGarment.GotFocus
        TxtGarment.BackColor = intHlpColor
    End Sub


    Private Sub TxtSeason_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub txtTaskName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaskName.GotFocus
        txtTaskName.BackColor = intHlpColor
    End Sub

    Private Sub txtTaskName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaskName.LostFocus
        txtTaskName.BackColor = Color.White
    End Sub

    Private Sub TxtSeason_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub TxtGarment_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtGarment.LostFocus
        TxtGarment.BackColor = Color.White

    End Sub

    Private Sub txtCountry_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        clear()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWindows.Click
        ' Builds the condition first. Then it builds a flag string with one letter per chosen
        ' lookup: N for user, T for track, S for style. Example: a user and a style picked give
        ' "NS".
        PrintValidate()

        Dim strTahdrAnd As String = ""


        If Val(tbUser.Tag) <> 0 Then
            strTahdrAnd = "N"
        End If

        If Val(txtTaskName.Tag) <> 0 Then
            strTahdrAnd = strTahdrAnd & "T"
        End If
        If tbStyle.Text <> "" Then
            strTahdrAnd = strTahdrAnd & "S"
        End If
        ' An entered track number selects the per-track report, which gets only that number and
        ' the user id. The condition built above is not passed to it.
        If Len(txttrackNo.Text) = 0 Then
            ' The Boolean is True when Completed or Not Completed is chosen, and False when the
            ' All status is.
            If RadCompleted.Checked = True Or radNotCompleted.Checked = True Then
                Win_TAReport(StrCond, True, strTahdrAnd)
            Else
                Win_TAReport(StrCond, False, strTahdrAnd)
            End If
        Else
            Win_TracknowiseRpt(CInt(Val(txttrackNo.Text)), CInt(Val(tbUser.Tag)))
        End If
    End Sub

    ''' <summary>
    ''' Blanks repeated values in place so a grouped report shows each value only at its first row.
    ''' For each row the key columns in sdr are checked from left to right. A column equal to the
    ''' previous kept value is set to " ". The first column that differs stores its new value, and
    ''' the columns after it store theirs and are left as they are. Example with keys (Buyer,
    ''' Garment) and rows (A,X),(A,X),(A,Y),(B,Y): the result is (A,X),( , ),( ,Y),(B,Y).
    ''' </summary>
    Private Sub SupressDuplicates(ByRef dt As DataTable, ByVal sdr() As Integer)

        If sdr Is Nothing Then Exit Sub
        ' The bound is sdr.Length, so the array has one spare slot past the last key. Every slot
        ' starts at "", so a first-row key that is blank or only spaces also matches and is set to
        ' " ".
        Dim strArr(sdr.Length) As String
        For i As Int32 = 0 To sdr.Length - 1
            strArr(i) = ""
        Next

        ' dt is changed in place. A value is blanked only when it equals the last kept value in
        ' its column, so the rows need to be sorted by the keys for each value to show once.
        For i As Int32 = 0 To dt.Rows.Count - 1
            Dim dr As DataRow
            dr = dt.Rows(i)
            Dim blnChanged As Boolean = False
            For j As Int32 = 0 To sdr.Length - 1
                If Not blnChanged And strArr(j) = Trim(dr.Item(sdr(j))) Then
                    dr.Item(sdr(j)) = " "
                Else
                    strArr(j) = dr.Item(sdr(j))
                    blnChanged = True
                End If
            Next
            dr = Nothing
        Next

    End Sub

    Private Sub PrintValidate()
        ' StrCond is rebuilt from empty on each call, adding one " And ..." part per filter that
        ' is set, in a fixed order. Example: buyer 5 with Regular gives " And BuyerId  = 5 And
        ' Type  = 'R'".
        StrCond = ""

        If Val(TxtBuyer.Tag) <> 0 Then
            StrCond = StrCond & " And BuyerId  = " & Val(TxtBuyer.Tag)
        End If

        If Val(TxtGarment.Tag) <> 0 Then
            StrCond = StrCond & " And  GarmentId  = " & Val(TxtGarment.Tag)
        End If

        If Val(txtTaskName.Tag) <> 0 Then
            StrCond = StrCond & " And TrackId  = " & Val(txtTaskName.Tag)
        End If
        If tbStyle.Text <> "" Then
            ' Single quotes are doubled so the text stays inside the SQL literal; a style AB'12
            ' becomes 'AB''12'.
            StrCond = StrCond & " And style  = '" & Replace(tbStyle.Text, "'", "''") & "' "
        End If
        ' The refid picked in StyleHelp is sent as OrderId.
        If Val(tbStyle.Tag) <> 0 Then
            StrCond = StrCond & " And OrderId = " & (Val(tbStyle.Tag)).ToString
        End If
        If Val(tbUser.Tag) <> 0 Then
            StrCond = StrCond & " And UserID  = " & (Val(tbUser.Tag)).ToString
        End If

        ' At most one type part is added; with All chosen none of the four is added.
        If RadRegular.Checked Then
            StrCond = StrCond & " And Type  = 'R'"
        End If

        If RadEnquiry.Checked Then
            StrCond = StrCond & " And Type  = 'E'"
        End If

        If RadOther.Checked Then
            StrCond = StrCond & " And Type  = 'O'"
        End If

        If radSample.Checked Then
            StrCond = StrCond & " And Type  = 'S'"
        End If

        ' Completed and not completed map to the texts 'Yes' and 'No'; the All status adds
        ' nothing.
        If RadCompleted.Checked Then
            StrCond = StrCond & " And Status  = 'Yes'"
        End If
        If radNotCompleted.Checked Then
            StrCond = StrCond & " And Status = 'No'"
        End If


        If chkActualDt.Checked Then
            ' The picker's DateTime is written as yyyyMMdd in the invariant culture, then
            ' given to SQL convert with style 103.
            StrCond = StrCond & " And ActualDt between convert(Varchar(10),'" & dtpActualFrom.Value.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture) & "',103)"
            ' This part starts with "And" right after the closing parenthesis, which completes the
            ' between ... and ... pair. SQL between includes both end dates.
            StrCond = StrCond & "And convert(Varchar(10),'" & dtpActualTo.Value.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture) & "',103)"
        End If

        If chkPlannedDt.Checked Then
            StrCond = StrCond & " And PlannedDt between convert(Varchar(10),'" & dtpPlannedFrom.Value.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture) & "',103)"
            StrCond = StrCond & "And convert(Varchar(10),'" & DtpPlannedTo.Value.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture) & "',103)"
        End If
    End Sub
    Private Sub cmdDos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDos.Click
        ' Uses the same condition and status flag as the Windows report, but passes no flag string
        ' and has no track-number route.
        PrintValidate()
        If RadCompleted.Checked = True Or radNotCompleted.Checked = True Then
            Dos_TAReport(StrCond, True)
        Else
            Dos_TAReport(StrCond, False)
        End If
    End Sub

    Private Sub FrmTrackReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starts the form with all filters reset and the date pickers disabled.
        Init()

    End Sub
    Private Function Pnl_ena(ByVal ena As Boolean)
        pnldate.Enabled = ena
        PnlType.Enabled = ena
        pnlstatus.Enabled = ena
    End Function

    Private Sub tbUser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbUser.KeyDown
        ' Delete or Backspace clears the whole user, not one character, and sets Tag to 0 so no
        ' UserID part is added.
        If (e.KeyCode = Windows.Forms.Keys.Delete Or e.KeyCode = Windows.Forms.Keys.Back) Then
            tbUser.Text = ""
            tbUser.Tag = 0
        ElseIf e.KeyCode = Windows.Forms.Keys.F2 Then
            UserHelp()
        ElseIf e.KeyCode = Windows.Forms.Keys.Enter Then
            UserHelp()
        End If
    End Sub

    Private Sub lblStyle_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblStyle.LinkClicked
        StyleHelp()
    End Sub

    Private Sub llbUser_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbUser.LinkClicked
        UserHelp()
    End Sub

    Private Sub tbStyle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbStyle.KeyDown
        ' Unlike the other lookups, F2 or Enter opens the style search even when a style is
        ' already chosen.
        If e.KeyCode = Windows.Forms.Keys.F2 Or e.KeyCode = Windows.Forms.Keys.Enter Then
            StyleHelp()
        End If
    End Sub

    Private Sub lblHeading_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHeading.Click
        StyleHelp()
    End Sub

    Private Sub tbStyle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbStyle.TextChanged

    End Sub


    ''' <summary>
    ''' Searches open header records (Closed = 'N'), newest number first, narrowed by the chosen
    ''' buyer and user. A pick puts the number in txttrackNo, which switches cmdWindows to the
    ''' per-track report.
    ''' </summary>
    Public Sub TAHelp()
        ReDim StrColName(9), StrColCap(9), StrColWidth(9)

        StrColName(0) = "TANO"
        StrColCap(0) = "CP. No"
        StrColWidth(0) = 50

        StrColName(1) = "TADt"
        StrColCap(1) = "CP.DATE"
        StrColWidth(1) = 80

        StrColName(2) = "Company"
        StrColCap(2) = "Company"
        StrColWidth(2) = 100

        StrColName(3) = "Buyer"
        StrColCap(3) = "Buyer"
        StrColWidth(3) = 150

        StrColName(4) = "Garment"
        StrColCap(4) = "Garment"
        StrColWidth(4) = 150

        StrColName(5) = "Season"
        StrColCap(5) = "Season"
        StrColWidth(5) = 150

        StrColName(6) = "Country"
        StrColCap(6) = "Country"
        StrColWidth(6) = 100

        StrColName(7) = "OrderNo"
        StrColCap(7) = "Order No"
        StrColWidth(7) = 100

        StrColName(8) = "Style"
        StrColCap(8) = "Style"
        StrColWidth(8) = 100

        StrColName(9) = "Refernce"
        StrColCap(9) = "Refernce"
        StrColWidth(9) = 100

        Dim StrCond As String
        StrCond = ""

        If Val(TxtBuyer.Tag) <> 0 Then
            StrCond = StrCond & " And "
            ' The Tag is written into the SQL as stored, not through Val; Val only decides whether
            ' this part is added.
            StrCond = StrCond & " A.Buyerid= " & TxtBuyer.Tag.ToString
        End If

        If Val(tbUser.Tag) <> 0 Then
            StrCond = StrCond & " And "
            StrCond = StrCond & "   A.userID =" & tbUser.Tag.ToString
        End If


        StrCond = StrCond & " And A.Closed='N'"


        ' Convert style 103 shows the header date as dd/mm/yyyy.
        HelpQry = " Select a.TANo ,Convert(varchar(10),a.TADt,103) ,b.cOMPANY , c.Buyer , D.Garment,E.Season, F.Country ,a.OrderNo ,a.Style   ,a.Reference     From tbltahdr A ,tblcompANYmst  B, tblbuyermst  C ,tblGarmentMst D, tblSeasonMst E  , tblCountrymst F where  B.Companyid = A.CompanyID and A.BuyerID = C.BuyerID AND D.GarmentID = A.GarmentID AND E.SeasonID =A.SeasonID and a.Countryid = f.Countryid " & StrCond & "  ORDER BY a.tano DESC "

        Dim frm As New frmHelp
        If frm.PopulateControls(1, "CP.No Description", 0, "", True) Then
            Dim ret As System.Windows.Forms.DialogResult = frm.ShowDialog()
            If ret <> Windows.Forms.DialogResult.OK Or ret = Windows.Forms.DialogResult.None Then Exit Sub
        End If
        If HelpDT.Rows.Count <> 0 Then
            txttrackNo.Text = HelpDT.Rows(0).Item("TANO")
        End If
    End Sub

    Private Sub lbltrackno_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbltrackno.LinkClicked
        TAHelp()
    End Sub

    Private Sub txttrackNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txttrackNo.KeyDown
        ' F2 or Enter on an empty box opens the search. Enter with a number moves focus to the
        ' Windows report button, and Delete clears the box.
        If e.KeyCode = Windows.Forms.Keys.F2 And Len(txttrackNo.Text) = 0 Then
            TAHelp()
        ElseIf e.KeyCode = Windows.Forms.Keys.Enter And Len(txttrackNo.Text) = 0 Then
            TAHelp()
        ElseIf e.KeyCode = Windows.Forms.Keys.Enter Then
            cmdWindows.Focus()
        ElseIf e.KeyCode = Windows.Forms.Keys.Delete Then
            txttrackNo.Text = ""
        End If
    End Sub
End Class
