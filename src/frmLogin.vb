Imports Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' Login form. The constructor fills the company and unit lists from the supplied DataSet. Typing a
''' user code finds the user's row and keeps the user's id and stored password in control Tags. The
''' Login button checks the entered password against that stored value, publishes the company, unit
''' and user into globals and the registry, marks the user logged in and opens the main form.
''' ValidateLicence and CheckForLicense check a licence key and end the process when a check fails.
''' </summary>
Public Class frmLogin
    ''' <summary>
    ''' Tables are read by position. Table 0 holds companies, table 1 is renamed tblUserMst, table 2
    ''' supplies CurDt, table 5 holds company addresses and table 7 holds units. The order of the
    ''' caller's tables must match these positions.
    ''' </summary>
    Friend ds As DataSet
    Private BlnPatDept As Boolean
    Private blnSampleDept As Boolean
    Private blnBuyerlog As Boolean
    Private logcount As Integer
    Private StrCurrDate As String
    Private strMACAdd As String
    ''' <summary>
    ''' Shared main form. LoadMain replaces it with a new frmMain on every call.
    ''' </summary>
    Public Shared FMain As New frmMain
    Dim wObjMac As New WovenServ.WovenService
    Private MD As String
    Private d As Integer
    Private LicDate As String
    ''' <summary>
    ''' Keeps the DataSet before calling RetComUser, because RetComUser reads ds straight away to
    ''' fill the combo boxes.
    ''' </summary>
    Public Sub New(ByVal tDS As DataSet)

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        ds = tDS
        RetComUser()
        Timer1.Start()

    End Sub

    ''' <summary>
    ''' Designer constructor. It leaves ds as Nothing and does not call RetComUser, so the company
    ''' and unit lists stay empty.
    ''' </summary>
    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' User count taken from table 1 of the Authentication result in CheckForLicense.
    ''' ValidateLicence compares it with the licensed user limit.
    ''' </summary>
    Dim UsersCnt As Integer
    ''' <summary>
    ''' The checks run in order and stop at the first failure. txtUserCode.Tag holds the UserId and
    ''' txtPassword.Tag holds the stored password; ChkUserCode fills both, and they stay empty until
    ''' a user code matches.
    ''' </summary>
    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLogin.Click
        Dim drr() As DataRow
        If Loggedin Then Exit Sub
        If Len(Trim(txtUserCode.Tag)) = 0 Then
            MsgBox("Please Enter User Code ....", MsgBoxStyle.Critical, Me.Text)
            txtUserCode.Focus()
            Exit Sub
        ElseIf Len(Trim(txtPassword.Text)) = 0 Then
            MsgBox("Please Enter Password....", MsgBoxStyle.Critical, Me.Text)
            txtPassword.Focus()
            Exit Sub
        ElseIf CmbCompany.SelectedIndex < 0 Then
            MsgBox("Please Select Company", MsgBoxStyle.Information, Me.Text)
            CmbCompany.Focus()
            Exit Sub
        ElseIf UCase(Trim(txtPassword.Tag)) = "" Then
            MsgBox("Please Enter User Code Correctly....", MsgBoxStyle.Critical, Me.Text)
            txtUserCode.Focus()
            Return
        ElseIf Trim(txtPassword.Text) = Trim(txtPassword.Tag) Then

        Else
            MsgBox("Invalid Password...,Try again", MsgBoxStyle.Critical, Me.Text)
            txtPassword.Focus()
            Exit Sub
        End If
        ' The button is disabled and Loggedin is set before the slow work. A second Enter from the
        ' combo key handlers then hits the Loggedin guard at the top and does nothing.
        BtnLogin.Enabled = False
        Loggedin = True


        gblCompDet.Company = UCase(Trim(CmbCompany.Text))
        gblCompDet.CompanyId = GetItemData(CmbCompany, CmbCompany.SelectedIndex)
        gblCompId = gblCompDet.CompanyId
        Try
            ' When the company has no address row, the previous address values stay. Any error,
            ' such as a missing table or column, is ignored so that login still continues.
            drr = ds.Tables(5).Select("Companyid='" & Val(gblCompDet.CompanyId) & "'")
            If drr.Length > 0 Then
                gblCompDet.Addr1 = drr(0).Item("Addr1")
                gblCompDet.Addr2 = drr(0).Item("Addr2")
                gblCompDet.City = drr(0).Item("City")
                gblCompDet.State = drr(0).Item("State")
                gblCompDet.Country = drr(0).Item("Country")
            End If
        Catch ex As Exception
        End Try

        ' The company id is saved so that RetComUser preselects the same company next time.
        SaveSetting(Application.ProductName, "DefaultCo", "Name", CStr(gblCompDet.CompanyId))
        ' Both list suffixes built in RetComUser, "-[Co..]" and "-[Unit]", are exactly 7
        ' characters long, so cutting 7 leaves the unit name. For example, "mill-[Unit]" becomes
        ' "MILL".
        gblUnitDet.UnitName = Strings.Left(UCase(Trim(cboUnit.Text)), Len(UCase(Trim(cboUnit.Text))) - 7)
        gblUnitDet.TypeId = GetItemData(cboUnit, cboUnit.SelectedIndex)
        ' Reads the Type column by row index. This relies on cboUnit items having been added in
        ' the same order as the rows of table 7.
        gblUnitDet.Type = ds.Tables(7).Rows(cboUnit.SelectedIndex).Item("Type")
        SaveSetting(Application.ProductName, "DefaultUnit", "Name", CStr(gblUnitDet.TypeId))

        ' Stores the startup folder under the fixed "Target" key rather than under the product
        ' name.
        SaveSetting("Target", "Target-OM", "FilePath", Application.StartupPath)
        gblApplicationPath = Application.StartupPath

        gblUserId = Val(txtUserCode.Tag)
        gblUserName = UCase(Trim(txtUserName.Text))

        ' Must run after gblUserId, gblUserName and the company id are set, because LoginUserXml
        ' writes those values to the file.
        LoginUserXml()
        With gblStruct
            .YarnReq = True
            .TrimCode = "TRIM"
            .YarnCode = "YARN"
            .FabCode = "FAB"
        End With
        gblUserDet.intUserId = Val(txtUserCode.Tag)


        ' Marks the user as logged in, with a timestamp such as "Jan 05 - 24 09:30". The licence
        ' failure paths reset Logged to 0 for the same UserID.
        SplashScreen.Obj.ExecuteQuery("Update tblUserMst Set Logged = 1 ,LogTime = '" & Format(Now, "MMM dd - yy hh:mm") & "'  Where UserID = " & gblUserDet.intUserId.ToString)
        Call RetUser(Val(gblUserDet.intUserId))
        Call RetParmeter(0)
        Application.DoEvents()
        LoadMain()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Checks a 25-character key. Five key characters form a site key, and four separate tests
    ''' follow. Every failed test resets the user's Logged flag, shows a message and ends the whole
    ''' process with End. A key that passes simply returns. Character 19 then selects which limits
    ''' apply.
    ''' </summary>
    Public Function ValidateLicence(ByVal KEY As String)
        If KEY.Length <> 25 Then
            MsgBox("Invalid Key !", MsgBoxStyle.Critical, "Verification !")
            Exit Function
        End If
        Dim Sitekey(4) As Char
        Dim Licensekey As Long
        Dim Rev_Str() As Char
        Dim User_Str As String, Fut_Str As String

        Dim ValidationMessage As String

        'Pick Up 5 Digit from KEY to form SiteKey
        Sitekey(0) = KEY.Chars(8)
        ' Site key characters come from key positions 8, 1, 16, 10 and 13, in that order. Position
        ' 10 is used as-is only when the key starts with "1"; otherwise its character code is
        ' lowered by 10.
        Sitekey(1) = KEY.Chars(1)
        If KEY(0) = "1" Then
            Sitekey(3) = KEY.Chars(10)
        Else
            Sitekey(3) = Chr(Asc(KEY.Chars(10)) - 10)
        End If

        Sitekey(2) = KEY.Chars(16)
        Sitekey(4) = KEY.Chars(13)

        'Convert Sitekey to String, for comparison purpose
        Fut_Str = New String(Sitekey)

        ValidationMessage = "To " + Fut_Str + vbLf

        'Verification 2
        '*************************************

        If KEY.Chars(17) <> Chr((Asc(Fut_Str(0)) + Asc(Fut_Str(1)) + Asc(Fut_Str(2)) + _
                        Asc(Fut_Str(3)) + Asc(Fut_Str(4)) + Asc(KEY.Chars(3)) _
                        + Asc(KEY.Chars(4)) + Asc(KEY.Chars(6)) + Asc(KEY.Chars(2)) _
                       + Asc(KEY.Chars(5)) + Asc(KEY.Chars(12)) + Asc(KEY.Chars(19))) Mod 26 + 65) Then
            SplashScreen.Obj.ExecuteQuery("Update tblUserMst Set Logged = 0 ,LogTime = '" & Format(Now, "MMM dd - yy hh:mm") & "'  Where UserID = " & gblUserDet.intUserId.ToString)
            MsgBox("Invalid License Key !", MsgBoxStyle.Critical, "Verification!")
            End
        Else
            ValidationMessage = ValidationMessage + "Verification 2 Success" + vbLf
        End If

        'Verification 1
        '*************************************
        Licensekey = (Asc(Fut_Str(0)) - 65) * (Asc(Fut_Str(1)) - 65) * (Asc(Fut_Str(2)) - 65) * (Asc(Fut_Str(3)) - 65) * (Asc(Fut_Str(4)) - 65)
        Rev_Str = Licensekey.ToString.ToCharArray()
        Array.Reverse(Rev_Str)
        User_Str = New String(Rev_Str)
        ' The digits of the product are reversed and reduced to a letter. Continuing the example,
        ' 120 reversed is "021", Val gives 21, and 21 Mod 26 + 65 = 86, which is "V". So character
        ' 18 would have to be "V".
        If KEY.Chars(18) <> Chr(Val(User_Str) Mod 26 + 65) Then
            SplashScreen.Obj.ExecuteQuery("Update tblUserMst Set Logged = 0 ,LogTime = '" & Format(Now, "MMM dd - yy hh:mm") & "'  Where UserID = " & gblUserDet.intUserId.ToString)
            MsgBox("Invalid License Key !", MsgBoxStyle.Critical, "Verification !")
            End
        Else
            ValidationMessage = ValidationMessage + "Verification 1 Success !" + vbLf
        End If

        'Verification Parity Date
        '***************************************************
        If Not (KEY.Chars(20) = KEY.Chars(11) And KEY.Chars(21) = KEY.Chars(14) And KEY.Chars(22) = KEY.Chars(15) And KEY.Chars(23) = KEY.Chars(7) And KEY.Chars(24) = KEY.Chars(9)) Then
            SplashScreen.Obj.ExecuteQuery("Update tblUserMst Set Logged = 0 ,LogTime = '" & Format(Now, "MMM dd - yy hh:mm") & "'  Where UserID = " & gblUserDet.intUserId.ToString)
            MsgBox("Invalid License Key !", MsgBoxStyle.Critical, "Verification !")
            End
        Else
            ValidationMessage = ValidationMessage + "Parity Validation Success !" + vbLf
        End If
        'Verification Constant
        '*******************************
        If KEY.Chars(19) <> "V" And KEY.Chars(19) <> "O" And KEY.Chars(19) <> "J" And KEY.Chars(19) <> "I" Then
            SplashScreen.Obj.ExecuteQuery("Update tblUserMst Set Logged = 0 ,LogTime = '" & Format(Now, "MMM dd - yy hh:mm") & "'  Where UserID = " & gblUserDet.intUserId.ToString)
            MsgBox("Invalid License Key !", MsgBoxStyle.Critical, "Verification !")
            End
        Else
            ValidationMessage = ValidationMessage + "Constant Validation Success !" + vbLf
        End If

        ' "I" returns with no user or day limit. "V" checks both users and days, "O" checks users
        ' only and "J" checks days only.
        If KEY.Chars(19) = "I" Then
            Exit Function
        ElseIf KEY.Chars(19) = "V" Then
            ValidationMessage = ValidationMessage + "Limited Days And Users " + vbLf
        ElseIf KEY.Chars(19) = "O" Then
            ValidationMessage = ValidationMessage + "Limited Users " + vbLf
        ElseIf KEY.Chars(19) = "J" Then
            ValidationMessage = ValidationMessage + "Limited Days " + vbLf
        End If

        'Verification for Unlimited Date And User
        '**************************************************

        If KEY.Chars(19) = "I" Then
        ElseIf KEY.Chars(19) = "V" Then
            'Limited Users And Date
            Dim Trial_User_Count As Integer
            Dim Trial_User_Day_Count As Integer
            Dim temF As Char()
            'User Trail Count

            ReDim temF(6)

            ' Each user-limit digit is a key character's offset from "A" minus that character's
            ' own position. For example, "E" at position 3 gives 69-65-3 = 1. Assigning the string
            ' to a Char keeps its first character, and the six digits are joined and read with
            ' Val.
            temF(0) = CStr(Asc(KEY.Chars(3)) - Asc("A") - 3)
            temF(1) = CStr(Asc(KEY.Chars(4)) - Asc("A") - 4)
            temF(2) = CStr(Asc(KEY.Chars(6)) - Asc("A") - 6)
            temF(3) = CStr(Asc(KEY.Chars(11)) - Asc("A") - 11)
            temF(4) = CStr(Asc(KEY.Chars(14)) - Asc("A") - 14)
            temF(5) = CStr(Asc(KEY.Chars(15)) - Asc("A") - 15)
            Trial_User_Count = Val(New String(temF))
            ' ReDim reallocates the array for the day digits, so no user digits carry over.
            ReDim temF(5)

            ' Ends the program when the counted users exceed the decoded limit. Equal counts pass.
            If UsersCnt > Trial_User_Count Then
                SplashScreen.Obj.ExecuteQuery("Update tblUserMst Set Logged = 0 ,LogTime = '" & Format(Now, "MMM dd - yy hh:mm") & "'  Where UserID = " & gblUserDet.intUserId.ToString)
                MsgBox("Only " & Trial_User_Count.ToString & " User are allowed for your License !", MsgBoxStyle.Exclamation, "Licensing")
                End
            Else
                ValidationMessage = ValidationMessage + "User Limit: " + Trial_User_Count.ToString + vbLf
            End If

            'User Trail Day count
            temF(0) = CStr(Asc(KEY.Chars(2)) - Asc("A") - 12)
            temF(1) = CStr(Asc(KEY.Chars(5)) - Asc("A") - 12)
            temF(2) = CStr(Asc(KEY.Chars(7)) - Asc("A") - 12)
            temF(3) = CStr(Asc(KEY.Chars(9)) - Asc("A") - 12)
            temF(4) = CStr(Asc(KEY.Chars(12)) - Asc("A") - 12)

            Trial_User_Day_Count = Val(New String(temF))

            ' The site-key product computed earlier is compared with the decoded day count. A
            ' larger product ends the program.
            If Licensekey > Trial_User_Day_Count Then
                SplashScreen.Obj.ExecuteQuery("Update tblUserMst Set Logged = 0 ,LogTime = '" & Format(Now, "MMM dd - yy hh:mm") & "'  Where UserID = " & gblUserDet.intUserId.ToString)
                MsgBox("Trial Period Over !", MsgBoxStyle.Exclamation, "Licensing")
                End
            Else
                ValidationMessage = ValidationMessage + "User Days: " + Trial_User_Day_Count.ToString + vbLf
            End If

        ElseIf KEY.Chars(19) = "O" Then
            Dim Trail_User_Count As Integer
            Dim temf() As Char
            'User Trail Count
            ReDim temf(6)

            ' Same user-limit decoding as the "V" branch, from the same six key positions. Here
            ' the limit is added to the message before the check.
            temf(0) = CStr(Asc(KEY.Chars(3)) - Asc("A") - 3)
            temf(1) = CStr(Asc(KEY.Chars(4)) - Asc("A") - 4)
            temf(2) = CStr(Asc(KEY.Chars(6)) - Asc("A") - 6)
            temf(3) = CStr(Asc(KEY.Chars(11)) - Asc("A") - 11)
            temf(4) = CStr(Asc(KEY.Chars(14)) - Asc("A") - 14)
            temf(5) = CStr(Asc(KEY.Chars(15)) - Asc("A") - 15)

            Trail_User_Count = Val(New String(temf))

            ValidationMessage = ValidationMessage + "User Limit: " + Trail_User_Count.ToString + vbLf
            If UsersCnt > Trail_User_Count Then
                SplashScreen.Obj.ExecuteQuery("Update tblUserMst Set Logged = 0 ,LogTime = '" & Format(Now, "MMM dd - yy hh:mm") & "'  Where UserID = " & gblUserDet.intUserId.ToString)
                MsgBox("Only " & Trail_User_Count.ToString + " Users are allowed for your License !", MsgBoxStyle.Exclamation, "Licensing")
                End
            End If
        ElseIf KEY.Chars(19) = "J" Then
            Dim Trail_Day_Count As Integer
            Dim temf() As Char
            'User Trail Day count
            ReDim temf(5)
            ' Same day-count decoding as the "V" branch, from the same five key positions, without
            ' a user check.
            temf(0) = CStr(Asc(KEY.Chars(2)) - Asc("A") - 12)
            temf(1) = CStr(Asc(KEY.Chars(5)) - Asc("A") - 12)
            temf(2) = CStr(Asc(KEY.Chars(7)) - Asc("A") - 12)
            temf(3) = CStr(Asc(KEY.Chars(9)) - Asc("A") - 12)
            temf(4) = CStr(Asc(KEY.Chars(12)) - Asc("A") - 12)
            Trail_Day_Count = Val(New String(temf))

            ValidationMessage = ValidationMessage + "User Days: " + Trail_Day_Count.ToString + vbLf

            If Licensekey > Trail_Day_Count Then
                SplashScreen.Obj.ExecuteQuery("Update tblUserMst Set Logged = 0 ,LogTime = '" & Format(Now, "MMM dd - yy hh:mm") & "'  Where UserID = " & gblUserDet.intUserId.ToString)
                MsgBox("Trial Period Over !", MsgBoxStyle.Exclamation, "Licensing")
                End
            End If
        End If
    End Function
    ''' <summary>
    ''' Fetches the "Authentication" procedure result from the web service and converts its XML into
    ''' a local DataSet, which is separate from the form's ds field. It stores the user count, "ld",
    ''' "safe", the MAC address and, when present, the "Nxt" and "CurDt" values, then passes
    ''' LicenceKey to ValidateLicence. Any error in the inner block resets Logged and ends the
    ''' process.
    ''' </summary>
    Public Function CheckForLicense()
        Try
            Dim Service As New WovenServ.WovenService
            Dim strtemp As String
            Dim ds As DataSet
            Dim xm As Xml.XmlDocument
            Try
                strtemp = Service.FillDatasetFromProcedure("Authentication").OuterXml


                xm = New Xml.XmlDocument
                xm.LoadXml(strtemp)
                ds = cnvtToDs(xm)
                With ds.Tables(0).Rows(0)
                    UsersCnt = ds.Tables(1).Rows(0).Item(0)

                    MD = ds.Tables(0).Rows(0).Item("ld")
                    d = ds.Tables(0).Rows(0).Item("safe")

                    strMACAdd = Trim(ds.Tables(0).Rows(0).Item("MAC"))
                    If ds.Tables(0).Columns.Contains("Nxt") Then
                        LicDate = ds.Tables(0).Rows(0).Item("Nxt")
                        StrCurrDate = Trim(ds.Tables(0).Rows(0).Item("CurDt"))
                    Else
                        ' When the result has no Nxt column, LicDate is set to the string "-1" and
                        ' StrCurrDate is left unchanged.
                        LicDate = -1
                    End If
                End With
                ValidateLicence(ds.Tables(0).Rows(0).Item("LicenceKey"))
            Catch ex As Exception
                SplashScreen.Obj.ExecuteQuery("Update tblUserMst Set Logged = 0 ,LogTime = '" & Format(Now, "MMM dd - yy hh:mm") & "'  Where UserID = " & gblUserDet.intUserId.ToString)
                MsgBox("Authentication Failed !  ", MsgBoxStyle.Exclamation, Me.Text)
                End
                Exit Function
            End Try
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Hide()
        End Try
    End Function
    Private Sub txtUserCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserCode.KeyDown
        ' Looks the code up only while no user id is stored, because Val of an empty Tag is 0.
        ' Once a code has matched, Enter or F2 does nothing more here.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2) And Val(txtUserCode.Tag) = 0 Then
            If ChkUserCode(Trim(txtUserCode.Text)) Then
                txtPassword.ReadOnly = False
                txtPassword.Focus()
            End If
        End If
    End Sub
    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            CmbCompany.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Preselects the company and unit ids saved at the last login, falling back to 1. It fills the
    ''' lists only when table 0 starts with a "Company" column. When the lists are filled but no
    ''' saved id matches, the first entry stays selected.
    ''' </summary>
    Public Sub RetComUser()
        Dim i As Integer
        Try
            Dim comId As Integer
            comId = Val(GetSetting(Application.ProductName, "DefaultCo", "Name", CStr(1)))

            Dim unitId As Integer
            unitId = Val(GetSetting(Application.ProductName, "DefaultUnit", "Name", CStr(1)))
            If ds.Tables.Count <> 0 Then
                If ds.Tables(0).Rows.Count > 0 Then
                    If ds.Tables(0).Columns(0).ColumnName = "Company" Then
                        ds.Tables(0).TableName = "tblCompanyMst"
                        With CmbCompany
                            For i = 0 To ds.Tables(0).Rows.Count - 1
                                .Items.Add(ds.Tables(0).Rows(i).Item("Company"))
                                SetItemData(Me.CmbCompany, i, ds.Tables(0).Rows(i).Item("CompanyId"))
                            Next
                            .SelectedIndex = 0
                            Dim j As Integer
                            For j = 0 To CmbCompany.Items.Count - 1
                                If Val(comId) = Val(GetItemData(CmbCompany, j)) Then
                                    CmbCompany.SelectedIndex = j
                                    Exit For
                                End If
                            Next j
                        End With
                        With cboUnit
                            For i = 0 To ds.Tables(7).Rows.Count - 1
                                ' The suffix added to each unit name is "-[Co.." for type "C" and
                                ' "Unit" otherwise, each followed by "]". btnLogin_Click strips
                                ' this suffix by its fixed length.
                                .Items.Add(ds.Tables(7).Rows(i).Item("unitname") + "-[" + IIf(Trim(ds.Tables(7).Rows(i).Item("Type")) = "C", "Co..", "Unit") & "]")
                                SetItemData(Me.cboUnit, i, ds.Tables(7).Rows(i).Item("typeId"))
                            Next
                            .SelectedIndex = 0
                            Dim j As Integer
                            For j = 0 To .Items.Count - 1
                                If Val(unitId) = Val(GetItemData(cboUnit, j)) Then
                                    .SelectedIndex = j
                                    Exit For
                                End If
                            Next j
                        End With
                        gDate = Trim(ds.Tables(2).Rows(0).Item("CurDt"))
                    End If
                End If
                ' ChkUserCode finds users by the table name "tblUserMst", so this rename must
                ' happen before any lookup. With fewer than 3 tables, the main form opens
                ' directly, skipping the login.
                If ds.Tables.Count >= 3 Then
                    ds.Tables(1).TableName = "tblUserMst"
                Else
                    LoadMain()
                End If
            Else
                LoadMain()
            End If

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Enter runs whichever action frmLogin_Load made available. A disabled Login button means a
    ''' newer executable exists, so Enter runs the update instead.
    ''' </summary>
    Private Sub CmbCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyDown
        If e.KeyCode = Keys.Enter Then
            If BtnLogin.Enabled = True Then
                Dim newEvent As New System.Windows.Forms.KeyEventArgs(Keys.F2)
                Call btnLogin_Click(sender, newEvent)
            Else
                Dim newEvent As New System.Windows.Forms.KeyEventArgs(Keys.Enter)
                Call BtnUpdate_Click(sender, newEvent)
            End If
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        End
    End Sub
    ''' <summary>
    ''' Matches the code against UserCode after trimming and upper-casing both, and stops at the
    ''' first match. On a match it fills the user name, id, password and department into controls
    ''' and flags. It returns False when nothing matches, and also on any error, including a missing
    ''' tblUserMst table.
    ''' </summary>
    Function ChkUserCode(ByVal StrUserCode As String) As Boolean
        Dim i As Integer
        Try
            Dim tblEmptb As DataTable

            ChkUserCode = False
            tblEmptb = ds.Tables("tblUserMst")
            For i = 0 To tblEmptb.Rows.Count - 1
                If UCase(Trim(StrUserCode)) = UCase(Trim(tblEmptb.Rows(i)("UserCode"))) Then
                    txtUserName.Text = Trim(Trim(tblEmptb.Rows(i)("UserName")))
                    txtUserCode.Tag = Val(Trim(tblEmptb.Rows(i)("UserId")))
                    txtPassword.Tag = Trim(Trim(tblEmptb.Rows(i)("Password")))
                    ' The department is kept on lblPassword.Tag, not in a field.
                    lblPassword.Tag = Trim(Trim(tblEmptb.Rows(i)("Dept")))

                    If Trim(Trim(tblEmptb.Rows(i)("PatDept"))) = "Y" Then
                        BlnPatDept = True
                    Else
                        BlnPatDept = False
                    End If
                    If Trim(Trim(tblEmptb.Rows(i)("SampDept"))) = "Y" Then
                        blnSampleDept = True
                    Else
                        blnSampleDept = False
                    End If


                    ChkUserCode = True
                    Exit For
                End If
            Next
            tblEmptb = Nothing
        Catch ex As NullReferenceException
            MsgBox(ex.ToString, MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, Me.Text)
        End Try
    End Function
    Private Sub txtUserCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserCode.KeyUp
        ' Clearing the code field also clears the stored id and password. The Login button then
        ' rejects the attempt until a code matches again.
        If Len(txtUserCode.Text) = 0 Then
            txtUserCode.Tag = ""
            txtUserName.Text = ""
            txtPassword.Tag = ""
            blnSampleDept = False
            BlnPatDept = False
        End If
    End Sub

    Private Sub txtUserCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserCode.LostFocus
        ' Leaving the field repeats the lookup. On a miss it clears all stored user data, so a
        ' stale match cannot be used with a changed code.
        If ChkUserCode(Trim(txtUserCode.Text)) Then
            txtPassword.ReadOnly = False
            txtPassword.Focus()
        Else
            txtUserCode.Tag = ""
            txtUserName.Text = ""
            txtPassword.Tag = ""
            blnSampleDept = False
            BlnPatDept = False
        End If
    End Sub
    ''' <summary>
    ''' Hides the login form and loads the menu names on the main form. It then applies the rights
    ''' returned by LoadUserDetails through Authentication.Filter. When no tables come back, only a
    ''' message is shown, and LoadMain still shows the main form.
    ''' </summary>
    Public Sub AssignUserRights(ByVal m As frmMain)
        Me.Visible = False
        m.LoadMenuNames()
        Dim n As New Authentication
        Dim drr As DataSet = m.LoadUserDetails(gblUserId)
        If drr.Tables.Count > 0 Then
            n.Filter(m, drr, 1, 0)
        Else
            MsgBox("Sorry ! Please Contact Administrator To Get Rights !", MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub
    ''' <summary>
    ''' Builds a new main form titled after the company. When the unit name differs, the title adds
    ''' the unit and its type. For example, company ABC with unit MILL of a type other than "C"
    ''' gives "Target-(ABC/MILL(U))". The user name is appended before the form is shown.
    ''' </summary>
    Public Sub LoadMain()
        Cursor.Current = Cursors.WaitCursor
        FMain = New frmMain
        FMain.Text = "Target-(" & gblCompDet.Company & ")"
        If gblCompDet.Company <> gblUnitDet.UnitName Then
            FMain.Text = "Target-(" & gblCompDet.Company & "/" & gblUnitDet.UnitName & IIf(gblUnitDet.Type = "C", "(Co.)", "(U)") & ")"
        End If
        Application.DoEvents()

        ' Rights must be applied before Show so that the menus are filtered when the form first
        ' appears.
        AssignUserRights(FMain)

        Application.DoEvents()
        Me.Hide()
        Application.DoEvents()
        FMain.Text = FMain.Text + "     " + gblUserName
        FMain.Show()
        Cursor.Current = Cursors.Default
        Application.DoEvents()
    End Sub
    Private Sub cboUnit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboUnit.KeyDown
        If e.KeyCode = Keys.Enter And BtnLogin.Enabled = True Then
            Dim newEvent As New System.Windows.Forms.KeyEventArgs(Keys.F2)
            Call btnLogin_Click(sender, newEvent)
        End If
    End Sub
    ''' <summary>
    ''' Decrypts the stored licence date with SimpleEnryptandDecrypt. It returns True when the
    ''' current date, as a number from DtToYMD, is not later than the decrypted Passw value. A
    ''' decryption or date conversion error resets Logged and ends the process.
    ''' </summary>
    Function ChkLicenceDate(ByVal LicDate As String, ByVal StrCurDate As String) As Boolean
        Try
            Dim CBL As New userpasswlogin
            Dim CLL As userpasswlogin.loginuserType
            Dim strdrcrate As String
            ChkLicenceDate = False
            Try
                CLL = CBL.SimpleEnryptandDecrypt(Trim(LicDate))
                If Val(DtToYMD(CDate(StrCurDate.ToString))) <= Val(CLL.Passw) Then
                    ChkLicenceDate = True
                Else
                    ChkLicenceDate = False
                End If

            Catch ex As Exception
                SplashScreen.Obj.ExecuteQuery("Update tblUserMst Set Logged = 0 ,LogTime = '" & Format(Now, "MMM dd - yy hh:mm") & "'  Where UserID = " & gblUserDet.intUserId.ToString)
                MsgBox("Authentication Failed !  ", MsgBoxStyle.Exclamation, Me.Text)
                End
                Exit Function
            End Try
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Hide()
        End Try
    End Function
    ''' <summary>
    ''' Writes a one-row table holding the user id, user name and company id to LogUId.Xml in the
    ''' startup folder. The file is replaced on each login.
    ''' </summary>
    Private Sub LoginUserXml()
        Try
            Dim ds As New DataSet, dt As DataTable, dr As DataRow
            Dim xm As New System.Xml.XmlDocument
            dt = New DataTable
            With dt
                .Columns.Add("UId", Type.GetType("System.Int64"))
                .Columns.Add("UName", Type.GetType("System.String"))
                .Columns.Add("CId", Type.GetType("System.Int64"))
            End With
            dr = dt.NewRow
            dr.Item("UId") = gblUserId
            dr.Item("UName") = gblUserName
            dr.Item("CId") = gblCompDet.CompanyId
            dt.Rows.Add(dr)
            ds.Tables.Add(dt)
            ds.WriteXml(Application.StartupPath & "\" & "LogUId" & ".Xml")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
        End Try
    End Sub

    Private Sub frmLogin_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        txtUserCode.Focus()
    End Sub

    Private Sub frmLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtUserCode.Focus()
        '*************For Updated Exe find date ******************'
        Dim DateCurrTemp As Date
        Dim DateExecStartup As Date
        Dim objExe As New WovenServ.WovenService
        DateCurrTemp = objExe.GetUpdatedExeDate
        DateExecStartup = FileDateTime(Application.ExecutablePath)
        ' Compares only the date parts of the service's exe date and this executable's file
        ' timestamp. When they differ, Update is offered in place of Login.
        If DateCurrTemp.Date <> DateExecStartup.Date Then
            BtnLogin.Enabled = False
            BtnLogin.Visible = False
            BtnUpdate.Enabled = True
            BtnUpdate.Visible = True
        Else
            BtnLogin.Enabled = True
            BtnLogin.Visible = True
            BtnUpdate.Enabled = False
            BtnUpdate.Visible = False
        End If
    End Sub

    Private Sub BtnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpdate.Click
        ' The Enabled check matters because CmbCompany_KeyDown calls this handler directly, not
        ' through a click. The updater is started before the application exits.
        If BtnUpdate.Enabled = True Then
            System.Diagnostics.Process.Start(Application.StartupPath & "/" & "ASK.UPDATER.exe")

            Application.Exit()
        End If
    End Sub
End Class
