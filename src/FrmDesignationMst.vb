''' <summary>
''' The form maintains designation records, each made of a description and a manager Y/N flag, and
''' can print a report. Toolbar buttons set the mode kept in OpType, and a lookup opened by Enter,
''' F2 or the link fills the text box and stores the chosen id in its Tag. Edit and Delete depend on
''' that lookup having run first, because Save sends the Tag value as the record id. Save validates
''' the input, builds a one-row DataSet and sends it as XML to the web service. The reply string
''' then decides between an error message and a success message followed by a full reset.
''' </summary>
Public Class FrmDesignationMst
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds "New", "Edit", "Delete" or "" after Init; the lookup, validation and Save all branch
    ''' on it.
    ''' </summary>
    Dim OpType As String
    Dim HelpColor As Color = Color.FromArgb(247, 254, 214)
    Dim Desgds As String = String.Empty

    ''' <summary>
    ''' Both are replaced at the start of every Save, so these initial instances and their names
    ''' never reach the service.
    ''' </summary>
    Dim dsDesgMst As New DataSet("dstblGlobalBudget")
    Dim dtDesgMst As New DataTable("dttblGlobalBudget")
    Dim DrdtDesgMst() As DataRow

    Dim InitialDir As String = "C:\"

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' Branches on each button's Tag string; a button whose tag matches no case does nothing.
        Select Case e.Button.Tag
            Case "Add"
                Init()
                OpType = "New"
                disableControls(True)
                Call ToolbarWhenAdd(tbrGeneral)
                Call txtDescription.Focus()

            Case "Edit"
                ' Edit keeps the current fields, so it only passes validation after a lookup has
                ' put an id of 1 or more in the Tag.
                OpType = "Edit"
                disableControls(True)
                Call ToolbarWhenAdd(tbrGeneral)
                Call txtDescription.Focus()
            Case "Delete"
                If MsgBox("Do You want to Delete(Y/N)?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Exit Sub
                Else
                    ' Delete saves at once, sending whatever id the Tag currently holds.
                    OpType = "Delete"
                    Save()
                    disableControls(True)
                    Call txtDescription.Focus()
                End If
            Case "Exit"
                If MsgBox("Do You want to Exit(Y/N)?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Exit Sub 'Do not Exit
                Else
                    Me.Close()
                    Call txtDescription.Focus()
                End If
            Case "Help"
                Call DesignationHelp()
            Case "Save"
                Save()
                Call txtDescription.Focus()
            Case "Mode"
                If MsgBox("Do You want to ignore Changes(Y/N)?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Exit Sub
                Else
                    ' Init discards the pending work by clearing the mode, text, Tag and checkbox.
                    Init()
                    Call ToolbarWhenLoad(tbrGeneral)
                    Call enablePrintButton()
                    Call txtDescription.Focus()
                End If
            Case "Print"
                If MsgBox("Do You want to Print(Y/N)?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Call txtDescription.Focus()
                    Exit Sub 'Do not Exit
                Else
                    Call PrintSalesCountries()
                    Exit Sub
                End If
        End Select
    End Sub

    Private Sub DesignationHelp()

        ' Blocked while adding, so a new record cannot pick up an existing id.
        If OpType = "New" Then Exit Sub

        Dim hlp As New clsGblSearch
        Dim strSalesCountryid As New clsGblSearch.structDesignation

        ' The search opens only while no record is loaded; Val("") is 0. Once an id is stored,
        ' Enter or F2 does nothing until Init clears the Tag.
        If Val(txtDescription.Tag) = 0 Then
            strSalesCountryid = hlp.DesignationMasterHelp(txtDescription.Text, "Designation Help", "")
            If strSalesCountryid.Ret = True Then
                txtDescription.Text = Trim(strSalesCountryid.Description)
                txtDescription.Tag = Val(strSalesCountryid.DesgId)
                If Trim(strSalesCountryid.ManagFlag) = "Y" Then
                    chkManager.Checked = True
                Else
                    chkManager.Checked = False
                End If
                Call ToolbarWhenEditOrDelete(tbrGeneral)
                ' After a pick, the fields stay locked until Edit re-enables them.
                disableControls(False)
                Call enablePrintButton()
            End If
            Exit Sub
        Else
            Exit Sub
        End If
    End Sub

    Private Sub enablePrintButton()
        ' Index 9 is the tenth button, which does not exist when the toolbar holds exactly nine.
        If tbrGeneral.Buttons.Count = 9 Then Exit Sub

        ' The print button is shown only when its tag is non-empty.
        If Len(tbrGeneral.Buttons(9).Tag) > 0 Then
            tbrGeneral.Buttons(9).Visible = True
        End If
    End Sub
    Private Sub Init()

        OpType = ""
        txtDescription.Text = ""
        ' Clearing the Tag makes Val return 0, which reopens the lookup and makes a New save send
        ' id 0.
        txtDescription.Tag = ""
        chkManager.Checked = False
        disableControls(True)
        txtDescription.Focus()

    End Sub

    Private Sub disableControls(ByVal TrueFales As Boolean)

        txtDescription.Enabled = TrueFales
        chkManager.Enabled = TrueFales

    End Sub

    Private Sub Save()
        Dim objWovenSrv As New WovenServ.WovenService
        ' Fresh objects on every call matter: adding the same column names to an existing table
        ' would throw, and a successful save also sets these fields to Nothing.
        dsDesgMst = New DataSet("dstblDesignationMst")
        dtDesgMst = New DataTable("dttblDesignationMst")
        Dim dr As DataRow

        If Not SaveValidation() Then Exit Sub

        Try

            With dtDesgMst
                .Columns.Add("Desg_id", Type.GetType("System.Int64"))
                .Columns.Add("Description", Type.GetType("System.String"))
                .Columns.Add("ManagFlag", Type.GetType("System.String"))
                .Columns.Add("Optype", Type.GetType("System.String"))
            End With
            dr = dtDesgMst.NewRow

            ' For a new record the Tag is "", so Desg_id is sent as 0.
            dr("Desg_id") = Val(txtDescription.Tag)
            dr("Description") = Trim(txtDescription.Text)
            If chkManager.Checked = True Then
                dr("ManagFlag") = "Y"
            Else
                dr("ManagFlag") = "N"
            End If

            dr("Optype") = OpType
            dtDesgMst.Rows.Add(dr)
            dsDesgMst.Tables.Add(dtDesgMst)

            ' The reply is tested in this order: text containing "Error" fails; a non-zero number
            ' or an empty string succeeds; anything else, such as "0", is shown as an error and
            ' the form is left as it was.
            Dim RetStr As String = objWovenSrv.SaveDesgination(GetXMLDoc(dsDesgMst))
            objWovenSrv = Nothing
            If InStr(RetStr, "Error") > 0 Then
                MsgBox(RetStr, MsgBoxStyle.Critical, Me.Text)
                dtDesgMst = Nothing
                dsDesgMst = Nothing
                Exit Sub
            ElseIf Val(RetStr) <> 0 Or RetStr = "" Then
                If OpType = "New" Then
                    MsgBox("Record saved successfully ", MsgBoxStyle.Information, Me.Text)
                    dtDesgMst = Nothing
                    dsDesgMst = Nothing
                    Init()
                    Call ToolbarWhenLoad(tbrGeneral)
                ElseIf OpType = "Edit" Then
                    MsgBox("Record Updated successfully ", MsgBoxStyle.Information, Me.Text)
                    dtDesgMst = Nothing
                    dsDesgMst = Nothing
                    Init()
                    Call ToolbarWhenLoad(tbrGeneral)
                ElseIf OpType = "Delete" Then
                    MsgBox("Record Deleted successfully ", MsgBoxStyle.Information, Me.Text)
                    dtDesgMst = Nothing
                    dsDesgMst = Nothing
                    Init()
                    Call ToolbarWhenLoad(tbrGeneral)
                End If
                Call enablePrintButton()

                'Save Completed
            Else
                MsgBox(RetStr, MsgBoxStyle.Critical, Me.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub lnkSalesCountryHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkSalesCountryHelp.Click
        Call DesignationHelp()
    End Sub

    Private Sub txtSalesCountryHelp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDescription.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Call DesignationHelp()
        End If
    End Sub

    Private Function SaveValidation() As Boolean
        ' In VB And binds tighter than Or, so this rejects a blank description in every mode,
        ' Delete included, as well as an Edit with no looked-up id.
        If OpType = "Edit" And Val(txtDescription.Tag) < 1 Or Trim(txtDescription.Text) = "" Then
            MsgBox("Please Enter the Designation", MsgBoxStyle.Critical, Me.Text)
            txtDescription.Focus()
            Exit Function
        End If

        ' Any mode other than New, including a blank mode, needs an id of at least 1.
        If OpType <> "New" And Val(txtDescription.Tag) < 1 Then
            MsgBox("Please Enter the Designation", MsgBoxStyle.Critical, Me.Text)
            txtDescription.Focus()
            Exit Function
        End If

        If OpType = "New" And Trim(txtDescription.Text) = "" Then
            MsgBox("Please Enter the Designation", MsgBoxStyle.Critical, Me.Text)
            txtDescription.Focus()
            Exit Function
        End If

        ' Every early Exit Function leaves the Boolean default, False, which makes Save stop
        ' before building anything.
        SaveValidation = True

    End Function

    Private Sub FrmSalesCountryMstr_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The toolbar is put in its load state before Init clears the fields and mode.
        ToolbarWhenLoad(tbrGeneral)
        Call enablePrintButton()
        Init()
        txtDescription.Focus()
    End Sub

    Private Sub txtSalesCountryHelp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        If Val(txtDescription.Tag) <> 0 Then
        End If
    End Sub

    Private Function PrintSalesCountries()
        Try

            Dim objWoven As New WovenServ.WovenService
            Dim objParam As New WovenServ.SqlParameter
            Dim StrCondition As String
            Dim retstr As String
            Dim arrParams(0) As WovenServ.SqlParameter

            Application.DoEvents()

            ' The condition begins with "and" and travels as one string parameter. Example: Tag 5
            ' with the box checked gives "and CountryId = 5 aND Active = 'Y'"; with no id only the
            ' Active test is sent.
            If Val(txtDescription.Tag) <> 0 Then
                StrCondition = StrCondition & "and CountryId = " & Trim(txtDescription.Tag) & " aND Active = " & IIf(chkManager.Checked, "'Y'", "'N'")
            Else
                StrCondition = "and Active = " & IIf(chkManager.Checked, "'Y'", "'N'")
            End If
            objParam.ParameterName = "@STRCOND"
            objParam.DbType = WovenServ.DbType.String
            objParam.Value = StrCondition
            arrParams(0) = objParam
            ' The procedure result comes back as XML through OuterXml and is turned into a DataSet
            ' by GetDataSet.
            retstr = objWoven.FillDatasetFromProcedure("spGET_SALES_COUNTRIES", arrParams).OuterXml
            DS = GetDataSet(retstr, "")

            ' "No Record Found" appears only when the result has no tables at all; a table with no
            ' rows still goes on to the report.
            If DS.Tables.Count < 1 Then
                MsgBox("No Record Found", , Me.Text)
                Exit Function
            End If


            ' The data is written as XML under CryXmlPath before the report file is loaded from
            ' CrystalFiles under the startup path and given the CompanyName parameter.
            DS.WriteXml(CryXmlPath & "\SalesCountriesDetails.xml")
            Dim newReport As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim rptView As New frmCryReport
            newReport.Load(Application.StartupPath & "\CrystalFiles\rptSalesCountries.rpt")
            newReport.SetParameterValue("CompanyName", Trim(gblCompDet.Company))
            rptView.crv.ReportSource = newReport
            rptView.Show()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    Private Sub FrmSalesCountryMstr_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Returns focus to the description box each time the form is activated.
        txtDescription.Focus()
    End Sub

End Class
