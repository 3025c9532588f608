Imports System.Xml
Public Class FrmUsers
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Working copies of the user fields. ContoltoVar fills them from the controls and VartoControl
    ''' writes them back; Save and UserDetails read and write the controls directly.
    ''' </summary>
    Dim StrUserCode As String
    Dim StrUserName As String
    Dim StrPassword As String
    Dim StrDept As String
    Dim StrDesg As String
    Dim StrMailid As String
    ''' <summary>
    ''' True when the buyer-log "Yes" option is selected; ContoltoVar and VartoControl map it to
    ''' rdoBuyYes and rdoBuyNo.
    ''' </summary>
    Dim BlnBuyerlog As Boolean
    ''' <summary>
    ''' Encodes the Sample, Pattern or Other choice as 1, 2 or 3 in ContoltoVar and VartoControl.
    ''' Save uses a different encoding, with 0 for neither.
    ''' </summary>
    Dim SPO As Int16
    ''' <summary>
    ''' Current mode: "New", "Edit", "Delete", "Print" or "" after Init. Save sends it to the
    ''' service in the Optype column, and several handlers branch on it.
    ''' </summary>
    Dim Optype As String
    ''' <summary>
    ''' Holds whatever was last loaded or built. UserDetails fills it from the service, Save
    ''' replaces it with the outgoing one-row dataset, and CLEARTXT resets it to an empty DataSet.
    ''' IdStyleList reads its second table.
    ''' </summary>
    Dim UserDs As DataSet
    Dim UserDt As DataTable
    Dim UserDr As DataRow
    Dim StrTemp As String

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    Private Sub Tbrgeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' Dispatches on the clicked button's Tag string. GenrForTblr is called before the form is
        ' cleared or unlocked, so the toolbar state changes first.
        Select Case e.Button.Tag

            Case "Add"
                Optype = "New"
                ' ENADIS(False) makes every input editable, including txtLCRMail. The two lines
                ' after it disable the LC request mail box again, because a new record starts with
                ' ChkLCRequstMail unchecked.
                Call GenrForTblr(e, tbrGeneral, Me)
                Call CLEARTXT()
                Call ENADIS(False)
                ' New users default to active; CLEARTXT does not reset this checkbox.
                cbausr.Checked = True
                txtLCRMail.Enabled = False
                lblLCRMail.Enabled = False
            Case "Edit"
                Optype = "Edit"
                Call GenrForTblr(e, tbrGeneral, Me)
                Call ENADIS(False)
                If txtUserName.Enabled = True Then txtUserName.Focus()
            Case "Delete"
                ' A non-empty result means the loaded user appears in orders, or the order list
                ' could not be read. In either case the message is shown and nothing is deleted.
                StrTemp = IdStyleList()
                If Len(StrTemp) > 0 Then
                    MsgBox(StrTemp, MsgBoxStyle.Exclamation, Me.Text)
                    Exit Sub
                End If
                If MsgBox("Do U Want to Delete ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Optype = "Delete"
                ' Delete goes through the same Save path, sending the filled row with Optype
                ' "Delete". Valid_Save skips the code, name and password checks for it, but still
                ' requires both supervisors.
                Call Save()
            Case "Exit"
                Me.Close()
            Case "Mode"
                ' Leaving edit mode asks for confirmation because Init clears the form and any
                ' unsaved edits are lost. In other modes the reset happens without asking.
                If Optype = "Edit" Then
                    If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                End If
                Call GenrForTblr(e, tbrGeneral, Me)
                Call Init()
            Case "Save"
                Call Save()
            Case "Search"
                ' UsersHelp fills the form when a user is picked. The toolbar then switches to
                ' edit/delete state, and button 2 is hidden when Check4Del reports the user cannot
                ' be removed.
                If UsersHelp() = True Then
                    Call ToolbarWhenEditOrDelete(tbrGeneral)
                    If Check4Del("MstvUser", Val(txtUsercode.Tag)) = True Then tbrGeneral.Buttons(2).Visible = False
                End If
            Case "Print"
                ' Only the mode is recorded here; no other work follows in this handler.
                Optype = "Print"
        End Select
    End Sub

    Private Sub FrmUsers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form opens in Add mode: toolbar for adding, Optype "New", empty editable fields. The
        ' LC mail box stays disabled until ChkLCRequstMail is ticked.
        Call ToolbarWhenAdd(tbrGeneral)
        Optype = "New"
        Call CLEARTXT()
        Call ENADIS(False)
        txtLCRMail.Enabled = False
        lblLCRMail.Enabled = False

    End Sub

    ''' <summary>
    ''' Maps function keys to toolbar buttons by index: F1 to 0, F3 to 1, F5 to 5, F6 to 2, F8 to 7
    ''' and F9 to 4. A key does nothing while its button is hidden, so shortcuts follow the same
    ''' rules as the visible toolbar.
    ''' </summary>
    Private Sub FrmUsers_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then
            ' A synthetic click event is built so the shortcut runs exactly the same Select Case
            ' branch as a mouse click.
            Dim BtnClickEvent As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then Call Tbrgeneral_ButtonClick(sender, BtnClickEvent)
        End If
        If e.KeyCode = Keys.F3 Then
            Dim BtnClickEvent As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then Call Tbrgeneral_ButtonClick(sender, BtnClickEvent)
        End If
        If e.KeyCode = Keys.F5 Then
            Dim BtnClickEvent As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then Call Tbrgeneral_ButtonClick(sender, BtnClickEvent)
        End If
        If e.KeyCode = Keys.F6 Then
            Dim BtnClickEvent As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible = True Then Call Tbrgeneral_ButtonClick(sender, BtnClickEvent)
        End If
        If e.KeyCode = Keys.F8 Then
            Dim BtnClickEvent As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible = True Then Call Tbrgeneral_ButtonClick(sender, BtnClickEvent)
        End If
        If e.KeyCode = Keys.F9 Then
            Dim BtnClickEvent As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible = True Then Call Tbrgeneral_ButtonClick(sender, BtnClickEvent)
        End If
        If e.KeyCode = Keys.F2 Then

        End If
        ' Enter is turned into Tab so it moves focus to the next control instead of submitting
        ' anything.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
        End If

    End Sub

    ''' <summary>
    ''' Resets all inputs and their Tag ids to empty. Empty Tags make Val return 0, which the lookup
    ''' handlers and Valid_Save treat as "nothing selected". cbausr and the advanced-option radios
    ''' are left unchanged.
    ''' </summary>
    Private Sub CLEARTXT()
        txtUsercode.Clear()
        txtUserName.Clear()
        TxtPassword.Clear()
        TxtSup1.Text = ""
        TxtSup1.Tag = ""
        TextMailPassword.Clear()
        txtSup2.Text = ""
        txtSup2.Tag = ""
        txtDept.Clear()
        txtDept.Tag = ""
        txtDesg.Clear()
        txtDesg.Tag = ""
        txtEmailid.Clear()
        ' Selecting rdoOther fires its CheckedChanged handler, which already sets these colours.
        ' The explicit colour lines keep the display right even if the option was already checked.
        rdoBuyNo.Checked = True
        rdoOther.Checked = True
        rdoSample.ForeColor = Color.Navy
        rdoPattern.ForeColor = Color.Navy
        rdoOther.ForeColor = Color.Green
        txtUsercode.Focus()
        ' An empty dataset has no second table, so IdStyleList returns "" until a user is loaded
        ' again.
        UserDs = New DataSet()
        txtLCRMail.Text = ""
        txtLCRMail.Tag = ""
        ChkLCRequstMail.Checked = False

    End Sub

    ''' <summary>
    ''' Returns True when a check fails, and Save stops in that case. The first four checks form one
    ''' ElseIf chain, so only the first failure among code, name and password is reported. The
    ''' supervisor, mail-password and LC-mail checks run separately afterwards, so one attempt can
    ''' show several messages and leave focus on the last failing field.
    ''' </summary>
    Private Function Valid_Save() As Boolean
        Valid_Save = False
        If Len(Trim(txtUsercode.Text)) = 0 And Not Optype = "Delete" Then
            MsgBox("Please Enter User Code", MsgBoxStyle.Critical, Me.Text)
            txtUsercode.Focus()
            Valid_Save = True
        ElseIf Len(Trim(txtUserName.Text)) = 0 And Not Optype = "Delete" Then
            MsgBox("Please Enter User Name", MsgBoxStyle.Critical, Me.Text)
            txtUserName.Focus()
            Valid_Save = True
        ElseIf Len(Trim(TxtPassword.Text)) = 0 And Not Optype = "Delete" Then
            MsgBox("Please Enter Password", MsgBoxStyle.Critical, Me.Text)
            TxtPassword.Focus()
            Valid_Save = True
        ElseIf Len(Trim(TxtPassword.Text)) <= 3 And Not Optype = "Delete" Then
            MsgBox("Please Enter Password,Must be Minimum Four Digits", MsgBoxStyle.Critical, Me.Text)
            TxtPassword.Focus()
            Valid_Save = True
        End If
        ' The supervisor ids live in the Tag set by the lookup. Typed text without a pick leaves
        ' the Tag empty, Val gives 0, and the check fails even though the box shows a name.
        If Val(TxtSup1.Tag) = 0.0# Then
            MsgBox("Please Select Supervisor1", MsgBoxStyle.Critical, Me.Text)
            TxtSup1.Focus()
            Valid_Save = True
        End If
        Dim WovenService As New WovenServ.WovenService
        Dim StrQuery As String
        Dim ds As DataSet
        Try
            ' Looks up the chosen designation as a managerial one ('Y' flag). If the query throws,
            ' ds stays Nothing and the mail-password check below applies.
            StrQuery = " select * from tblDesignationMst where ManagFlag='Y' and Desg_id=" & Val(txtDesg.Tag)
            ds = ExecuateQuery(StrQuery)
        Catch ex As Exception

        End Try
        WovenService.Dispose()
        ' The mail password is required only when ds is Nothing or has no tables. When any table
        ' comes back, the requirement is skipped, whether or not it contains rows.
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
        Else
            If Len(Trim(TextMailPassword.Text)) = 0 And Not Optype = "Delete" Then
                MsgBox("Please Enter E-Mail Id Password", MsgBoxStyle.Critical, Me.Text)
                TextMailPassword.Focus()
                Valid_Save = True
            End If
        End If

        If Val(txtSup2.Tag) = 0.0# Then
            MsgBox("Please Select Supervisor2", MsgBoxStyle.Critical, Me.Text)
            txtSup2.Focus()
            Valid_Save = True
        End If
        ' Makes sure each option group has a selection, so Save always writes one of the defined
        ' codes.
        If Not rdoBuyNo.Checked And Not rdoBuyYes.Checked Then rdoBuyNo.Checked = True
        If Not rdoSample.Checked And Not rdoPattern.Checked Then rdoOther.Checked = True
        ' The LC request mail user is required only while the checkbox is ticked; otherwise its
        ' Tag is sent as whatever Val gives, usually 0.
        If ChkLCRequstMail.Checked Then
            If Val(txtLCRMail.Tag) = 0.0# Then
                MsgBox("Please Select LC Requst Mail", MsgBoxStyle.Critical, Me.Text)
                txtLCRMail.Focus()
                Valid_Save = True
            End If
        End If
    End Function

    ''' <summary>
    ''' Builds a one-row "tblUserMst" table inside dataset "UserDS" from the form and serialises it
    ''' with GetXMLDoc. It then sends the result to the service's rUserSave, which handles insert,
    ''' update or delete according to the Optype column. The result is left False on every path, and
    ''' callers in this form ignore it.
    ''' </summary>
    Private Function Save() As Boolean
        Save = False
        Dim resxml As String
        Dim strActive As String
        Dim strLcreqAct As String
        If Valid_Save() = True Then Exit Function
        ' A new dataset is built on every save, replacing anything UserDetails loaded. The delete
        ' check in IdStyleList therefore has no order table after a save attempt.
        UserDs = New DataSet("UserDS")
        UserDt = New DataTable("tblUserMst")
        With UserDt
            .Columns.Add("UserId", Type.GetType("System.Int32"))
            .Columns.Add("UserCode", Type.GetType("System.String"))
            .Columns.Add("UserName", Type.GetType("System.String"))
            .Columns.Add("PassWord", Type.GetType("System.String"))
            .Columns.Add("Dept", Type.GetType("System.String"))
            .Columns.Add("Desg", Type.GetType("System.String"))
            .Columns.Add("MailId", Type.GetType("System.String"))
            .Columns.Add("SampOrPat", Type.GetType("System.Int16"))
            .Columns.Add("Buylog", Type.GetType("System.Int16"))
            .Columns.Add("AdvOpts", Type.GetType("System.Int16"))
            .Columns.Add("Supr1UserId", Type.GetType("System.Int16"))
            .Columns.Add("Supr2UserId", Type.GetType("System.Int16"))
            .Columns.Add("Active", Type.GetType("System.String"))
            .Columns.Add("Mailpassword", Type.GetType("System.String"))

            .Columns.Add("DeptId", Type.GetType("System.Int16"))
            .Columns.Add("DesgId", Type.GetType("System.Int16"))

            .Columns.Add("LCRequstActive", Type.GetType("System.String"))
            .Columns.Add("LCRequstMailId", Type.GetType("System.Int16"))
            .Columns.Add("Optype", Type.GetType("System.String"))
        End With
        'Processing Insert from here
        UserDr = UserDt.NewRow
        ' UserId comes from the Tag set by UsersHelp. For a new record the Tag is empty, so Val
        ' sends 0.
        UserDr("UserId") = Val(txtUsercode.Tag)
        UserDr("UserCode") = Trim(txtUsercode.Text)
        UserDr("UserName") = Trim(txtUserName.Text)
        UserDr("Password") = Trim(TxtPassword.Text)
        UserDr("Dept") = Trim(txtDept.Text)
        UserDr("Desg") = Trim(txtDesg.Text)
        UserDr("Mailid") = Trim(txtEmailid.Text)
        ' The Int16 columns receive Val results (Doubles), which the DataRow converts on
        ' assignment. An id beyond the Int16 range fails the conversion here, before anything is
        ' sent.
        UserDr("Supr1UserId") = Val(TxtSup1.Tag)
        UserDr("Supr2UserId") = Val(txtSup2.Tag)
        If cbausr.Checked = True Then strActive = "Y" Else strActive = "N"
        UserDr("Active") = Trim(strActive.ToString())
        ' SampOrPat is 1 for Sample and 2 for Pattern. Anything else becomes 0, although the Other
        ' option is normally the one checked.
        If rdoSample.Checked = True Then
            UserDr("SampOrPat") = 1
        ElseIf rdoPattern.Checked = True Then
            UserDr("SampOrPat") = 2
        Else
            UserDr("SampOrPat") = 0
        End If
        ' Flags go out as 1/0 integers, while UserDetails reads the same settings back as "Y"/"N"
        ' strings from the service.
        If rdoAdvYes.Checked = True Then
            UserDr("AdvOpts") = 1
        Else
            UserDr("AdvOpts") = 0
        End If
        If rdoBuyYes.Checked = True Then
            UserDr("Buylog") = 1
        Else
            UserDr("Buylog") = 0
        End If
        UserDr("Mailpassword") = Trim(TextMailPassword.Text)

        UserDr("DeptId") = Val(txtDept.Tag)
        UserDr("DesgId") = Val(txtDesg.Tag)

        If ChkLCRequstMail.Checked = True Then strLcreqAct = "Y" Else strLcreqAct = "N"
        UserDr("LCRequstActive") = Trim(strLcreqAct.ToString())
        UserDr("LCRequstMailId") = Val(txtLCRMail.Tag)
        UserDr("Optype") = Optype
        UserDt.Rows.Add(UserDr)
        UserDs.Tables.Add(UserDt)
        Dim wovenService As New WovenServ.WovenService
        Try
            ' Any exception from the call is shown and the form keeps its data, so the user can
            ' retry.
            resxml = wovenService.rUserSave(GetXMLDoc(UserDs))

        Catch exp As Exception
            Me.Cursor = Cursors.Default
            MsgBox(exp.Message, MsgBoxStyle.Critical, Me.Text)
            wovenService.Dispose()
            Exit Function
        End Try
        Me.Cursor = Cursors.Default
        ' An empty reply means success. Any other text is treated as an error message from the
        ' service and shown as is, and the form is left as it was.
        If Trim(resxml) = "" Then
            Me.Cursor = Cursors.Default
            Select Case Optype
                Case "New"
                    MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Case "Edit"
                    MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Case "Delete"
                    MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
            End Select
            ' Init locks the form in view mode, then the lines after the success branch switch it
            ' back to Add mode. The net result after a successful save or delete is an empty,
            ' editable form with Optype "New".
            Call Init()
        Else
            MsgBox(resxml, MsgBoxStyle.Critical, Me.Text)
            wovenService.Dispose()
            Exit Function
        End If
        wovenService.Dispose()
        Call ToolbarWhenAdd(tbrGeneral)
        Optype = "New" ' Set Optype As New if the Function Can run from many location
        Call CLEARTXT()
        Call ENADIS(False)
    End Function
    ''' <summary>
    ''' Copies trimmed control values into the form fields. If no Sample, Pattern or Other option is
    ''' checked, SPO keeps its previous value.
    ''' </summary>
    Private Sub ContoltoVar()
        StrUserCode = Trim(txtUsercode.Text)
        StrUserName = Trim(txtUserName.Text)
        StrPassword = Trim(TxtPassword.Text)
        StrDept = Trim(txtDept.Text)
        StrDesg = Trim(txtDesg.Text)
        StrMailid = Trim(txtEmailid.Text)
        If rdoBuyYes.Checked = True Then
            BlnBuyerlog = True
        Else
            BlnBuyerlog = False
        End If

        If rdoSample.Checked = True Then
            SPO = 1
        ElseIf rdoPattern.Checked = True Then
            SPO = 2
        ElseIf rdoOther.Checked = True Then
            SPO = 3
        End If
    End Sub
    ''' <summary>
    ''' The reverse of ContoltoVar. An SPO outside 1 to 3 leaves the option group as it is.
    ''' </summary>
    Private Sub VartoControl()
        txtUsercode.Text = Trim(StrUserCode)
        txtUserName.Text = Trim(StrUserName)
        TxtPassword.Text = Trim(StrPassword)
        txtDept.Text = Trim(StrDept)
        txtDesg.Text = Trim(StrDesg)
        txtEmailid.Text = Trim(StrMailid)
        If BlnBuyerlog = True Then
            rdoBuyYes.Checked = True
        Else
            rdoBuyNo.Checked = True
        End If
        If SPO = 1 Then
            rdoSample.Checked = True
        ElseIf SPO = 2 Then
            rdoPattern.Checked = True
        ElseIf SPO = 3 Then
            rdoOther.Checked = True
        End If

    End Sub
    ''' <summary>
    ''' ENA True makes the form read-only and False makes it editable. txtUsercode is not affected,
    ''' so the code box always accepts typing for lookups. Sample, Pattern and Other are locked
    ''' through their container GRP1.
    ''' </summary>
    Private Sub ENADIS(ByVal ENA As Boolean)
        txtUserName.ReadOnly = ENA
        TxtPassword.ReadOnly = ENA
        TextMailPassword.ReadOnly = ENA
        txtDept.ReadOnly = ENA
        txtDesg.ReadOnly = ENA
        txtEmailid.ReadOnly = ENA
        TxtSup1.ReadOnly = ENA
        txtSup2.ReadOnly = ENA
        rdoBuyYes.Enabled = Not ENA
        rdoBuyNo.Enabled = Not ENA
        rdoAdvYes.Enabled = Not ENA
        rdoAdvNo.Enabled = Not ENA
        GRP1.Enabled = Not ENA
        ' This enables or disables the LC mail box regardless of ChkLCRequstMail, so callers that
        ' unlock the form disable it again when needed.
        txtLCRMail.Enabled = Not ENA
    End Sub
    ''' <summary>
    ''' View mode: load-state toolbar, blank Optype, cleared and read-only inputs. Shortcuts and
    ''' clicks then work only through the buttons ToolbarWhenLoad leaves visible.
    ''' </summary>
    Private Sub Init()
        Call ToolbarWhenLoad(tbrGeneral)
        'Set Optype As Blank if the Function Can run from many location
        Optype = ""
        Call CLEARTXT()
        Call ENADIS(True)
    End Sub


    Private Sub Delete()

        If MsgBox("Do you Want Delete", MsgBoxStyle.Information + MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' Opens the shared user search seeded with the typed code. It lists inactive users when
    ''' cbinausr is ticked and active ones otherwise. On a pick it stores the id in txtUsercode.Tag
    ''' and loads the full record through UserDetails.
    ''' </summary>
    Public Function UsersHelp() As Boolean

        Dim ClsSearch As New clsGblSearch
        Dim struSear As New clsGblSearch.UsersType
        Dim strActive As String
        If cbinausr.Checked = True Then strActive = "N" Else strActive = "Y"
        struSear = ClsSearch.UsersHelp(Trim(txtUsercode.Text), 1, Trim(strActive), "Users Help")
        With struSear
            If .Ret = True Then
                txtUsercode.Text = .UserCode
                txtUsercode.Tag = .userid
                txtUserName.Text = .UserName
                txtDept.Text = .Dept
                TextMailPassword.Text = .Mailpassword
                ' UserDetails overwrites the fields filled just above with the service's full
                ' record, including the password and both supervisors.
                Call UserDetails(Val(txtUsercode.Tag))
                If Check4Del("MstvUser", Val(txtUsercode.Tag)) = True Then tbrGeneral.Buttons(2).Visible = False
                UsersHelp = True
            Else
                UsersHelp = False
                txtUsercode.Focus()
            End If
        End With
    End Function


    ''' <summary>
    ''' Fetches the user record from the service and converts the XML into UserDs. The first row of
    ''' table 0 fills the controls. Any further table stays in UserDs, where IdStyleList reads the
    ''' order list. A reply with no rows in table 0 raises an error here.
    ''' </summary>
    Public Sub UserDetails(ByVal lngUserId As Integer)
        Dim WovenService As New WovenServ.WovenService
        Dim xmldoc As New XmlDocument

        xmldoc.LoadXml(WovenService.UserRet(lngUserId).OuterXml)
        WovenService.Dispose()
        UserDs = New DataSet
        UserDs = cnvtToDs(xmldoc)

        With UserDs.Tables(0).Rows(0)
            txtUsercode.Text = Trim(.Item("UserCode"))
            txtUserName.Text = Trim(.Item("UserName"))
            TxtPassword.Text = Trim(.Item("Password"))
            txtDept.Text = Trim(.Item("Dept"))
            ' Department, designation, supervisor and LC mail ids go into the Tags, because Save
            ' and Valid_Save read ids only from there.
            txtDept.Tag = Val(.Item("DeptId"))
            txtDesg.Text = Trim(.Item("Desg"))
            txtDesg.Tag = Val(.Item("DesgId"))
            txtEmailid.Text = Trim(.Item("Mailid"))
            TxtSup1.Text = Trim(.Item("Supervisor1"))
            TxtSup1.Tag = Val(.Item("Supr1UserId"))
            txtSup2.Text = Trim(.Item("Supervisor2"))
            txtSup2.Tag = Val(.Item("Supr2UserId"))
            TextMailPassword.Text = Trim(.Item("Mailpassword"))

            ' When both department flags are not "Y", both options end up unchecked. Valid_Save
            ' later falls back to Other in that case.
            If .Item("Sampdept") = "Y" Then rdoSample.Checked = True Else rdoSample.Checked = False
            If .Item("Patdept") = "Y" Then rdoPattern.Checked = True Else rdoPattern.Checked = False
            If .Item("Buyerlog") = "Y" Then rdoBuyYes.Checked = True Else rdoBuyNo.Checked = True
            If .Item("AdvOpts") = "Y" Then rdoAdvYes.Checked = True Else rdoAdvNo.Checked = True

            If .Item("Active") = "Y" Then
                cbausr.Checked = True
            Else
                cbausr.Checked = False
            End If

            If .Item("LCRequstActive") = "Y" Then
                ChkLCRequstMail.Checked = True
            Else
                ChkLCRequstMail.Checked = False
            End If
            txtLCRMail.Text = Trim(.Item("LCRequstMail"))
            txtLCRMail.Tag = Val(.Item("LCRequstMailId"))

        End With
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub rdoPattern_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub GrpUser_Enter_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrpUser.Enter

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Dim BtnClickEvent As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
        If tbrGeneral.Buttons(8).Visible = True Then Call Tbrgeneral_ButtonClick(sender, BtnClickEvent)
    End Sub

    Private Sub txtUsercode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUsercode.TextChanged

    End Sub

    Private Sub txtUsercode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUsercode.GotFocus
        If Optype = "New" Then
        Else
            ' The code box is tinted only outside Add mode, marking it as the search field for
            ' lookups.
            txtUsercode.BackColor = ColorTranslator.FromOle(RGB(247, 254, 214))
        End If
    End Sub

    Private Sub txtUsercode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUsercode.LostFocus
        txtUsercode.BackColor = ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    ''' <summary>
    ''' The checked option is shown green and the others navy; the same colour rule applies in all
    ''' the option handlers below.
    ''' </summary>
    Private Sub rdoSample_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoSample.CheckedChanged
        If rdoSample.Checked Then
            rdoSample.ForeColor = Color.Green
            rdoPattern.ForeColor = Color.Navy
            rdoOther.ForeColor = Color.Navy
        End If
    End Sub

    Private Sub rdoOther_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoOther.CheckedChanged
        If rdoOther.Checked Then
            rdoSample.ForeColor = Color.Navy
            rdoPattern.ForeColor = Color.Navy
            rdoOther.ForeColor = Color.Green
        End If
    End Sub

    Private Sub rdoPattern_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoPattern.CheckedChanged
        If rdoPattern.Checked Then
            rdoSample.ForeColor = Color.Navy
            rdoPattern.ForeColor = Color.Green
            rdoOther.ForeColor = Color.Navy
        End If
    End Sub

    Private Sub rdoBuyYes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoBuyYes.CheckedChanged
        If rdoBuyYes.Checked Then
            rdoBuyYes.ForeColor = Color.Green
            rdoBuyNo.ForeColor = Color.Navy
        End If
    End Sub

    Private Sub rdoBuyNo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoBuyNo.CheckedChanged
        If rdoBuyNo.Checked Then
            rdoBuyYes.ForeColor = Color.Navy
            rdoBuyNo.ForeColor = Color.Green
        End If

    End Sub

    ''' <summary>
    ''' The search opens only while no supervisor is chosen (Tag empty, so Val is 0). After a pick,
    ''' F2 or Enter do nothing until the text is cleared, and the KeyUp handler then empties the
    ''' Tag. The search lists active users only.
    ''' </summary>
    Private Sub TxtSup1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSup1.KeyDown

        If Val(TxtSup1.Tag) > 0.0# Then
        Else
            If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then

                Dim clsSearch As New clsGblSearch
                Dim strucSearch As New clsGblSearch.UsersType
                strucSearch = clsSearch.UsersHelp(Trim(TxtSup1.Text), 1, "Y", "Users Help")
                With strucSearch
                    If .Ret = True Then
                        TxtSup1.Text = .UserName
                        TxtSup1.Tag = .userid
                    End If
                End With
            End If
        End If

    End Sub

    Private Sub txtSup2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSup2.KeyDown
        If Val(txtSup2.Tag) > 0.0# Then
        Else

            If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then

                Dim clsSearch As New clsGblSearch
                Dim strucSearch As New clsGblSearch.UsersType
                strucSearch = clsSearch.UsersHelp(Trim(txtSup2.Text), 1, "Y", "Users Help")
                With strucSearch
                    If .Ret = True Then
                        txtSup2.Text = .UserName
                        txtSup2.Tag = .userid
                    End If
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clearing the box also drops the stored id, so Valid_Save sees no supervisor and the lookup
    ''' can run again.
    ''' </summary>
    Private Sub TxtSup1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSup1.KeyUp
        If Len(TxtSup1.Text) = 0 Then
            TxtSup1.Tag = ""
        End If
    End Sub

    Private Sub txtSup2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSup2.KeyUp
        If Len(txtSup2.Text) = 0 Then
            txtSup2.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Clicking the label acts as pressing F2 in the box and follows the same "only when empty"
    ''' rule.
    ''' </summary>
    Private Sub lblSup1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSup1.Click
        Dim KeyEventArgs As New KeyEventArgs(Keys.F2)
        Call TxtSup1_KeyDown(sender, KeyEventArgs)
    End Sub
    Private Sub lblSup2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSup2.Click
        Dim KeyEventArgs As New KeyEventArgs(Keys.F2)
        Call txtSup2_KeyDown(sender, KeyEventArgs)
    End Sub

    Private Sub txtEmailid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmailid.TextChanged

    End Sub

    Private Sub FrmUsers_BindingContextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.BindingContextChanged

    End Sub

    ''' <summary>
    ''' Returns "" when UserDs has fewer than two tables. Otherwise it returns a refusal message
    ''' listing the buyer and Ipono of up to 30 order rows, newest row index first. For example,
    ''' with 45 rows it lists indexes 44 down to 15. If reading fails, the exception text is
    ''' returned instead, which also blocks the delete.
    ''' </summary>
    Function IdStyleList() As String
        Dim Intcount As Integer
        Dim datarow As DataRow
        Dim Intaccesslevel As Long
        Try
            If UserDs.Tables.Count < 2 Then
                IdStyleList = ""
                Exit Function
            End If
            IdStyleList = Trim(txtUserName.Text) & ", Involved In Following Orders,Can't be Delete"
            IdStyleList = IdStyleList + vbCrLf + vbCrLf
            Intcount = 0
            For Intaccesslevel = UserDs.Tables(1).Rows.Count - 1 To 0 Step -1
                ' Caps the message at 30 lines so the message box stays readable.
                If Intcount = 30 Then Exit For
                datarow = UserDs.Tables(1).Rows(Intaccesslevel)
                IdStyleList = IdStyleList + "Buyer : " & Trim(datarow.Item("Buyer")) & " Ipono :" _
                              & Val(datarow.Item("Ipono")) & vbCrLf
                datarow = Nothing
                Intcount += 1
            Next
        Catch ex As Exception
            IdStyleList = ex.Message
        End Try
    End Function


    Private Sub txtUsercode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUsercode.KeyDown
        ' Enter or F2 in the code box runs the same search as the toolbar Search button, including
        ' the toolbar update and the delete check.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            If UsersHelp() = True Then
                Call ToolbarWhenEditOrDelete(tbrGeneral)
                If Check4Del("MstvUser", Val(txtUsercode.Tag)) = True Then tbrGeneral.Buttons(2).Visible = False
            End If
        End If
    End Sub

    Private Sub TxtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPassword.TextChanged

    End Sub

    Private Sub rdoAdvNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAdvNo.CheckedChanged

    End Sub


    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click

    End Sub

    Private Sub PnlAdvoptions_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlAdvoptions.Paint

    End Sub

    Private Sub txtDept_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDept.TextChanged

    End Sub


    Private Sub txtDesg_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDesg.TextChanged

    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbinausr.CheckedChanged


    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub

    Private Sub txtUserName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserName.TextChanged


    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click

    End Sub

    ''' <summary>
    ''' Label clicks reuse the key handler with a synthetic F2.
    ''' </summary>
    Private Sub lblDepartment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDepartment.Click
        Dim KeyEventArgs As New KeyEventArgs(Keys.F2)
        Call txtDept_KeyDown(sender, KeyEventArgs)
    End Sub
    Private Sub txtDept_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDept.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then DepartmentHelp()
    End Sub

    ''' <summary>
    ''' Opens the department search, with the typed text as filter, only when no department id is
    ''' set yet. On a pick it stores the description as text and the id in the Tag.
    ''' </summary>
    Private Sub DepartmentHelp()

        Dim clsSearch As New clsGblSearch
        Dim strstType As New clsGblSearch.structDepartment
        Dim strPrevCriteria As String
        If Val(txtDept.Tag) = 0 Then
            strstType = clsSearch.DepartmentMasterHelp(txtDept.Text, "Department Help", "")
            If strstType.Ret = True Then
                txtDept.Text = Trim(strstType.Description)
                txtDept.Tag = Val(strstType.DeptId)
            End If
        End If

    End Sub

    Private Sub lblDesignation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDesignation.Click
        Dim KeyEventArgs As New KeyEventArgs(Keys.F2)
        Call txtDesg_KeyDown(sender, KeyEventArgs)
    End Sub
    Private Sub txtDesg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDesg.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then DesignationHelp()
    End Sub

    ''' <summary>
    ''' Works like DepartmentHelp for designation. The id stored here also decides in Valid_Save
    ''' whether a mail password is needed.
    ''' </summary>
    Private Sub DesignationHelp()

        Dim clsSearch As New clsGblSearch
        Dim strstType As New clsGblSearch.structDesignation
        Dim strPrevCriteria As String
        If Val(txtDesg.Tag) = 0 Then
            strstType = clsSearch.DesignationMasterHelp(txtDesg.Text, "Designation Help", "")
            If strstType.Ret = True Then
                txtDesg.Text = Trim(strstType.Description)
                txtDesg.Tag = Val(strstType.DesgId)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Clearing the text resets the id so the search can run again and Valid_Save sees no
    ''' designation.
    ''' </summary>
    Private Sub txtDesg_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDesg.KeyUp
        If Len(txtDesg.Text) = 0 Then
            txtDesg.Tag = ""
        End If
    End Sub
    Private Sub txtDept_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDept.KeyUp
        If Len(txtDept.Text) = 0 Then
            txtDept.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Keeps the LC mail box and label usable only while the option is ticked, matching the rule
    ''' Valid_Save enforces.
    ''' </summary>
    Private Sub ChkLCRequstMail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkLCRequstMail.CheckedChanged
        If ChkLCRequstMail.Checked Then
            txtLCRMail.Enabled = True
            lblLCRMail.Enabled = True
        Else
            txtLCRMail.Enabled = False
            lblLCRMail.Enabled = False
        End If

    End Sub
    Private Sub lblLCRMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLCRMail.Click
        Dim KeyEventArgs As New KeyEventArgs(Keys.F2)
        Call txtLCRMail_KeyDown(sender, KeyEventArgs)
    End Sub
    ''' <summary>
    ''' Same pick-once rule as the supervisor boxes: search only while the Tag is empty, active
    ''' users only, id kept in the Tag.
    ''' </summary>
    Private Sub txtLCRMail_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLCRMail.KeyDown
        If Val(txtLCRMail.Tag) > 0.0# Then
        Else
            If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then

                Dim clsSearch As New clsGblSearch
                Dim strucSearch As New clsGblSearch.UsersType
                strucSearch = clsSearch.UsersHelp(Trim(txtLCRMail.Text), 1, "Y", "Users Help")
                With strucSearch
                    If .Ret = True Then
                        txtLCRMail.Text = .UserName
                        txtLCRMail.Tag = .userid
                    End If
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Emptying the box frees it for a new search; while ChkLCRequstMail is ticked, Valid_Save then
    ''' requires a new pick.
    ''' </summary>
    Private Sub txtLCRMail_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLCRMail.KeyUp
        If Len(txtLCRMail.Text) = 0 Then
            txtLCRMail.Tag = ""
        End If
    End Sub
End Class
