Option Explicit On
Option Strict Off
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing

''' <summary>
''' Lets a user pick a buyer, factory, season and one or more styles, load the matching order lines
''' into the GrdLCRequest grid, and open an LC request report for the rows left ticked. Each lookup
''' box keeps its chosen key in its Tag, where 0 or an empty string means no filter, and the KeyUp
''' handlers reset the Tag when the box is emptied. LoadGrid turns those Tags into a condition
''' string and calls the LCRequestOrderPrintForMerchant procedure through the web service.
''' LCRequestOrderPrint calls the same procedure again, this time filtered by the Ipono values of
''' the ticked grid rows plus the factory Tag. The Excel button is enabled only after a load returns
''' at least one table, so the report normally follows a grid load.
''' </summary>
Public Class FormLCRequestPrint

#Region "All Variables"
    ''' <summary>
    ''' One-based column indexes into GrdLCRequest, set through .Col before each .Text read or
    ''' write. They must match the grid's column layout, so inserting a column means renumbering
    ''' every constant after it.
    ''' </summary>
    Const COLSel = 1
    Const ColIpono = 2
    Const ColPONO = 3
    Const ColSTYLE = 4
    Const ColFactory = 5
    Const ColMODEL = 6
    Const ColARTICLE = 7
    Const ColSTYLENO = 8
    Const ColDESCRIPTION = 9
    Const ColCOUNTRY = 10
    Const ColDESTPORT = 11
    Const ColColORCODE = 12
    Const ColFABRIC = 13
    Const ColQty = 14
    Const ColFactoryDate = 15
    Const ColModeofShipment = 16
    Const ColFactoryPrice = 17
    Const ColZenritorPrice = 18
    Const ColProfitPerPC = 19
    Const ColProfit = 20
    Const ColFactoryValue = 21
    Const ColTorsatraValue = 22
    Const ColTorsatraProfit = 23
    Const ColModeofShipment1 = 24

    Const ColBuyerShipDate = 25
#End Region

#Region "TextBox Key down Events"

    ''' <summary>
    ''' Clicking a caption label fakes an F2 key press so the same lookup logic as the text box
    ''' runs. The label is passed as sender, which the key handlers ignore.
    ''' </summary>
    Private Sub LabelBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelBuyer.Click
        Dim KeyArgs As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TextBoxBuyer_KeyDown(sender, KeyArgs)
    End Sub
    Private Sub LabelFactory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelFactory.Click
        Dim KeyArgs As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TextBoxFactory_KeyDown(sender, KeyArgs)
    End Sub
    Private Sub LabelSeason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelSeason.Click
        Dim KeyArgs As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TextBoxSeason_KeyDown(sender, KeyArgs)
    End Sub
    Private Sub LabelStyle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelStyle.Click
        Dim KeyArgs As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TextBoxStyle_KeyDown(sender, KeyArgs)
    End Sub
    ''' <summary>
    ''' The Tag guard means that once a buyer has been picked and Tag holds its id, Enter or F2 no
    ''' longer reopens the lookup. The user must empty the box so that TextBoxBuyer_KeyUp resets the
    ''' Tag to 0. Other keys pass through without a search. On success the buyer name and id are
    ''' stored, and focus moves to the factory box if it is enabled.
    ''' </summary>
    Private Sub TextBoxBuyer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyer.KeyDown
        If Val(TextBoxBuyer.Tag) <> 0 Then Exit Sub
        Dim MySearch As New clsGblSearch
        Dim RetData As clsGblSearch.BuyerType
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            RetData = MySearch.BuyerHelp(Trim((TextBoxBuyer.Text)), False, 0)
            If RetData.Ret = True Then
                TextBoxBuyer.Text = Trim(RetData.Buyer)
                TextBoxBuyer.Tag = Val(RetData.BuyerId)
                If TextBoxFactory.Enabled = True Then TextBoxFactory.Focus()
            End If
        End If
    End Sub
    Private Sub TextBoxFactory_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxFactory.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            FactoryHelp()
        End If
    End Sub
    Private Sub TextBoxSeason_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSeason.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            SeasonHelp()
        End If
    End Sub
    Private Sub TextBoxStyle_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxStyle.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            stylehelp()
        End If
    End Sub
    ''' <summary>
    ''' Emptying the box clears the stored key, so LoadGrid stops filtering on it. Text made only of
    ''' spaces counts as empty after Trim.
    ''' </summary>
    Private Sub TextBoxBuyer_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyer.KeyUp
        If Trim((TextBoxBuyer.Text)) = "" Then
            TextBoxBuyer.Tag = 0
        End If
    End Sub
    Private Sub TextBoxFactory_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxFactory.KeyUp
        If Trim((TextBoxFactory.Text)) = "" Then
            TextBoxFactory.Tag = 0
        End If
    End Sub
    Private Sub TextBoxSeason_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSeason.KeyUp
        If Trim((TextBoxSeason.Text)) = "" Then
            TextBoxSeason.Tag = 0
        End If
    End Sub
    Private Sub TextBoxStyle_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxStyle.KeyUp
        If Trim((TextBoxStyle.Text)) = "" Then
            TextBoxStyle.Tag = 0
        End If
    End Sub
    ''' <summary>
    ''' There is no Tag guard here, unlike the buyer and season lookups, so each Enter or F2 reopens
    ''' the search with the current text as the starting filter. The extra clause limits the list to
    ''' accounts whose ACCTYPE is U or S. Any exception from the search is shown in a message box
    ''' rather than raised.
    ''' </summary>
    Private Sub FactoryHelp()
        Dim MySearch As New clsGblSearch
        Dim RetData As clsGblSearch.FactoryType1
        Try
            RetData = MySearch.FactoryHelp(Trim((TextBoxFactory.Text)), " AND ACCTYPE in ('U','S') ", "Factory Selection")
            If RetData.Ret = True Then
                TextBoxFactory.Text = Trim(RetData.FactoryName)
                TextBoxFactory.Tag = Val(RetData.FactoryId)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' The guard sits inside this helper, so the season lookup opens only while no season is
    ''' stored. Focus stays on the season box after a pick.
    ''' </summary>
    Private Sub SeasonHelp()
        If Val(TextBoxSeason.Tag) = 0 Then
            Dim MySearch As New clsGblSearch
            Dim RetData As clsGblSearch.SeasonType
            RetData = MySearch.SeasonMaster(Trim((TextBoxSeason.Text)))
            If RetData.Ret = True Then
                TextBoxSeason.Text = Trim(RetData.Season)
                TextBoxSeason.Tag = Val(RetData.SeasonId)
                TextBoxSeason.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds two parallel strings from a multi-select lookup of distinct Style values in
    ''' tblPrecosthdr. Text is the plain comma list shown to the user, and Tag is a quoted,
    ''' comma-separated list ready for an SQL IN clause, with single quotes doubled. For picks
    ''' O'Neil and X, Text becomes O'Neil,X and Tag becomes 'O''Neil','X'. If the lookup returns no
    ''' selection, both are left unchanged. The function returns no value.
    ''' </summary>
    Public Function stylehelp()
        Dim MySearch As clsGblSearch
        Dim Cond As String = " 1=1 "
        Dim RetData As New clsGblSearch.GeneralDistinctHlpMulti
        MySearch = New clsGblSearch
        RetData = MySearch.GeneralDistinctHelpMulti("Style", "Style", "tblPrecosthdr", Cond, TextBoxStyle.Text)
        If RetData.Ret = True Then
            TextBoxStyle.Text = RetData.RetVal(0)
            TextBoxStyle.Tag = "'" & Replace(RetData.RetVal(0), "'", "''") & "'"
            ' RetVal is treated as a zero-based array. Element 0 seeds both strings above and this
            ' loop appends the rest, so a single pick skips the loop.
            For i As Integer = 1 To UBound(RetData.RetVal)
                TextBoxStyle.Text = TextBoxStyle.Text & "," & RetData.RetVal(i)
                TextBoxStyle.Tag = TextBoxStyle.Tag & ",'" & Replace(RetData.RetVal(i), "'", "''") & "'"
            Next
        End If
        RetData = Nothing
    End Function
