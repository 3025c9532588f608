Imports Microsoft.Reporting.WinForms
Imports Target.WovenServ.WovenService
Imports Target.WovenServ
Imports System.Xml
Public Class GblbudgetReport

    ''' <summary>
    ''' Runs the company lookup seeded with the typed text, under a wait cursor. On success it
    ''' stores the name and numeric id and moves focus to the buyer box; a cancelled lookup leaves
    ''' Text and Tag as they were.
    ''' </summary>
    Private Sub CompanyHelp()
        Dim Ocommon As New clsGblSearch
        Dim CompanyType As New clsGblSearch.CompanyType
        Me.Cursor = Cursors.WaitCursor
        CompanyType = Ocommon.CompanyHelp(txtCompany.Text)
        Me.Cursor = Cursors.Default
        If CompanyType.Ret = True Then
            txtCompany.Text = Trim(CompanyType.Company)
            ' Storing a number keeps Print's Val(txtCompany.Tag) <> 0 test working as the "company
            ' chosen" check.
            txtCompany.Tag = Val(CompanyType.CompanyId)
            If txtbuyer.Enabled = True Then
                txtbuyer.Focus()
            End If
        Else
            Exit Sub
        End If
    End Sub
    Public Sub MerchandiserHelp()
        Dim OClsGblSearch As New clsGblSearch
        Dim MerchType As New clsGblSearch.MerchMultiBudgetCompare
        Dim StrCond As String
        ' Limits the lookup to active users, and to users of the chosen buyers when buyer text is
        ' present.
        StrCond = "And Active='Y'"
        If Trim(txtbuyer.Text) <> "" Then
            ' txtbuyer.Tag can be a list such as "4 , 9", so it is placed inside IN (...) as it
            ' stands.
            StrCond = StrCond & "And BL.BuyerId in (" & Trim(txtbuyer.Tag) & ")"
        End If
        MerchType = OClsGblSearch.MerchandaiserMultiHelpBudgetCompare(Trim(txtmerchendiser.Text), 1, Trim(StrCond), "Users Help")
        If MerchType.Ret = True Then
            Dim r As Integer
            ' Every picked user is added. When Tag reads as 0, the first pick replaces Text and
            ' Tag and later picks append with " , ". For example, picking ids 5 and 8 from an
            ' empty box gives Tag "5 , 8". A repeated lookup adds to the existing selection, and
            ' ids already present are not checked for.
            For r = 0 To MerchType.userid.Length - 1
                If Val(txtmerchendiser.Tag) = 0 Then
                    txtmerchendiser.Text = Trim(MerchType.UserName(r).ToString)
                    txtmerchendiser.Tag = Val(MerchType.userid(r).ToString)
                Else
                    txtmerchendiser.Text = txtmerchendiser.Text & " , " & Trim(MerchType.UserName(r).ToString)
                    txtmerchendiser.Tag = txtmerchendiser.Tag & " , " & Val(MerchType.userid(r).ToString)
                End If
            Next
        End If
    End Sub
    Private Sub BuyerHelp()
        Dim OClsGblSearch As New clsGblSearch
        Dim BuyerType As New clsGblSearch.BuyerTypeMUltiBudgetCompare
        ' Same multi-select pattern as the merchandiser lookup. A second lookup appends further
        ' buyers to those already listed.
        BuyerType = OClsGblSearch.BuyerHelpMultiForBudgetComaprison(Trim(txtbuyer.Text), False, 0)
        If BuyerType.Ret = True Then
            Dim r As Integer
            For r = 0 To BuyerType.BuyerId.Length - 1
                If Val(txtbuyer.Tag) = 0 Then
                    txtbuyer.Text = Trim(BuyerType.Buyer(r).ToString)
                    txtbuyer.Tag = Val(BuyerType.BuyerId(r).ToString)
                Else
                    txtbuyer.Text = txtbuyer.Text & " , " & Trim(BuyerType.Buyer(r).ToString)
                    txtbuyer.Tag = txtbuyer.Tag & " , " & Val(BuyerType.BuyerId(r).ToString)
                End If
            Next
        End If
    End Sub
    Public Sub CountryHelp()
        Dim OCommon As New clsGblSearch
        Dim StrCond As String
        Dim CountryType As New clsGblSearch.CountryType
        ' Val reads only the leading number, so a buyer Tag of "4 , 9" limits countries to buyer
        ' 4. With no buyer, StrCond is never assigned and Nothing is passed.
        If Val(txtbuyer.Tag) <> 0 Then
            StrCond = " And C.CountryId=AC.CountryId"
            StrCond = StrCond & " And BuyerId=" & Val(txtbuyer.Tag)
        End If
        CountryType = OCommon.SalesCountryMaster(StrCond, "Country", "", 0)
        If CountryType.Ret = True Then
            txtCountry.Text = Trim(CountryType.Country)
            txtCountry.Tag = Val(CountryType.CountryId)
        End If

    End Sub


    Private Sub butexit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butexit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Resets every filter and the year picker. The merchandiser is kept when Buyerlog is "True",
    ''' because Load fixed it to the logged-in user and disabled the box.
    ''' </summary>
    Private Sub ClearText()
        txtbuyer.Text = ""
        txtbuyer.Tag = ""
        txtCompany.Text = ""
        txtCompany.Tag = ""
        If Buyerlog = "True" Then
        Else
            txtmerchendiser.Text = ""
            txtmerchendiser.Tag = ""
        End If
        txtCountry.Text = ""
        txtCountry.Tag = ""
        ' The picker displays only the year, and Print sends DTPyear.Text as the Year value, so
        ' the "yyyy" format decides what the query receives.
        DTPyear.Format = DateTimePickerFormat.Custom
        DTPyear.Value = Now
        DTPyear.CustomFormat = "yyyy"
    End Sub

    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If e.KeyCode = Keys.F12 Or e.KeyCode = Keys.Enter Then
            CompanyHelp()
        End If
    End Sub


    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        ' Fakes an F12 key press so a label click runs the same lookup as pressing F12 in the text
        ' box.
        Dim KeyEvent As KeyEventArgs = New KeyEventArgs(Keys.F12)
        txtCompany_KeyDown(sender, KeyEvent)
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        Dim KeyEvent As KeyEventArgs = New KeyEventArgs(Keys.F12)
        txtbuyer_KeyDown(sender, KeyEvent)
    End Sub

    Private Sub txtbuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtbuyer.KeyDown
        If e.KeyCode = Keys.F12 Or e.KeyCode = Keys.Enter Then
            BuyerHelp()
        End If
    End Sub

    Private Sub butClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butClear.Click
        ClearText()
    End Sub

    Private Sub txtmerchendiser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtmerchendiser.KeyDown
        If e.KeyCode = Keys.F12 Or e.KeyCode = Keys.Enter Then
            MerchandiserHelp()
        End If
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        Dim KeyEvent As KeyEventArgs = New KeyEventArgs(Keys.F12)
        txtmerchendiser_KeyDown(sender, KeyEvent)
    End Sub

    Private Sub txtCountry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCountry.KeyDown
        If e.KeyCode = Keys.F12 Or e.KeyCode = Keys.Enter Then
            CountryHelp()
        End If
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        Dim KeyEvent As KeyEventArgs = New KeyEventArgs(Keys.F12)
        txtCountry_KeyDown(sender, KeyEvent)
    End Sub

    ''' <summary>
    ''' Builds the filter text, fetches the data, and stops with a message when nothing comes back.
    ''' Otherwise it opens a new viewer window that holds the report file, data source and caption
    ''' parameters.
    ''' </summary>
    Private Sub Print()
        Dim Odataset As New DataSet
        Dim SqlParam As New SqlParameter
        Dim SqlParam1 As New SqlParameter
        Dim OWService As New Target.WovenServ.WovenService
        Dim xmlDataDoc As New XmlDataDocument
        Dim Pstr_Cond As String
        Dim Oparameters As List(Of ReportParameter)
        Dim SqlParameters() As SqlParameter
        Dim MyRevPath As String
        Dim frmRdlc As frmRDLCReportViewer
        Dim ReportParameter As ReportParameter
        Dim ReportParameter1 As ReportParameter
        Dim ReportParameter2 As ReportParameter
        Dim ReportParameter3 As ReportParameter
        Dim ReportParameter4 As ReportParameter
        Try
            Pstr_Cond = ""
            ' Company and country go through Val, so each adds a single id. Buyer and merchandiser
            ' Tags go in unchanged as lists. Company 3 with buyers "4 , 9" gives " And
            ' Hdr.CompanyID = 3 And G.BuyerId IN ( 4 , 9)".
            If Val(txtCompany.Tag) <> 0 Then
                Pstr_Cond = Pstr_Cond & " And Hdr.CompanyID = " & Val(txtCompany.Tag)
            End If
            If Val(txtbuyer.Tag) <> 0 Then
                Pstr_Cond = Pstr_Cond & " And G.BuyerId IN ( " & Trim(txtbuyer.Tag) & ")"
            End If
            ' This test uses Len rather than Val, so any non-empty Tag adds the clause, including
            ' the gblUserId set by Load.
            If Len(txtmerchendiser.Tag) <> 0 Then
                Pstr_Cond = Pstr_Cond & " And G.MerchandiserId IN ( " & Trim(txtmerchendiser.Tag) & ")"
            End If
            If Val(txtCountry.Tag) <> 0 Then
                Pstr_Cond = Pstr_Cond & " And G.SalesCountryId = " & Val(txtCountry.Tag)
            End If
            ' The year clause is always appended, so every run is limited to the picked year.
            Pstr_Cond = Pstr_Cond & " And Year = '" & Trim(DTPyear.Text) & "'"

            SqlParam.ParameterName = "@StrCond"
            SqlParam.DbType = DbType.String
            SqlParam.Value = Trim(Pstr_Cond)
            SqlParameters = New SqlParameter() {SqlParam}
            Odataset = OWService.ReturnDatasetFromProcedure("GblBudgetReport_Rdlc", SqlParameters)
            ' Both an empty result set and an empty first table show the same message and return
            ' before any viewer is created.
            If Odataset.Tables.Count = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            If Odataset.Tables(0).Rows.Count = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            frmRdlc = New frmRDLCReportViewer
            ' The report definition is read from the RDLC folder under the application's startup
            ' path.
            MyRevPath = Application.StartupPath & "\RDLC\Cumulative_GblBudgetReport.rdlc"
            frmRdlc.ReportViewer1.LocalReport.ReportPath = MyRevPath

            ' Each caption takes the box text, or "All" when it is empty. The names must match
            ' parameters defined in the report, or SetParameters throws and the Catch shows the
            ' error.
            ReportParameter = New ReportParameter
            ReportParameter.Name = "Company"
            If Len(txtCompany.Text) > 0 Then
                ReportParameter.Values.Add(txtCompany.Text)
            Else
                ReportParameter.Values.Add("All")
            End If

            ReportParameter1 = New ReportParameter
            ReportParameter1.Name = "Year"
            If Len(DTPyear.Text) > 0 Then
                ReportParameter1.Values.Add(DTPyear.Text)
            Else
                ReportParameter1.Values.Add("All")
            End If
            ReportParameter2 = New ReportParameter
            ReportParameter2.Name = "Buyer"
            If Len(txtbuyer.Text) > 0 Then
                ReportParameter2.Values.Add(txtbuyer.Text)
            Else
                ReportParameter2.Values.Add("All")
            End If
            ReportParameter3 = New ReportParameter
            ReportParameter3.Name = "Merchandaiser"
            If Len(txtmerchendiser.Text) > 0 Then
                ReportParameter3.Values.Add(txtmerchendiser.Text)
            Else
                ReportParameter3.Values.Add("All")
            End If
            ReportParameter4 = New ReportParameter
            ReportParameter4.Name = "Country"
            If Len(txtCountry.Text) > 0 Then
                ReportParameter4.Values.Add(txtCountry.Text)
            Else
                ReportParameter4.Values.Add("All")
            End If

            Oparameters = New List(Of ReportParameter)
            Oparameters.Add(ReportParameter)
            Oparameters.Add(ReportParameter1)
            Oparameters.Add(ReportParameter2)
            Oparameters.Add(ReportParameter3)
            Oparameters.Add(ReportParameter4)
            ' The data source name must match the dataset name inside the RDLC file for the table
            ' to bind.
            frmRdlc.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("Cum_GblBudgetDS_GblBudgetReport_Rdlc", Odataset.Tables(0)))
            frmRdlc.ReportViewer1.LocalReport.SetParameters(Oparameters)
            frmRdlc.ShowInTaskbar = True
            ' Shows the report as a print preview at a fixed 100 percent zoom. RefreshReport
            ' renders it before the window appears.
            frmRdlc.ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)

            frmRdlc.ReportViewer1.ZoomPercent = 100
            frmRdlc.ReportViewer1.ZoomMode = ZoomMode.Percent
            frmRdlc.ReportViewer1.RefreshReport()
            frmRdlc.Show()
        Catch ex As Exception
            ' Any failure from the service call, report loading or parameter setting is shown as a
            ' warning, and this form stays open.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    Private Sub butShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butShow.Click
        Print()
    End Sub

    Private Sub txtCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        ' Emptying the text also clears Tag. Without this, Print and the lookups would still
        ' filter by the old id after the text was deleted.
        If Len(Trim(txtCompany.Text)) = 0 Then
            txtCompany.Tag = ""
        End If
    End Sub

    Private Sub txtbuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtbuyer.KeyUp
        If Len(Trim(txtbuyer.Text)) = 0 Then
            txtbuyer.Tag = ""
        End If
    End Sub

    Private Sub txtmerchendiser_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtmerchendiser.KeyUp
        If Len(Trim(txtmerchendiser.Text)) = 0 Then
            txtmerchendiser.Tag = ""
        End If
    End Sub

    Private Sub txtCountry_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCountry.KeyUp
        If Len(Trim(txtCountry.Text)) = 0 Then
            txtCountry.Tag = ""
        End If
    End Sub

    Private Sub GblbudgetReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reads the buyer-login flag. When it is "True", the merchandiser filter is locked to the
        ' current user's name and id, and its box and label are disabled.
        Buyerlog = Trim(gblUserDet.blnBuyerlog)
        If Trim(Buyerlog) = "True" Then
            Me.Label3.Enabled = False
            Me.txtmerchendiser.Enabled = False
            Me.txtmerchendiser.Text = gblUserName
            Me.txtmerchendiser.Tag = gblUserId
        Else
            Me.Label3.Enabled = True
            Me.txtmerchendiser.Enabled = True
            Me.txtmerchendiser.Text = ""
            Me.txtmerchendiser.Tag = ""
        End If
    End Sub
End Class
