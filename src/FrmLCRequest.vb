' This form lets a user pick an LC request, fills in its company, buyer and factory, prints it as
' an RDLC report and records the print in the history log. Each lookup box keeps the selected id
' in its Tag and its display name in its Text. Emptying a box resets its Tag. The buyer, company
' and LC request lookups open only while that Tag reads as zero. Company, buyer and factory ids
' chosen first narrow the LC request lookup. Printing needs a nonzero LC request Tag, takes detail
' rows and totals from the web service, then saves history using the note held in the
' track-changes label's Tag.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Xml
Imports Microsoft.Office.Interop
Imports Microsoft.Reporting.WinForms
Imports system.Reflection

Public Class FrmLCRequest

    ''' <summary>
    ''' Back colour given to a lookup box while it has focus; LostFocus handlers restore white.
    ''' </summary>
    Dim intHlpColor As Color = Color.FromArgb(247, 254, 214)
    Public Sty_Art As String    'Style & ArticleNo
    Dim StrStyle As String
    Dim StrArtNo As String
    Dim StrGarment As String
    Dim lngGarmentId As String
    Dim StrShipdt As String
    Dim StrOrderNo As String
    Dim lngIpono As Long                        '//View Purpose
    Dim InitialDir As String = "C:\"

    ''' <summary>
    ''' Opens the buyer search seeded with the trimmed text. On success the name goes to Text and
    ''' the id to Tag. A False result (Nothing for a Boolean is also False) leaves the box as it
    ''' was.
    ''' </summary>
    Private Sub BuyerHelp()
        Dim udtGetBuyerLst As clsGblSearch.BuyerType
        Dim obj As New clsGblSearch
        udtGetBuyerLst = obj.BuyerHelp(Trim(txtBuyer.Text), True, 0)
        Select Case udtGetBuyerLst.Ret
            Case False, Nothing
                Exit Sub
            Case True
                txtBuyer.Text = udtGetBuyerLst.Buyer
                txtBuyer.Tag = udtGetBuyerLst.BuyerId
        End Select
    End Sub

    ''' <summary>
    ''' On a successful search the company name goes to Text and its numeric id to Tag, then focus
    ''' moves to the buyer box if it is enabled, so entry flows from company to buyer.
    ''' </summary>
    Private Sub CompanyHelp()
        Dim udtGetCompanyLst As clsGblSearch.CompanyType
        Dim obj As New clsGblSearch
        udtGetCompanyLst = New clsGblSearch.CompanyType
        udtGetCompanyLst = obj.CompanyHelp(Trim(txtCompany.Text))

        If udtGetCompanyLst.Ret = True Then
            txtCompany.Text = Trim(udtGetCompanyLst.Company)
            txtCompany.Tag = Val(udtGetCompanyLst.CompanyId)
            If txtBuyer.Enabled = True Then
                txtBuyer.Focus()
            End If
        End If
    End Sub

    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        ' Val of an empty Tag is 0, so the search opens only while no buyer is selected; once one
        ' is chosen, Enter or F2 does nothing until the text is cleared and KeyUp resets the Tag.
        If Val(txtBuyer.Tag) = 0 And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2) Then
            BuyerHelp()
        End If
    End Sub

    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If Val(txtCompany.Tag) = 0 And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2) Then
            CompanyHelp()
        End If
    End Sub

    Private Sub txtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyUp
        ' Clearing the text drops the stored id, which re-enables the lookup and removes the buyer
        ' from the LC request filter.
        If Trim(txtBuyer.Text) = "" Then
            txtBuyer.Tag = ""
        End If
    End Sub

    Private Sub txtCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        If Trim(txtCompany.Text) = "" Then
            txtCompany.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Resets the selection and the track-changes note, then restores the company to the global
    ''' default company so the LC request filter starts scoped to it.
    ''' </summary>
    Private Sub Clear()
        LabelTrackChanges.Tag = ""
        txtBuyer.Text = ""
        txtBuyer.Tag = ""
        TextBoxFactory.Text = ""
        TextBoxFactory.Tag = ""
        TextBoxLCReqNo.Text = ""
        TextBoxLCReqNo.Tag = ""
        DateTimePickerLCReqDate.Value = Today
        txtCompany.Text = Trim(gblCompDet.Company)
        txtCompany.Tag = Val(gblCompDet.CompanyId)
        txtCompany.Focus()
    End Sub


    Private Sub txtBuyer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBuyer.GotFocus
        txtBuyer.BackColor = intHlpColor
    End Sub

    Private Sub txtBuyer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBuyer.LostFocus
        txtBuyer.BackColor = Color.White
    End Sub

    Private Sub txtCompany_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompany.GotFocus
        txtCompany.BackColor = intHlpColor
    End Sub

    Private Sub txtCompany_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompany.LostFocus
        txtCompany.BackColor = Color.White
    End Sub

    Private Sub lilblBuyer_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lilblBuyer.LinkClicked
        If Val(txtBuyer.Tag) = 0 Then
            BuyerHelp()
        End If
    End Sub

    Private Sub lilblCompany_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lilblCompany.LinkClicked
        If Val(txtCompany.Tag) = 0 Then
            CompanyHelp()
        End If
    End Sub

    Private Sub FrmOrderSheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub CmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClear.Click
        Clear()
    End Sub

    Private Sub cmdWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWindows.Click
        ' Val of an empty or unset Tag is 0, so nothing prints until an LC request has been chosen
        ' through the lookup.
        If Val(TextBoxLCReqNo.Tag) = 0 Then
            MsgBox("Select LCRequest No ", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        LCRequestOrderPrint(CLng(Val(TextBoxLCReqNo.Tag)))
        ' History is written whether or not a report appeared, because LCRequestOrderPrint returns
        ' silently when the service gives no rows.
        HistorySave()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Fetches the request's data from the web service and shows it in a report viewer window. With
    ''' no dataset, no tables or no rows in table 0, it returns without a message. Table 0 supplies
    ''' the detail rows; the first row of table 1 supplies the totals.
    ''' </summary>
    Private Sub LCRequestOrderPrint(ByVal intLCRequestNo As Long)
        Dim objWovenData As New WovenServ.WovenService
        Dim dsRpt As New DataSet
        Dim xmlR As New XmlDocument
        dsRpt = New DataSet
        dsRpt = objWovenData.LCRequestOrderPrint(intLCRequestNo)
        If dsRpt Is Nothing Then
            Exit Sub
        ElseIf dsRpt.Tables.Count = 0 Then
            Exit Sub
        ElseIf dsRpt.Tables(0).Rows.Count = 0 Then
            Exit Sub
        End If
        Dim RptView As New frmRDLCReportViewer
        Try

            Dim strRptPath As String
            ' The report definition is loaded from an RDLC folder beside the executable, so that
            ' file must ship with the application.
            strRptPath = Application.StartupPath + "\RDLC\LCRequestReport1.rdlc"
            RptView.ReportViewer1.LocalReport.ReportPath = strRptPath

            Dim FactoryValue As Microsoft.Reporting.WinForms.ReportParameter
            FactoryValue = New Microsoft.Reporting.WinForms.ReportParameter()
            FactoryValue.Name = "FactoryValue"
            ' Totals are formatted with two decimals, so 1234.5 becomes "1234.50". Reading table 1
            ' happens inside the Try, so a missing table or column is reported in a message box
            ' instead of crashing.
            FactoryValue.Values.Add(Format(dsRpt.Tables(1).Rows(0).Item("FactoryValue"), "#0.00"))

            Dim BuyerValue As Microsoft.Reporting.WinForms.ReportParameter
            BuyerValue = New Microsoft.Reporting.WinForms.ReportParameter()
            BuyerValue.Name = "BuyerValue"
            BuyerValue.Values.Add(Format(dsRpt.Tables(1).Rows(0).Item("BuyerValue"), "#0.00"))

            Dim ProfitValue As Microsoft.Reporting.WinForms.ReportParameter
            ProfitValue = New Microsoft.Reporting.WinForms.ReportParameter()
            ProfitValue.Name = "ProfitValue"
            ProfitValue.Values.Add(Format(dsRpt.Tables(1).Rows(0).Item("ProfitValue"), "#0.00"))

            Dim LcRequestNo As Microsoft.Reporting.WinForms.ReportParameter
            LcRequestNo = New Microsoft.Reporting.WinForms.ReportParameter()
            LcRequestNo.Name = "LcRequestNo"
            ' Header text joins the request number and its date, for example "15 - " followed by
            ' the date rendered in the current culture.
            LcRequestNo.Values.Add(Trim(TextBoxLCReqNo.Text) + " - " + Trim(CStr(DateTimePickerLCReqDate.Value)))

            Dim FactoryName As Microsoft.Reporting.WinForms.ReportParameter
            FactoryName = New Microsoft.Reporting.WinForms.ReportParameter()
            FactoryName.Name = "FactoryName"
            FactoryName.Values.Add(TextBoxFactory.Text)

            Dim ReportParameterAll As New List(Of Microsoft.Reporting.WinForms.ReportParameter)

            ReportParameterAll.Add(FactoryValue)
            ReportParameterAll.Add(BuyerValue)
            ReportParameterAll.Add(ProfitValue)
            ReportParameterAll.Add(LcRequestNo)
            ReportParameterAll.Add(FactoryName)

            ' The data source name must match the dataset name declared inside the RDLC file, or
            ' the report fails to bind its rows.
            RptView.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("LCRequestOrderDataSet_LCRequestOrderPrint", dsRpt.Tables(0)))

            ' Parameters are set after ReportPath is assigned, because SetParameters checks them
            ' against the loaded definition, so each name here must exist in the report.
            RptView.ReportViewer1.LocalReport.SetParameters(ReportParameterAll)
            RptView.ShowInTaskbar = True
            RptView.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            RptView.ReportViewer1.ZoomPercent = 100
            RptView.ReportViewer1.RefreshReport()
            ' Show is non-modal, so several report windows can be open while the form stays
            ' usable.
            RptView.Show()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, " LC Request Report")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the shared history fields for this form (id 40, type Print, comment naming the request
    ''' number) and then calls SaveHistory, which reads them.
    ''' </summary>
    Private Sub HistorySave()
        'Add Record to HIstory
        History_Form_Id = 40
        History_Transaction_Comments = "LCRequestNo : " + Trim(TextBoxLCReqNo.Text)
        History_Transaction_Type = "Print"
        ' Only the first 200 characters of the track-changes note are kept.
        History_TrackChanges = Microsoft.VisualBasic.Left(Trim(CStr(LabelTrackChanges.Tag)), 200)
        SaveHistory()

    End Sub

    Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        ' InputBox returns an empty string on Cancel, so cancelling also wipes any earlier note.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
    End Sub

    Private Sub LabelLcReqNO_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LabelLcReqNO.LinkClicked
        ' Passes a fake F2 key event so the link runs the same lookup path as the keyboard.
        Dim EArgs As New KeyEventArgs(Keys.F2)
        TextBoxLCReqNo_KeyDown(sender, EArgs)
    End Sub

    Private Sub TextBoxLCReqNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxLCReqNo.GotFocus
        TextBoxLCReqNo.BackColor = intHlpColor
    End Sub

    Private Sub TextBoxLCReqNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxLCReqNo.LostFocus
        TextBoxLCReqNo.BackColor = Color.White
    End Sub

    Private Sub TextBoxLCReqNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxLCReqNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            LCRequestHelp()
        End If
    End Sub

    Private Sub TextBoxLCReqNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxLCReqNo.KeyUp
        If Trim(TextBoxLCReqNo.Text) = "" Then
            ' Resetting the Tag to 0 on an empty box lets the next Enter or F2 open the lookup
            ' again.
            TextBoxLCReqNo.Tag = 0
        End If
    End Sub

    ''' <summary>
    ''' Opens the LC request search only while no request is selected. Each filter clause starts
    ''' with " And" so it can be appended to the search's own conditions; with company 1 and buyer 5
    ''' the filter is " And CompanyId =1 And BuyerId =5". On success it stores the id and date, then
    ''' loads the header to fill the other boxes.
    ''' </summary>
    Private Sub LCRequestHelp()
        Dim udtGetGenMst As clsGblSearch.LCReqNoType
        Dim objGBHelp As clsGblSearch
        Dim strFilter As String

        If Not Val(TextBoxLCReqNo.Tag) = 0 Then
            Exit Sub
        End If
        objGBHelp = New clsGblSearch
        udtGetGenMst = New clsGblSearch.LCReqNoType
        strFilter = ""

        Try
            If Val(txtCompany.Tag) <> 0 Then
                strFilter &= " And CompanyId =" & Val(txtCompany.Tag)
            End If
            If Val(txtBuyer.Tag) <> 0 Then
                strFilter &= " And BuyerId =" & Val(txtBuyer.Tag)
            End If
            If Val(TextBoxFactory.Tag) <> 0 Then
                strFilter &= " And FactoryId =" & Val(TextBoxFactory.Tag)
            End If
            udtGetGenMst = objGBHelp.LCReqNoHelp(Trim(TextBoxLCReqNo.Text), strFilter)

            Select Case udtGetGenMst.Ret
                Case True
                    TextBoxLCReqNo.Text = CStr(Val(udtGetGenMst.LCReqId))
                    TextBoxLCReqNo.Tag = Val(udtGetGenMst.LCReqId)
                    ' CDate parses the returned date text; text it cannot read raises an error
                    ' that the Catch shows as a message.
                    DateTimePickerLCReqDate.Value = CDate(Trim(udtGetGenMst.LCRequestDate))
                Case Else
                    Exit Sub
            End Select
            ' Runs only after a successful selection, since the Case Else path exits first.
            RetriveDetails()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Reads the chosen request's header and overwrites the company, buyer and factory boxes with
    ''' its values. The id is passed through Val, so the SQL always gets a number. Because every
    ''' join is inner, a header whose factory, buyer or company row is absent returns no rows, and
    ''' the boxes keep their old values.
    ''' </summary>
    Private Sub RetriveDetails()
        Dim objCOM As New WovenServ.WovenService
        Dim dsEPI As New DataSet
        Dim strEPI As String
        Dim strquery As String

        Dim dataRows() As DataRow
        strquery = " SELECT LCREQUESTID,LH.COMPANYID,COMPANY,FACTORYID,F.ACCNAME AS FACTORYNAME,LH.BUYERID,BUY.BUYER  " & _
                    " FROM TBLLCREQUESTHDR LH INNER JOIN TBLGENMST F ON LH.FACTORYID = F.ACCID  " & _
                    "INNER JOIN BUYAGENT BUY  ON BUY.BUYERID = LH.BUYERID  " & _
                    " INNER JOIN TBLCOMPANYMST C  ON C.COMPANYID = LH.COMPANYID  " & _
                    "WHERE LCREQUESTID=" & Val(TextBoxLCReqNo.Tag)
        ' ExecuteQuery returns an XML node; its outer XML is converted back to a DataSet by
        ' GetDataSet.
        strEPI = objCOM.ExecuteQuery(strquery).OuterXml

        dsEPI = GetDataSet(strEPI, "")
        If dsEPI Is Nothing Then
            Exit Sub
        ElseIf dsEPI.Tables.Count = 0 Then
            Exit Sub
        ElseIf dsEPI.Tables(0).Rows.Count = 0 Then
            Exit Sub
        End If


        txtBuyer.Text = Trim(CStr(dsEPI.Tables(0).Rows(0)("Buyer")))
        txtBuyer.Tag = Val(dsEPI.Tables(0).Rows(0)("Buyerid"))

        TextBoxFactory.Text = Trim(CStr(dsEPI.Tables(0).Rows(0)("FACTORYNAME")))
        ' Tag keeps the trimmed id as text instead of a number; the code that reads it goes
        ' through Val, so both forms work.
        TextBoxFactory.Tag = Trim(CStr(dsEPI.Tables(0).Rows(0)("FACTORYID")))

        txtCompany.Text = Trim(CStr(dsEPI.Tables(0).Rows(0)("COMPANY")))
        txtCompany.Tag = Val(dsEPI.Tables(0).Rows(0)("COMPANYID"))


    End Sub

    Private Sub LabelFactory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelFactory.Click
        ' Passes a fake F2 key event so clicking the label opens the factory lookup.
        Dim EArgs As New KeyEventArgs(Keys.F2)
        TextBoxFactory_KeyDown(sender, EArgs)
    End Sub

    Private Sub TextBoxFactory_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxFactory.GotFocus
        TextBoxFactory.BackColor = intHlpColor
    End Sub

    Private Sub TextBoxFactory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxFactory.KeyDown
        ' Unlike the other lookups there is no Tag check here, so the factory search reopens even
        ' after a factory is chosen.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            FactoryUnitHelp()
        End If
    End Sub

    Private Sub TextBoxFactory_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxFactory.KeyUp
        If Trim(TextBoxFactory.Text) = "" Then
            TextBoxFactory.Tag = 0
        End If
    End Sub

    Private Sub TextBoxFactory_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxFactory.LostFocus
        TextBoxFactory.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Searches the general master limited to AccType U or S. On success it stores the account name
    ''' and numeric id, which later narrow the LC request lookup.
    ''' </summary>
    Private Sub FactoryUnitHelp()
        Dim udtGetGenMst As clsGblSearch.GenMasterType
        Dim objGBHelp As New clsGblSearch
        Dim strFilter As String

        udtGetGenMst = New clsGblSearch.GenMasterType
        strFilter = " And AccType in ('U','S') "

        udtGetGenMst = objGBHelp.GeneralMaster(strFilter, "Production Unit Help", Trim(TextBoxFactory.Text))

        If udtGetGenMst.Ret = True Then
            TextBoxFactory.Text = Trim(udtGetGenMst.AccName)
            TextBoxFactory.Tag = Val(udtGetGenMst.AccId)
        End If
    End Sub


End Class