#End Region

#Region "LoadGrid"
    Private Function LoadGrid()

        Dim strcond As String = ""
        Dim spParameter(1) As Target.WovenServ.SqlParameter
        spParameter(0) = New WovenServ.SqlParameter
        spParameter(1) = New WovenServ.SqlParameter
        Dim FinalXml As New System.Xml.XmlDataDocument
        Dim StrResults As String
        Dim ds As New DataSet
        Dim oWS As New WovenServ.WovenService

        Try
            ' Clauses are appended only for positive ids. For buyer 7 and season 3 the condition
            ' is " And PC.BuyerId = 7 And OD.SeasonId = 3".
            If Val(TextBoxBuyer.Tag) > 0 Then strcond = strcond + " And PC.BuyerId = " & TextBoxBuyer.Tag
            If Val(TextBoxSeason.Tag) > 0 Then strcond = strcond + " And OD.SeasonId = " & TextBoxSeason.Tag


            ' The style test looks at the visible text but inserts the Tag, so this clause relies
            ' on stylehelp having filled the Tag with the quoted list.
            If Len(TextBoxStyle.Text) > 0 Then strcond = strcond + " and  PC.Style in(" & Trim(TextBoxStyle.Tag) & ")"
            spParameter(0).ParameterName = "@StrCond"
            spParameter(0).DbType = Target.WovenServ.DbType.String
            spParameter(0).Value = strcond
            spParameter(1).ParameterName = "@FactoryId"
            spParameter(1).DbType = Target.WovenServ.DbType.Int32
            spParameter(1).Value = Val(TextBoxFactory.Tag)

            StrResults = oWS.FillDatasetFromProcedure("LCRequestOrderPrintForMerchant", spParameter).OuterXml
            FinalXml.LoadXml(StrResults)
            ds = cnvtToDs(FinalXml)

            ' The grid is emptied before the result checks, so an empty result leaves it blank.
            GrdLCRequest.MaxRows = 0
            If ds.Tables.Count = 0 Then
                MsgBox("Records not Found!", MsgBoxStyle.Information, Me.Text)
                ButtonExcel.Enabled = False
                Exit Function
            End If
            ' The Excel button is enabled whenever at least one table comes back, even if that
            ' table has no rows.
            ButtonExcel.Enabled = True

            If ds.Tables.Count = 0 Then Exit Function
            If ds.Tables(0).Rows.Count = 0 Then Exit Function
            ' A table with fewer than five columns is not loaded, and the grid stays empty.
            If ds.Tables(0).Columns.Count < 5 Then Exit Function

            Dim i As Integer

            ' Every loaded row is ticked in COLSel, so by default the report covers all of them.
            ' The style value goes to ColSTYLENO, while ColSTYLE is left blank.
            For i = 0 To ds.Tables(0).Rows.Count - 1
                With GrdLCRequest
                    GrdLCRequest.MaxRows = GrdLCRequest.MaxRows + 1
                    .Row = i + 1
                    .Col = COLSel : .Text = 1
                    .Col = ColIpono : .Text = Trim(ds.Tables(0).Rows(i)("Ipono"))
                    .Col = ColPONO : .Text = Trim(ds.Tables(0).Rows(i)("Pono"))
                    .Col = ColSTYLE : .Text = ""
                    .Col = ColFactory : .Text = Trim(ds.Tables(0).Rows(i)("Factory"))
                    .Col = ColMODEL : .Text = Trim(ds.Tables(0).Rows(i)("ModelNo"))
                    .Col = ColARTICLE : .Text = Trim(ds.Tables(0).Rows(i)("Article"))
                    .Col = ColSTYLENO : .Text = Trim(ds.Tables(0).Rows(i)("Style"))
                    .Col = ColDESCRIPTION : .Text = Trim(ds.Tables(0).Rows(i)("GoodsDescription"))
                    .Col = ColCOUNTRY : .Text = Trim(ds.Tables(0).Rows(i)("Country"))
                    .Col = ColDESTPORT : .Text = Trim(ds.Tables(0).Rows(i)("Dest"))
                    .Col = ColColORCODE : .Text = Trim(ds.Tables(0).Rows(i)("Color"))
                    .Col = ColFABRIC : .Text = Trim(ds.Tables(0).Rows(i)("Fabric"))
                    .Col = ColQty : .Text = Trim(ds.Tables(0).Rows(i)("Total"))
                    ' The date, price, value and shipping columns are written for the first row
                    ' and then only when Article differs from the row before, so each run of equal
                    ' articles shows them once. For articles A, A, B, rows 1 and 3 get these
                    ' values and row 2 leaves them blank. The comparison is with the previous row
                    ' only, so the grouping depends on the procedure returning rows ordered by
                    ' article.
                    If i = 0 Then
                        .Col = ColFactoryDate : .Text = Trim(ds.Tables(0).Rows(i)("FactoryDate"))
                        .Col = ColModeofShipment : .Text = Trim(ds.Tables(0).Rows(i)("ShipMode"))
                        .Col = ColFactoryPrice : .Text = Trim(ds.Tables(0).Rows(i)("FactoryPrice"))
                        .Col = ColZenritorPrice : .Text = Trim(ds.Tables(0).Rows(i)("BuyerPrice"))
                        .Col = ColProfitPerPC : .Text = Trim(ds.Tables(0).Rows(i)("ProfitPerPc"))
                        .Col = ColProfit : .Text = Trim(ds.Tables(0).Rows(i)("ProfitPer"))
                        .Col = ColFactoryValue : .Text = Trim(ds.Tables(0).Rows(i)("FactoryValue"))
                        .Col = ColTorsatraValue : .Text = Trim(ds.Tables(0).Rows(i)("BuyerValue"))
                        .Col = ColTorsatraProfit : .Text = Trim(ds.Tables(0).Rows(i)("ProfitValue"))
                        .Col = ColModeofShipment1 : .Text = Trim(ds.Tables(0).Rows(i)("ModeofShipment"))
                        .Col = ColBuyerShipDate : .Text = Trim(ds.Tables(0).Rows(i)("ShipDt"))

                    Else
                        If Trim(ds.Tables(0).Rows(i - 1)("Article")) <> Trim(ds.Tables(0).Rows(i)("Article")) Then
                            .Col = ColFactoryDate : .Text = Trim(ds.Tables(0).Rows(i)("FactoryDate"))
                            .Col = ColModeofShipment : .Text = Trim(ds.Tables(0).Rows(i)("ShipMode"))
                            .Col = ColFactoryPrice : .Text = Trim(ds.Tables(0).Rows(i)("FactoryPrice"))
                            .Col = ColZenritorPrice : .Text = Trim(ds.Tables(0).Rows(i)("BuyerPrice"))
                            .Col = ColProfitPerPC : .Text = Trim(ds.Tables(0).Rows(i)("ProfitPerPc"))
                            .Col = ColProfit : .Text = Trim(ds.Tables(0).Rows(i)("ProfitPer"))
                            .Col = ColFactoryValue : .Text = Trim(ds.Tables(0).Rows(i)("FactoryValue"))
                            .Col = ColTorsatraValue : .Text = Trim(ds.Tables(0).Rows(i)("BuyerValue"))
                            .Col = ColTorsatraProfit : .Text = Trim(ds.Tables(0).Rows(i)("ProfitValue"))
                            .Col = ColModeofShipment1 : .Text = Trim(ds.Tables(0).Rows(i)("ModeofShipment"))
                            .Col = ColBuyerShipDate : .Text = Trim(ds.Tables(0).Rows(i)("ShipDt"))
                        End If
                    End If
                End With
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Function
#End Region

