' Maintains department master records through a one-field form. The user can add a description, or
' pick an existing department from a search dialog and then edit or delete it. The toolbar handler
' sets OpType to New, Edit or Delete. Save then packs the description, the department id kept in
' txtDescription.Tag and that OpType into a one-row DataSet and sends it as XML to a remote
' service. The Tag is the form's selection state: zero or empty means no department is loaded, and
' both the lookup and validation depend on that.
#Region " Imports "

Imports System.Data.SqlClient

#End Region

Public Class FrmDepartmetMst

#Region "Variables"

    'Variables
    Dim OpType As String
    Dim HelpColor As System.Drawing.Color = System.Drawing.Color.FromArgb(247, 254, 214)
    Dim CountryIds As String = String.Empty
    ''' <summary>
    ''' Both are rebuilt at the start of each Save, so a new table never keeps columns or rows from
    ''' an earlier call.
    ''' </summary>
    Dim dsDepartmetMst As New DataSet("dstblDepartmentMst")
    Dim dtDepartmetMst As New DataTable("dttblDepartmentMst")
    Dim DrdtDepartmetMst() As DataRow
    Dim InitialDir As String = "C:\"

#End Region

#Region "Toolbar Clicks"

    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick

        ' Dispatch is on the button's Tag string, so a button whose Tag matches no case does
        ' nothing.
        Select Case e.Button.Tag
            'Add New Record

            Case "Add"

                Call Init()
                'represents that the form is ready to add
                OpType = "New"
                ' disableControls sets Enabled to its argument, so True here makes the fields
                ' editable.
                disableControls(True)
                Call ToolbarWhenAdd(tbrGeneral)
                txtDescription.Focus()

            ' Edit keeps the current text and Tag, so it depends on a department already chosen
            ' through the lookup; SaveValidation rejects it when Tag is below 1.
            Case "Edit"

                'Edit the Department
                OpType = "Edit"
                disableControls(True)
                Call ToolbarWhenAdd(tbrGeneral)
                txtDescription.Focus()

            Case "Delete"

                If MsgBox("Do You want to Delete(Y/N)?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Exit Sub

                End If

                ' Delete goes straight to Save without a toolbar change, and validation there
                ' demands a loaded id.
                OpType = "Delete"
                Save()
                disableControls(True)
                txtDescription.Focus()

            Case "Exit"

                If MsgBox("Do You want to Exit(Y/N)?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Exit Sub
                End If

                Me.Close()
                txtDescription.Focus()

            Case "Help"

                Call DepartmentHelp()

            Case "Save"

                Call Save()
                txtDescription.Focus()

            Case "Mode"

                If MsgBox("Do You want to ignore Changes(Y/N)?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Exit Sub
                End If

                ' Clearing the fields and Tag throws away unsaved edits and leaves no department
                ' selected.
                Call Init()
                Call ToolbarWhenLoad(tbrGeneral)
                enablePrintButton()
                txtDescription.Focus()

            Case "Print"
                If MsgBox("Do You want to Print(Y/N)?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    txtDescription.Focus()
                    Exit Sub
                End If
                Call PrintSalesCountries()

        End Select
    End Sub

#End Region

#Region "Buttons Clicks"

    'Show Help Form
    Private Sub DepartmentHelp()

        ' The lookup is blocked while adding, so a new record cannot pick up an existing id.
        If OpType = "New" Then
            Exit Sub
        End If

        Dim HelpObj As New clsGblSearch
        Dim Help As clsGblSearch.structDepartment

        ' The search only opens while no department is loaded; once Tag holds an id, Enter or F2
        ' does nothing until Init clears it.
        If Val(txtDescription.Tag) = 0 Then

            Help = HelpObj.DepartmentMasterHelp(txtDescription.Text, "Department Help", "")
            If Help.Ret = True Then

                txtDescription.Text = Trim(Help.Description)
                txtDescription.Tag = Val(Help.DeptId)

                ToolbarWhenEditOrDelete(tbrGeneral)
                ' After a pick the fields stay locked until Edit is clicked.
                disableControls(False)

                enablePrintButton()

            End If

        End If

    End Sub

#End Region

#Region " Functions "

    Private Sub enablePrintButton()

        ' Button indexes start at zero, so Item(9) is the tenth button; with exactly nine buttons
        ' the method returns first.
        If tbrGeneral.Buttons.Count = 9 Then
            Exit Sub
        End If

        ' The tenth button is shown only when its Tag is non-empty.
        If Len(tbrGeneral.Buttons.Item(9).Tag) > 0 Then
            tbrGeneral.Buttons.Item(9).Visible = True
        End If

    End Sub

    Private Sub Init()
        'Reinit the Controls 

        OpType = ""
        txtDescription.Text = ""
        ' An empty Tag makes Val return 0, which every other method reads as no department
        ' selected.
        txtDescription.Tag = ""
        chkActive.Checked = True

        disableControls(True)
        txtDescription.Focus()

    End Sub

    Private Sub disableControls(ByVal TrueFales As Boolean)
        txtDescription.Enabled = TrueFales
        chkActive.Enabled = TrueFales
    End Sub

    Private Sub Save()

        Dim objws As New WovenServ.WovenService

        'Save the Department

        dsDepartmetMst = New DataSet("dstblDepartmentMst")
        dtDepartmetMst = New DataTable("dttblDepartmentMst")

        ' Validation runs after the tables are reset, so a rejected save still leaves fresh, empty
        ' objects.
        If Not SaveValidation() Then
            Exit Sub
        End If

        Try

            With dtDepartmetMst

                .Columns.Add("Dept_id", System.Type.GetType("System.Int64"))
                .Columns.Add("Description", System.Type.GetType("System.String"))
                .Columns.Add("Optype", System.Type.GetType("System.String"))

            End With

            Dim NewRow As DataRow

            NewRow = dtDepartmetMst.NewRow()

            ' For New the Tag is empty and Val gives 0; for Edit or Delete it is the id from the
            ' lookup, for example Tag "12" sends 12.
            NewRow.Item("Dept_id") = Val(txtDescription.Tag)
            NewRow.Item("Description") = Trim(txtDescription.Text)
            NewRow.Item("Optype") = OpType

            dtDepartmetMst.Rows.Add(NewRow)

            dsDepartmetMst.Tables.Add(dtDepartmetMst)

            Dim Ret As String = objws.SaveDepartment _
                                (GetXMLDoc(dsDepartmetMst))
            objws = Nothing

            ' InStr with compare 0 is a binary, case-sensitive match, so only the exact text
            ' "Error" counts.
            If InStr(Ret, "Error", 0) > 0 Then
                MsgBox(Ret, MsgBoxStyle.Critical, Me.Text)
                dtDepartmetMst = Nothing
                dsDepartmetMst = Nothing
            ElseIf Val(Ret) <> 0 Or Ret = "" Then
                If OpType = "New" Then
                    MsgBox("Record saved successfully ", MsgBoxStyle.Information, Me.Text)
                    dtDepartmetMst = Nothing
                    dsDepartmetMst = Nothing
                    Call Init()
                    Call ToolbarWhenLoad(tbrGeneral)
                ElseIf OpType = "Edit" Then
                    MsgBox("Record Updated successfully ", MsgBoxStyle.Information, Me.Text)
                    dtDepartmetMst = Nothing
                    dsDepartmetMst = Nothing
                    Call Init()
                    Call ToolbarWhenLoad(tbrGeneral)
                ElseIf OpType = "Delete" Then
                    MsgBox("Record Deleted successfully ", MsgBoxStyle.Information, Me.Text)
                    dtDepartmetMst = Nothing
                    dsDepartmetMst = Nothing
                    Call Init()
                    Call ToolbarWhenLoad(tbrGeneral)
                End If
                enablePrintButton()
            Else
                MsgBox(Ret, MsgBoxStyle.Critical, Me.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)

        End Try

    End Sub

#End Region

#Region "Control Events"

    Private Sub lnkSalesCountryHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkSalesCountryHelp.Click
        Call DepartmentHelp()
    End Sub

    Private Sub txtSalesCountryHelp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDescription.KeyDown
        ' Enter and F2 both open the department search from the description box.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Call DepartmentHelp()
        End If
    End Sub

    Private Function SaveValidation() As Boolean

        ' Rejects an empty description in every mode, and an Edit with no loaded id.
        If (OpType = "Edit" And Val(txtDescription.Tag) < 1) Or Trim(txtDescription.Text) = "" Then
            MsgBox("Please Enter the Department", MsgBoxStyle.Critical, Me.Text)
            txtDescription.Focus()
            Exit Function
        ElseIf OpType <> "New" And Val(txtDescription.Tag) < 1 Then
            MsgBox("Please Enter the Department", MsgBoxStyle.Critical, Me.Text)
            txtDescription.Focus()
            Exit Function
        ElseIf OpType = "New" And Trim(txtDescription.Text) = "" Then
            MsgBox("Please Enter the Department", MsgBoxStyle.Critical, Me.Text)
            txtDescription.Focus()
            Exit Function
        End If

        SaveValidation = True

    End Function

    ''' <summary>
    ''' The toolbar is set up before enablePrintButton reads its buttons, and Init then clears the
    ''' fields and enables them.
    ''' </summary>
    Private Sub FrmSalesCountryMstr_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Toolbar Initialisation

        Call ToolbarWhenLoad(tbrGeneral)

        enablePrintButton()
        Call Init()

        txtDescription.Focus()

    End Sub

    Private Sub txtSalesCountryHelp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged

        If Val(txtDescription.Tag) <> 0 Then
        End If

    End Sub

    Private Function PrintSalesCountries()
        Try
            Dim objWS As New WovenServ.WovenService

            Dim objSqlParam As New WovenServ.SqlParameter
            Dim StrCond As String
            Dim sqlPar(0) As WovenServ.SqlParameter

            System.Windows.Forms.Application.DoEvents()

            If Val(txtDescription.Tag) <> 0 Then
                ' With Tag 7 and Active checked this gives "and CountryId = 7 aND Active = 'Y'";
                ' the leading "and" lets the procedure append it to its own filter.
                StrCond = StrCond & "and CountryId = " & Trim(txtDescription.Tag) & " aND Active = " & IIf(chkActive.Checked = True, "'Y'", "'N'")
            Else
                StrCond = "and Active = " & IIf(chkActive.Checked = True, "'Y'", "'N'")
            End If

            With objSqlParam
                .ParameterName = "@STRCOND"
                .DbType = WovenServ.DbType.String
                .Value = StrCond
            End With
            sqlPar(0) = objSqlParam
            Dim rs As String
            ' The fragment travels as the @STRCOND parameter and the result comes back as an XML
            ' string.
            rs = objWS.FillDatasetFromProcedure("spGET_SALES_COUNTRIES", sqlPar).OuterXml

            ' The XML string is turned back into a DataSet; with no tables the user gets a message
            ' and no report opens.
            DS = GetDataSet(rs, "")
            If DS.Tables.Count < 1 Then
                MsgBox("No Record Found", MsgBoxStyle.OkOnly, Me.Text)
                Exit Function
            End If
            ' The data is written as XML under CryXmlPath before the report file is loaded from
            ' the CrystalFiles folder under the startup path.
            DS.WriteXml(CryXmlPath & "\SalesCountriesDetails.xml")

            Dim crRptdoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim frm As New frmCryReport
            crRptdoc.Load(Application.StartupPath & "\CrystalFiles\rptSalesCountries.rpt")
            crRptdoc.SetParameterValue("CompanyName", Trim(gblCompDet.Company))
            frm.crv.ReportSource = crRptdoc
            frm.Show()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Puts focus back in the description box each time the form is activated.
    ''' </summary>
    Private Sub FrmSalesCountryMstr_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtDescription.Focus()
    End Sub


#End Region

End Class
