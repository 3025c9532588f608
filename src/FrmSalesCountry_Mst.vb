Imports System.Data.SqlClient
Imports GenCode128
Imports BarcodeLib.Barcode.WinForms
Public Class FrmSalesCountry_Mst
    ''' <summary>
    ''' Holds the mode: "New", "Edit", "Delete", or empty after Init. Save and SaveValidation branch
    ''' on it, and CountryHelp runs lookups only when it is not "New".
    ''' </summary>
    Private OpType As String
    Private HelpColor As Color = Color.FromArgb(247, 254, 214)
    Private CountryIds As String = String.Empty
    ''' <summary>
    ''' Save recreates both at its start, so nothing carries over between saves; after the service
    ''' replies, the reply paths for errors and for success set them to Nothing.
    ''' </summary>
    Private dsCountryMstr As New DataSet("dstblGlobalBudget")
    Private dtCountryMstr As New DataTable("dttblGlobalBudget")
    Private DrdtCountryMstr() As DataRow
    Private InitialDir As String = "C:\"


    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' Dispatches on each button's Tag string; a Tag that matches no case does nothing. Add
        ' calls Init before setting OpType because Init clears OpType back to empty.
        Select Case e.Button.Tag
            Case "Add"
                Init()
                OpType = "New"
                disableControls(True)
                ToolbarWhenAdd(tbrGeneral)
                Me.txtSalesCountryHelp.Focus()
            Case "Edit"
                OpType = "Edit"
                disableControls(True)
                ToolbarWhenAdd(tbrGeneral)
                Me.txtSalesCountryHelp.Focus()
            Case "Delete"
                If MsgBox("Do You want to Delete(Y/N)?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ' Delete saves at once using the country picked through the lookup; SaveValidation
                ' rejects it when the text is blank or the Tag holds no id of 1 or more.
                OpType = "Delete"
                Save()
                disableControls(True)
                Me.txtSalesCountryHelp.Focus()
            Case "Exit"
                If MsgBox("Do You want to Exit(Y/N)?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Me.Close()
                Me.txtSalesCountryHelp.Focus()
            Case "Help"
                CountryHelp()
            Case "Save"
                Save()
                Me.txtSalesCountryHelp.Focus()
            Case "Mode"
                If MsgBox("Do You want to ignore Changes(Y/N)?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ' Discards unsaved input by resetting the fields, then puts the toolbar back in
                ' its load state.
                Init()
                ToolbarWhenLoad(tbrGeneral)
                enablePrintButton()
                Me.txtSalesCountryHelp.Focus()
            Case "Print"
                If MsgBox("Do You want to Print(Y/N)?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Me.txtSalesCountryHelp.Focus()
                    Exit Sub
                End If
                PrintSalesCountries()
        End Select
    End Sub

    Private Sub CountryHelp()
        ' Runs only outside "New" mode and only while no country is selected, because Val of the
        ' Tag must be 0. For example, after Init the Tag is "" and Val gives 0, so the search
        ' opens; once a country with id 12 is picked, the Tag is 12 and further Enter or F2
        ' presses do nothing until Init clears it.
        If OpType <> "New" Then
            Dim objGblSearch As New clsGblSearch
            Dim ReturnCountryId As clsGblSearch.structSalesCountries
            Dim SqlCond As String
            ReturnCountryId = New clsGblSearch.structSalesCountries
            If Val(Me.txtSalesCountryHelp.Tag) = 0 Then
                ' The filter is passed as a fragment starting with "and", with Y or N taken from
                ' the Active checkbox.
                SqlCond = "and Active = '" & IIf(Me.chkActive.Checked, "Y", "N") & "'"
                ReturnCountryId = objGblSearch.SalesCountryMasterHelp(Me.txtSalesCountryHelp.Text, SqlCond, "Sales Country Help", "")
                If ReturnCountryId.Ret = True Then
                    Me.txtSalesCountryHelp.Text = Trim(ReturnCountryId.CountryName)
                    ' The Tag carries the chosen id; Save, SaveValidation and PrintSalesCountries
                    ' all read it through Val. The inputs are then locked so that only Edit,
                    ' Delete or Mode follows.
                    Me.txtSalesCountryHelp.Tag = Val(ReturnCountryId.CountryId)
                    Me.chkActive.Checked = IIf(ReturnCountryId.Active = "Y", True, False)
                    ToolbarWhenEditOrDelete(tbrGeneral)
                    disableControls(False)
                    enablePrintButton()
                End If
            End If
        End If
    End Sub


    Private Sub enablePrintButton()
        ' With exactly nine buttons there is no index 9, so it returns early. Otherwise the tenth
        ' button is made visible only when its Tag is non-empty.
        If tbrGeneral.Buttons.Count = 9 Then Exit Sub
        If Len(tbrGeneral.Buttons(9).Tag) > 0 Then
            tbrGeneral.Buttons(9).Visible = True
        End If
    End Sub


    Private Sub Init()
        ' Returns to the blank state: no mode and no selected id (a Tag of "" reads as 0 through
        ' Val), Active ticked and both inputs enabled.
        OpType = ""
        Me.txtSalesCountryHelp.Text = ""
        Me.txtSalesCountryHelp.Tag = ""
        Me.chkActive.Checked = True
        disableControls(True)
        Me.txtSalesCountryHelp.Focus()
    End Sub

    Private Sub disableControls(ByVal TrueFales As Boolean)
        ' Passing True enables both inputs and False locks them.
        Me.txtSalesCountryHelp.Enabled = TrueFales
        Me.chkActive.Enabled = TrueFales
    End Sub


    ''' <summary>
    ''' Builds a one-row table from the form and sends it to SaveSalesCountry as XML made by
    ''' GetXMLDoc. A reply containing "Error" is shown as critical. An empty reply or one with a
    ''' non-zero numeric value counts as success: the form is reset and the toolbar goes back to its
    ''' load state. Any other reply is also shown as critical, and the current inputs stay as they
    ''' were.
    ''' </summary>
    Private Sub Save()
        Dim objGlobalBudget As WovenServ.WovenService
        Dim Dr As DataRow
        Dim Str As String

        objGlobalBudget = New WovenServ.WovenService
        dsCountryMstr = New DataSet("dstblGlobalBudget")
        dtCountryMstr = New DataTable("dttblGlobalBudget")
        ' Validation runs after the fresh DataSet and DataTable are created, so a rejected save
        ' leaves them empty.
        If SaveValidation() = False Then Exit Sub
        Try

            Dim dt1 As DataTable = dtCountryMstr
            With dt1
                .Columns.Add("CountryId", System.Type.GetType("System.Int64"))
                .Columns.Add("CountryName", System.Type.GetType("System.String"))
                .Columns.Add("Active", System.Type.GetType("System.String"))
                .Columns.Add("CompanyId", System.Type.GetType("System.Int64"))
                .Columns.Add("CreatedBy", System.Type.GetType("System.Int64"))
                .Columns.Add("CreatedOn", System.Type.GetType("System.String"))
                .Columns.Add("ModifiedBy", System.Type.GetType("System.Int64"))
                .Columns.Add("ModifiedOn", System.Type.GetType("System.String"))
                .Columns.Add("Optype", System.Type.GetType("System.String"))
            End With
            ' Clearing dt1 drops only the local alias; the columns stay on dtCountryMstr.
            dt1 = Nothing
            Dr = dtCountryMstr.NewRow()
            ' For a new country the Tag is empty, so the id sent is 0.
            Dr.Item("CountryId") = Val(Me.txtSalesCountryHelp.Tag)
            Dr.Item("CountryName") = Trim(Me.txtSalesCountryHelp.Text)
            Dr.Item("Active") = IIf(Me.chkActive.Checked, "Y", "N")
            Dr.Item("CompanyId") = Val(gblCompDet.CompanyId)
            ' CreatedBy and CreatedOn are filled for every operation. ModifiedBy is 0 for "New"
            ' and the current user otherwise.
            Dr.Item("CreatedBy") = Val(gblUserId)
            Dr.Item("CreatedOn") = DtToYMD(Today)
            If OpType = "New" Then
                Dr.Item("ModifiedBy") = Val(0)
                Dr.Item("ModifiedOn") = DtToYMD(Today)
            Else
                Dr.Item("ModifiedBy") = Val(gblUserId)
                Dr.Item("ModifiedOn") = DtToYMD(Today)
            End If
            Dr.Item("Optype") = OpType
            dtCountryMstr.Rows.Add(Dr)
            dsCountryMstr.Tables.Add(dtCountryMstr)

            ' Example replies: "15" gives Val 15 and counts as success; "" also counts as success;
            ' "0" is neither, so it is shown as a critical message; any text containing "Error"
            ' goes to the first branch.
            Str = objGlobalBudget.SaveSalesCountry(GetXMLDoc(dsCountryMstr))
            objGlobalBudget = Nothing
            If InStr(Str, "Error") > 0 Then
                MsgBox(Str, MsgBoxStyle.Critical, Me.Text)
                dtCountryMstr = Nothing
                dsCountryMstr = Nothing
            ElseIf Val(Str) <> 0 Or Str = "" Then
                If OpType = "New" Then
                    MsgBox("Record saved successfully ", MsgBoxStyle.Information, Me.Text)
                    dtCountryMstr = Nothing
                    dsCountryMstr = Nothing
                    Init()
                    ToolbarWhenLoad(tbrGeneral)
                ElseIf OpType = "Edit" Then
                    MsgBox("Record Updated successfully ", MsgBoxStyle.Information, Me.Text)
                    dtCountryMstr = Nothing
                    dsCountryMstr = Nothing
                    Init()
                    ToolbarWhenLoad(tbrGeneral)
                ElseIf OpType = "Delete" Then
                    MsgBox("Record Deleted successfully ", MsgBoxStyle.Information, Me.Text)
                    dtCountryMstr = Nothing
                    dsCountryMstr = Nothing
                    Init()
                    ToolbarWhenLoad(tbrGeneral)
                End If
                ' Reached on any success, including when OpType matches none of the three modes.
                enablePrintButton()
            Else
                MsgBox(Str, MsgBoxStyle.Critical, Me.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub lnkSalesCountryHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkSalesCountryHelp.Click
        CountryHelp()
    End Sub

    Private Sub txtSalesCountryHelp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSalesCountryHelp.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then CountryHelp()
    End Sub

    Private Function SaveValidation() As Boolean
        ' VB's And binds tighter than Or, so this test fails when the text is blank in any mode,
        ' and in Edit when the Tag is below 1. The next test catches other non-New modes with no
        ' id.
        If OpType = "Edit" And Val(Me.txtSalesCountryHelp.Tag) < 1 Or Trim(Me.txtSalesCountryHelp.Text) = "" Then
            MsgBox("Please Enter the Sales Country", MsgBoxStyle.Critical, Me.Text)
            Me.txtSalesCountryHelp.Focus()
            ' Exit Function without a value returns False, the Boolean default, so Save stops.
            Exit Function
        ElseIf OpType <> "New" And Val(Me.txtSalesCountryHelp.Tag) < 1 Then
            MsgBox("Please Enter the Sales Country", MsgBoxStyle.Critical, Me.Text)
            Me.txtSalesCountryHelp.Focus()
            Exit Function
        ElseIf OpType = "New" And Trim(Me.txtSalesCountryHelp.Text) = "" Then
            MsgBox("Please Enter the Sales Country", MsgBoxStyle.Critical, Me.Text)
            Me.txtSalesCountryHelp.Focus()
            Exit Function
        End If
        Return True
    End Function

    Private Sub FrmSalesCountryMstr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The toolbar and print button are set before Init so the form opens in its load state
        ' with empty inputs.
        ToolbarWhenLoad(tbrGeneral)
        enablePrintButton()
        Init()
        Me.txtSalesCountryHelp.Focus()
    End Sub

    Private Sub txtSalesCountryHelp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSalesCountryHelp.TextChanged
        If Val(Me.txtSalesCountryHelp.Tag) <> 0 Then Exit Sub
    End Sub

    Private Function PrintSalesCountries()
        Try
            Dim Objwoven As New WovenServ.WovenService
            Dim ObjParameter As New WovenServ.SqlParameter
            Dim pSQLParameters(0) As WovenServ.SqlParameter
            Dim Str As String
            With ObjParameter
                Dim Rform As frmCryReport
                ' Lets pending window messages run before the blocking service call.
                System.Windows.Forms.Application.DoEvents()
                If Val(Me.txtSalesCountryHelp.Tag) <> 0 Then
                    ' Str is still Nothing here, and VB concatenation treats it as empty. For
                    ' example, Tag 7 with Active ticked gives "and CountryId = 7 aND Active =
                    ' 'Y'".
                    Str = Str + "and CountryId = " + Trim(Me.txtSalesCountryHelp.Tag) + " aND Active = " & IIf(Me.chkActive.Checked, "'Y'", "'N'")
                Else
                    Str = "and Active = " & IIf(Me.chkActive.Checked, "'Y'", "'N'")
                End If
                .ParameterName = "@STRCOND"
                .DbType = WovenServ.DbType.String
                .Value = Str

                pSQLParameters(0) = ObjParameter
                Dim StrXml As String
                StrXml = Objwoven.FillDatasetFromProcedure("spGET_SALES_COUNTRIES", pSQLParameters).OuterXml
                ModMain.DS = GetDataSet(StrXml, "")
                ' A result with no tables stops before any file is written or report opened.
                If ModMain.DS.Tables.Count < 1 Then
                    MsgBox("No Record Found", MsgBoxStyle.OkOnly, Me.Text)
                    Exit Function
                End If
                ModMain.DS.WriteXml(CryXmlPath & "\SalesCountriesDetails.xml")
                Dim rptDoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                Rform = New frmCryReport
                rptDoc.Load(Application.StartupPath & "\CrystalFiles\rptSalesCountries.rpt")
                rptDoc.SetParameterValue("CompanyName", Trim(gblCompDet.Company))
                Rform.crv.ReportSource = rptDoc
                Rform.Show()
            End With

        Catch ex As Exception
            ' ToString shows the full exception text, including the stack trace, not just the
            ' message.
            MsgBox(ex.ToString)
        End Try
    End Function

    Private Sub FrmSalesCountryMstr_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Each time the form becomes active, focus goes back to the country box so Enter or F2 can
        ' start a lookup.
        Me.txtSalesCountryHelp.Focus()
    End Sub

End Class