#Region "Buttons"
    Private Sub ButtonLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLoad.Click
        LoadGrid()
    End Sub
    Private Sub ButtonExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExcel.Click
        LCRequestOrderPrint()
    End Sub
    ''' <summary>
    ''' Collects the Ipono of every ticked row into an IN list, calls the same procedure with that
    ''' list and the factory Tag, and shows the RDLC report in a separate viewer form. Table 0 feeds
    ''' the report body, and row 0 of table 1 supplies the three totals.
    ''' </summary>
    Private Sub LCRequestOrderPrint()
        Dim spParameter(1) As Target.WovenServ.SqlParameter
        Dim Cond As String = " And OD.Ipono in ("
        spParameter(0) = New WovenServ.SqlParameter
        spParameter(1) = New WovenServ.SqlParameter
        Dim FinalXml As New System.Xml.XmlDataDocument
        Dim StrResults As String
        Dim ds As New DataSet
        Dim oWS As New WovenServ.WovenService

        Dim flag As Boolean = False
        For i As Integer = 1 To GrdLCRequest.MaxRows
            With GrdLCRequest
                .Row = i
                .Col = COLSel
                ' A row counts as ticked when COLSel reads 1. The Ipono cell goes through Val, so
                ' it is inserted as a number.
                If Val(.Text) = 1 Then
                    .Col = ColIpono : Cond = Cond & Val(.Text) & ","
                    flag = True
                End If
            End With

        Next

        ' The trailing comma is trimmed and the list closed, so ticked Iponos 12 and 15 give " And
        ' OD.Ipono in (12,15)". With nothing ticked the condition is empty, and only @FactoryId
        ' narrows the result.
        If flag = True Then
            Cond = Microsoft.VisualBasic.Left(Cond, Cond.Length - 1)
            Cond += ")"
        Else : Cond = ""
        End If
        spParameter(0).ParameterName = "@StrCond"
        spParameter(0).DbType = Target.WovenServ.DbType.String
        spParameter(0).Value = Cond
        spParameter(1).ParameterName = "@FactoryId"
        spParameter(1).DbType = Target.WovenServ.DbType.Int32
        spParameter(1).Value = Val(TextBoxFactory.Tag)

        StrResults = oWS.FillDatasetFromProcedure("LCRequestOrderPrintForMerchant", spParameter).OuterXml
        FinalXml.LoadXml(StrResults)
        ds = cnvtToDs(FinalXml)

        If ds.Tables.Count = 0 Then
            MsgBox("Records not Found!", MsgBoxStyle.Information, Me.Text)
            ButtonExcel.Enabled = False
            Exit Sub
        End If
        If ds.Tables.Count = 0 Then Exit Sub
        If ds.Tables(0).Rows.Count = 0 Then Exit Sub
        Dim frmRDLCReportViewer As New frmRDLCReportViewer
        Try
            ' The report file is read from an RDLC folder beside the executable.
            Dim ReportPath As String = Application.StartupPath & "\RDLC\LCRequestReport.rdlc"
            frmRDLCReportViewer.ReportViewer1.LocalReport.ReportPath = ReportPath

            Dim Tabureportparameter As Microsoft.Reporting.WinForms.ReportParameter = New Microsoft.Reporting.WinForms.ReportParameter
            Tabureportparameter.Name = "FactoryValue"
            ' Totals are formatted with two decimals, so 1234.5 becomes 1234.50. These parameter
            ' names must exist in the report, or SetParameters throws and the error is shown in
            ' the message box below.
            Tabureportparameter.Values.Add(Format(ds.Tables(1).Rows(0)("FactoryValue"), "#0.00"))

            Dim Tabureportparameter1 As Microsoft.Reporting.WinForms.ReportParameter = New Microsoft.Reporting.WinForms.ReportParameter
            Tabureportparameter1.Name = "BuyerValue"
            Tabureportparameter1.Values.Add(Format(ds.Tables(1).Rows(0)("BuyerValue"), "#0.00"))

            Dim Tabureportparameter2 As Microsoft.Reporting.WinForms.ReportParameter = New Microsoft.Reporting.WinForms.ReportParameter
            Tabureportparameter2.Name = "ProfitValue"
            Tabureportparameter2.Values.Add(Format(ds.Tables(1).Rows(0)("ProfitValue"), "#0.00"))

            Dim reportparameter As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            reportparameter.Add(Tabureportparameter)
            reportparameter.Add(Tabureportparameter1)
            reportparameter.Add(Tabureportparameter2)

            ' The data source name has to match the dataset name defined inside
            ' LCRequestReport.rdlc for the report to bind table 0.
            frmRDLCReportViewer.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("LCRequestOrderDataSet_LCRequestOrderPrintForMerchant", ds.Tables(0)))
            frmRDLCReportViewer.ReportViewer1.LocalReport.SetParameters(reportparameter)
            frmRDLCReportViewer.ShowInTaskbar = True
            frmRDLCReportViewer.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)

            frmRDLCReportViewer.ReportViewer1.ZoomPercent = 100
            frmRDLCReportViewer.ReportViewer1.RefreshReport()
            frmRDLCReportViewer.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, " LC Request Report")
        End Try
    End Sub
    ''' <summary>
    ''' An empty string works as no selection for the id Tags because they are read through Val,
    ''' which turns it into 0. The style Tag is used only when the style box has text. Both date
    ''' pickers go back to today, and focus returns to the buyer box.
    ''' </summary>
    Private Sub ClearControls()
        TextBoxBuyer.Text = "" : TextBoxBuyer.Tag = ""
        TextBoxSeason.Text = "" : TextBoxSeason.Tag = ""
        TextBoxFactory.Text = "" : TextBoxFactory.Tag = ""
        TextBoxStyle.Text = "" : TextBoxStyle.Tag = ""
        DateTimePickerFromDate.Value = Today
        DateTimePickerToDate.Value = Today
        GrdLCRequest.MaxRows = 0
        TextBoxBuyer.Focus()
    End Sub
    Private Sub ButtonClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClear.Click
        ClearControls()
    End Sub
    ''' <summary>
    ''' The form opens in the same cleared state that the Clear button produces.
    ''' </summary>
    Private Sub FormLCRequestPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ClearControls()
    End Sub
#End Region

End Class
