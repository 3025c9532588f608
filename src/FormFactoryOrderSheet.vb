Imports Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient
Imports clsGblSearch
Imports VB = Microsoft.VisualBasic
Imports System.Xml
Imports Target.WovenServ

''' <summary>
''' Collects filters for a factory order sheet and shows the matching orders in an RDLC report. The
''' filters are company, buyer group, buyer, production unit, style, division, garment, order status
''' and an optional factory delivery date range. Each lookup box keeps its display text in Text and
''' the chosen id in Tag, where 0 or an empty string means no filter. KeyUp handlers reset the Tag
''' when the text is blanked, and label clicks or F2/Enter open the shared search dialogs. Report
''' turns the non-empty Tags into one SQL condition string, runs a stored procedure through the web
''' service and binds the first returned table to one of two layouts. The summary checkbox switches
''' the procedure, layout and data source name together, and adds a pass that fills each row's order
''' number list from the second table.
''' </summary>
Public Class FormFactoryOrderSheet

    Private Sub FormFactoryOrderSheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call clear()
    End Sub

    ''' <summary>
    ''' Resets every filter to no selection, except that company defaults to the session company, so
    ''' the company filter is active after load and after Clear. Order status index 1 is the
    ''' open-orders choice used by Report. Some tags reset to 0 and others to "", but Val reads both
    ''' as 0, so both switch the filter off.
    ''' </summary>
    Private Sub clear()
        TxtBuyer.Text = ""
        TxtBuyer.Tag = 0
        TxtFactory.Text = ""
        TxtFactory.Tag = 0
        TxtStyle.Text = ""
        TxtStyle.Tag = 0
        TextBoxBuyerGroup.Text = ""
        TextBoxBuyerGroup.Tag = ""
        TextBoxGarment.Text = ""
        TextBoxGarment.Tag = ""
        TextBoxDivision.Text = ""
        TextBoxDivision.Tag = ""
        TxtCompany.Text = gblCompDet.Company
        TxtCompany.Tag = gblCompDet.CompanyId
        CheckBoxwithFabric.Checked = False
        CheckBoxWithSummary.Checked = False
        Fromdate.Value = Now
        Todate.Value = Now
        ComboBoxOrderStatus.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Opens the buyer search seeded with the typed text. If it returns Ret False, the box keeps
    ''' its current text and id. Report filters O.BuyerId on this id, and StyleHelp narrows its list
    ''' by it.
    ''' </summary>
    Private Sub BuyerHelp()
        Dim ObjData As New clsGblSearch
        Dim BuyerProp As clsGblSearch.BuyerType
        BuyerProp = ObjData.BuyerHelp(Trim(TxtBuyer.Text), True, 0)
        If Not BuyerProp.Ret Then
            Return
        End If
        TxtBuyer.Text = BuyerProp.Buyer
        TxtBuyer.Tag = BuyerProp.BuyerId
    End Sub

    ''' <summary>
    ''' Offers only accounts whose AccType is U or S. The chosen AccId becomes the G.AccId filter in
    ''' Report.
    ''' </summary>
    Private Sub FactoryUnitHelp()
        Dim ObjData As New clsGblSearch
        Dim AddCond As String
        Dim tGenMaster As clsGblSearch.GenMasterType = New clsGblSearch.GenMasterType
        With tGenMaster
            AddCond = " And AccType in ('U','S') "
            tGenMaster = ObjData.GeneralMaster(AddCond, "Production Unit Help", Trim(TxtFactory.Text))
        End With
        If tGenMaster.Ret Then
            TxtFactory.Text = Trim(tGenMaster.AccName)
            TxtFactory.Tag = Val(tGenMaster.AccId)
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick several non-blank styles, narrowed to the chosen buyer when the buyer id
    ''' is positive. For picks S1 and S2, Text becomes "S1,S2" and Tag becomes "'S1','S2'". Report
    ''' builds its IN list from Text, so the quoted Tag is not what filters.
    ''' </summary>
    Private Sub StyleHelp()
        Dim strExtra As String
        Dim clsSearch As New clsGblSearch
        Dim whereclause As String
        Dim tGeneralDistinctHlpMulti As New clsGblSearch.GeneralDistinctHlpMulti
        whereclause = "len(Style)>0"
        If Val(TxtBuyer.Tag) > 0 Then
            whereclause = whereclause & " and BuyerId=" & Val(TxtBuyer.Tag)
        End If
        tGeneralDistinctHlpMulti = clsSearch.GeneralDistinctHelpMulti("Style", "Style", "styleview", whereclause, strExtra)
        If tGeneralDistinctHlpMulti.Ret Then
            TxtStyle.Text = tGeneralDistinctHlpMulti.RetVal(0)
            TxtStyle.Tag = "'" & tGeneralDistinctHlpMulti.RetVal(0) & "'"

            ' Index 0 is written before the loop, so the separator goes only between items. UBound
            ' on the result array covers the remaining picks.
            For i As Integer = 1 To UBound(tGeneralDistinctHlpMulti.RetVal)
                TxtStyle.Text = TxtStyle.Text & "," & tGeneralDistinctHlpMulti.RetVal(i)
                TxtStyle.Tag = TxtStyle.Tag & ",'" & tGeneralDistinctHlpMulti.RetVal(i) & "'"
            Next i
        End If
        tGeneralDistinctHlpMulti = Nothing
    End Sub

    Private Sub LabelBuyer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelBuyer.Click
        BuyerHelp()
    End Sub

    Private Sub LabelFactory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelFactory.Click
        FactoryUnitHelp()
    End Sub

    Private Sub LabelStyle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelStyle.Click
        StyleHelp()
    End Sub

    Private Sub TxtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            BuyerHelp()
        End If
    End Sub

    Private Sub TxtFactory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFactory.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            FactoryUnitHelp()
        End If
    End Sub

    Private Sub TxtStyle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtStyle.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            StyleHelp()
        End If
    End Sub

    ''' <summary>
    ''' Clearing the text drops the id too, so a name erased by hand no longer filters the report.
    ''' </summary>
    Private Sub TxtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyUp
        If Trim(TxtBuyer.Text) = "" Then
            TxtBuyer.Tag = 0
        End If
    End Sub

    Private Sub TxtFactory_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFactory.KeyUp
        If Trim(TxtFactory.Text) = "" Then
            TxtFactory.Tag = 0
        End If
    End Sub

    Private Sub TxtStyle_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtStyle.KeyUp
        If TxtStyle.Text = "" Then
            TxtStyle.Tag = 0
        End If
    End Sub

    Private Sub btnclear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnclear.Click
        Call clear()
    End Sub

    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub

    Private Sub btnview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnview.Click
        Call Report()
    End Sub

    ''' <summary>
    ''' Builds the condition, runs one of two procedures, checks for rows, builds five report
    ''' parameters and opens the viewer. Any exception inside, from the service call or the report,
    ''' ends in a message box instead of propagating.
    ''' </summary>
    Private Sub Report()
        Dim ds As New DataSet
        Dim oPara As WovenServ.SqlParameter
        Dim oParaAry() As WovenServ.SqlParameter
        Dim strCond, strIpos As String
        Dim oDb As New WovenServ.WovenService
        oPara = New WovenServ.SqlParameter
        Dim oDataDocument As XmlDataDocument = New XmlDataDocument()
        strCond = ""
        strIpos = ""
        Try
            ' Each filter is appended as " And ..." only when its id is non-zero, so an untouched
            ' box adds nothing to the condition.
            If Val(TxtCompany.Tag) <> 0 Then
                strCond = strCond & " And O.CompanyId = " & Val(TxtCompany.Tag)
            End If
            If Val(TextBoxBuyerGroup.Tag) <> 0 Then
                strCond = strCond & " And O.BuyerGroupId = " & Val(TextBoxBuyerGroup.Tag)
            End If
            If Val(TxtBuyer.Tag) <> 0 Then
                strCond = strCond & " And O.BuyerId = " & Val(TxtBuyer.Tag)
            End If
            If Val(TxtFactory.Tag) <> 0 Then
                strCond = strCond & " And G.AccId = " & Val(TxtFactory.Tag)
            End If
            ' Val of the quoted Tag gives 0, so in practice the typed text drives this filter.
            ' Quotes inside a style are doubled, then each comma becomes "','": text "S1,S2"
            ' yields " And O.StyleNO in ('S1','S2')". Spaces around commas are kept, because only
            ' the ends of the text are trimmed.
            If Val(TxtStyle.Tag) <> 0 Or Trim(TxtStyle.Text) <> "" Then
                strCond = strCond & " And O.StyleNO in (" & "'" & Replace(Replace(Trim(TxtStyle.Text), "'", "''"), ",", "','") & "')"
            End If
            If Val(TextBoxDivision.Tag) <> 0 Then
                strCond = strCond & " And O.Division_ID = " & Val(TextBoxDivision.Tag)
            End If
            If Val(TextBoxGarment.Tag) <> 0 Then
                strCond = strCond & " And O.GarmentId = " & Val(TextBoxGarment.Tag)
            End If
            ' Index 1 keeps open orders (Closed = 'N') and index 2 keeps closed ones ('Y'). Any
            ' other index adds no status filter.
            If ComboBoxOrderStatus.SelectedIndex = 1 Then
                strCond = strCond & " And O.Closed = 'N' "
            ElseIf ComboBoxOrderStatus.SelectedIndex = 2 Then
                strCond = strCond & " And O.Closed = 'Y' "
            End If
            ' The date range applies only when CheckBox is ticked. BETWEEN includes both end
            ' dates, and DtToYMD formats both values.
            If CheckBox.Checked = True Then
                strCond = strCond & " And VWH.FacDelDate between '" & DtToYMD(Fromdate.Value) & "'"
                strCond = strCond & " And '" & DtToYMD(Todate.Value) & "'"
            End If
            ' Always appended, so results are limited to the user's permitted buyers. The value
            ' goes straight after "in", so it must read as a parenthesised SQL list.
            strCond = strCond & " And O.BuyerId in " & gblUserDet.strBuyerIds

            ' The whole condition travels as one string parameter. Each piece starts with " And ",
            ' so the text is built to follow a condition already present where the procedure uses
            ' it.
            oPara.ParameterName = "@StrCond"
            oPara.DbType = WovenServ.DbType.String
            oPara.Value = Trim(strCond)
            oParaAry = New WovenServ.SqlParameter() {oPara}

            If CheckBoxWithSummary.Checked = True Then
                ds = oDb.ReturnDatasetFromProcedure("USP_FactoryOrderSheet_WithSummary", oParaAry)
            Else
                ds = oDb.ReturnDatasetFromProcedure("USP_FactoryOrderSheet", oParaAry)
            End If

            Dim rptview As New frmRDLCReportViewer
            Dim RptPath As String
            ' Uses the same flag as the procedure choice above and the data source name below. The
            ' three must change together, or the layout will not find its dataset.
            If CheckBoxWithSummary.Checked = True Then
                RptPath = Application.StartupPath & "\RDLC\FactoryOrderReportWithSummary.rdlc"
            Else
                RptPath = Application.StartupPath & "\RDLC\FactoryOrderReport.rdlc"
            End If
            rptview.ReportViewer1.LocalReport.ReportPath = RptPath

            ' Both checks return before the viewer is shown, so an empty result only produces the
            ' message.
            If (ds.Tables.Count = 0) Then
                MsgBox("Record Not Found.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            If (ds.Tables(0).Rows.Count = 0) Then
                MsgBox("Record Not Found.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            Dim ReportParameterbuyer As New Microsoft.Reporting.WinForms.ReportParameter
            With ReportParameterbuyer
                .Name = "Buyer"
                If Len(TxtBuyer.Text) > 0 Then
                    .Values.Add(TxtBuyer.Text)
                Else
                    .Values.Add("")
                End If
            End With

            Dim ReportFactory As New Microsoft.Reporting.WinForms.ReportParameter
            With ReportFactory
                .Name = "Factory"
                If Len(TxtFactory.Text) > 0 Then
                    .Values.Add(TxtFactory.Text)
                Else
                    .Values.Add("")
                End If
            End With

            Dim ReportParameterstyle As New Microsoft.Reporting.WinForms.ReportParameter
            With ReportParameterstyle
                .Name = "Style"
                If Len(TxtStyle.Text) > 0 Then
                    .Values.Add(TxtStyle.Text)
                Else
                    .Values.Add("")
                End If
            End With

            ' Dates appear as day/month/year without zero padding, taken from the Day, Month and
            ' Year parts of each picker.
            Dim ReportParameterFromAndToDate As New Microsoft.Reporting.WinForms.ReportParameter
            With ReportParameterFromAndToDate
                .Name = "FromAndToDate"
                If CheckBox.Checked = True Then
                    .Values.Add("Factory Delivery Date : " & Day(Fromdate.Value).ToString & "/" & Month(Fromdate.Value).ToString & "/" & Year(Fromdate.Value).ToString & "  To Date : " & Day(Todate.Value).ToString & "/" & Month(Todate.Value).ToString _
                 & "/" & Year(Todate.Value).ToString)
                Else
                    .Values.Add("")
                End If
            End With

            Dim ReportParameterWithFabric As New Microsoft.Reporting.WinForms.ReportParameter
            With ReportParameterWithFabric
                .Name = "WithFabric"
                If CheckBoxwithFabric.Checked = True Then
                    .Values.Add("Yes")
                Else
                    .Values.Add("No")
                End If
            End With

            ' These five names must exist as parameters in both RDLC layouts, since SetParameters
            ' sends the same list to either one.
            Dim param As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            param.Add(ReportParameterbuyer)
            param.Add(ReportFactory)
            param.Add(ReportParameterstyle)
            param.Add(ReportParameterFromAndToDate)
            param.Add(ReportParameterWithFabric)

            ' Summary mode: for each row of the first table, matching rows of the second table
            ' supply distinct OrderNo values. Rows match on IPONo, compared with the numeric Val
            ' of the row's Ipono. The values are joined with commas into that row's OrderNos
            ' column, so both tables need these columns.
            If CheckBoxWithSummary.Checked = True Then
                Dim drs As DataRow()
                Dim i As Integer = 0
                Dim j As Integer

                For i = 0 To ds.Tables(0).Rows.Count - 1
                    drs = ds.Tables(1).Select(" IPONo='" & Val(ds.Tables(0).Rows(i).Item("Ipono")) & "'")
                    For j = 0 To drs.Length - 1
                        ' A comma is put before the accumulated list and around the candidate, so
                        ' ",A1," is looked up in ",A1,A2," and "A1" cannot match inside "BA1". The
                        ' text comparison also treats "a1" and "A1" as the same. For example,
                        ' order numbers A1, A2, A1 give "A1,A2,".
                        If InStr("," & strIpos, "," & Trim(drs(j)("OrderNo").ToString) & ",", CompareMethod.Text) = 0 Then
                            strIpos = (strIpos & Trim(drs(j)("OrderNo").ToString) & ",")
                        End If
                    Next
                    ' Drops the trailing comma, so "A1,A2," becomes "A1,A2". The list is then
                    ' emptied so the next row starts fresh.
                    If strIpos.Length > 0 Then strIpos = strIpos.Remove(strIpos.Length - 1, 1)
                    ds.Tables(0).Rows(i).Item("OrderNos") = CStr(strIpos)
                    strIpos = ""
                Next
                ' Marks the rewritten rows as unchanged before they are handed to the report.
                ds.Tables(0).AcceptChanges()

                ' The data source name must match the dataset name defined in the summary RDLC
                ' file, as the name below must for the plain layout.
                rptview.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("BMS_FactoryOrderSheetSummary_USP_FactoryOrderSheet_WithSummary", ds.Tables(0)))

            Else
                rptview.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("FOSDataset_USP_FactoryOrderSheet", ds.Tables(0)))
            End If

            rptview.ReportViewer1.LocalReport.SetParameters(param)
            rptview.ShowInTaskbar = True
            rptview.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            rptview.ReportViewer1.ZoomPercent = 100
            rptview.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            rptview.ReportViewer1.RefreshReport()
            rptview.TopMost = True
            rptview.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Builds an F2 key event and calls the KeyDown handler directly, so a label click follows the
    ''' same path as pressing F2.
    ''' </summary>
    Private Sub LabelBuyerGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelBuyerGroup.Click
        Dim e1 As New KeyEventArgs(Keys.F2)
        TextBoxBuyerGroup_KeyDown(sender, e1)
    End Sub

    ''' <summary>
    ''' Runs the lookup only when no group is chosen yet. To change the group, the user blanks the
    ''' box first, and KeyUp turns that into an empty Tag. The second argument is False here and
    ''' True in the plain buyer lookup. After a pick, focus moves on to the buyer box.
    ''' </summary>
    Private Sub TextBoxBuyerGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyerGroup.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            If Val(TextBoxBuyerGroup.Tag) <> 0 Then Exit Sub
            Dim ObjData As New clsGblSearch
            Dim BuyerProp As clsGblSearch.BuyerType
            BuyerProp = ObjData.BuyerHelp(Trim(TextBoxBuyerGroup.Text), False, 0)
            If Not BuyerProp.Ret Then
                Exit Sub
            End If
            TextBoxBuyerGroup.Text = BuyerProp.Buyer
            TextBoxBuyerGroup.Tag = BuyerProp.BuyerId
            TxtBuyer.Focus()
        End If
    End Sub
    Private Sub TextBoxBuyerGroup_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyerGroup.KeyUp
        If Trim(TextBoxBuyerGroup.Text) = "" Then
            TextBoxBuyerGroup.Tag = ""
        End If
    End Sub

    Private Sub LabelGarment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelGarment.Click
        Dim e1 As New KeyEventArgs(Keys.F2)
        TextBoxGarment_KeyDown(sender, e1)
    End Sub

    Private Sub TextBoxGarment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxGarment.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            GarmentHelp()
        End If
    End Sub

    Private Sub TextBoxGarment_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxGarment.KeyUp
        If Trim(TextBoxGarment.Text) = "" Then
            TextBoxGarment.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Skips the lookup when a garment is already chosen. When a division is chosen, the search is
    ''' narrowed to it with a D.DivID condition.
    ''' </summary>
    Private Sub GarmentHelp()
        If Val(TextBoxGarment.Tag) > 0 Then Exit Sub
        Dim clsData As New clsGblSearch
        Dim whereclause As String
        Dim GarmentProp As clsGblSearch.GarmentType
        GarmentProp = New clsGblSearch.GarmentType
        If Val(TextBoxDivision.Tag) > 0 Then
            whereclause = whereclause & " And D.DivID=" & Val(TextBoxDivision.Tag)
        End If
        GarmentProp = clsData.GarmentMaster(Trim(TextBoxGarment.Text), False, "", whereclause)
        If GarmentProp.Ret Then
            TextBoxGarment.Text = Trim(GarmentProp.Garment)
            TextBoxGarment.Tag = Val(GarmentProp.GarmentId)
        End If
    End Sub

    Private Sub LabelDivision_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelDivision.Click
        Dim e1 As New KeyEventArgs(Keys.F2)
        TextBoxDivision_KeyDown(sender, e1)
    End Sub

    ''' <summary>
    ''' Backspace clears both text and id at once, so a chosen division cannot be edited piece by
    ''' piece, only replaced.
    ''' </summary>
    Private Sub TextBoxDivision_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxDivision.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            DivisionMstHelp()
        ElseIf e.KeyCode = Keys.Back Then
            TextBoxDivision.Tag = 0
            TextBoxDivision.Text = ""
        End If
    End Sub

    Private Sub TextBoxDivision_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxDivision.KeyUp
        If Trim(TextBoxDivision.Text) = "" Then
            TextBoxDivision.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Writes the returned name and id straight into the box. GarmentHelp reads this id to narrow
    ''' its garment list.
    ''' </summary>
    Public Sub DivisionMstHelp()
        Dim ObjData As New clsGblSearch
        Dim DivProps As New clsGblSearch.DivisionType
        DivProps = New clsGblSearch.DivisionType
        DivProps = ObjData.DivisionMaster(Trim(TextBoxDivision.Text))
        TextBoxDivision.Text = Trim(DivProps.Division)
        TextBoxDivision.Tag = Val(DivProps.DivId)
        DivProps = Nothing
    End Sub

    Private Sub TxtCompany_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            CompanyHelp()
        End If
    End Sub

    Private Sub TxtCompany_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCompany.KeyUp
        If Trim(TxtCompany.Text) = "" Then
            TxtCompany.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Clear fills in the session company, so this lookup is skipped until the box is emptied. A
    ''' successful pick moves focus to the buyer group box.
    ''' </summary>
    Private Sub CompanyHelp()
        If Val(TxtCompany.Tag) <> 0 Then Exit Sub
        Dim ObjData As New clsGblSearch
        Dim CompanyProp As clsGblSearch.CompanyType
        CompanyProp = ObjData.CompanyHelp(Trim(TxtCompany.Text))
        If Not CompanyProp.Ret Then
            Exit Sub
        End If
        TxtCompany.Text = CompanyProp.Company
        TxtCompany.Tag = CompanyProp.CompanyId
        TextBoxBuyerGroup.Focus()
    End Sub

    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        Dim e1 As New KeyEventArgs(Keys.F2)
        TxtCompany_KeyDown(sender, e1)
    End Sub
End Class
