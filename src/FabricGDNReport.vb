Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO
Public Class FabricGDNReport
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Column positions in GridDetails, numbered from 1. View writes each result field to its
    ''' column, and GridDetails_ButtonClicked reads the ColIPO and colfabComp cell tags back, so any
    ''' renumbering must keep all of those uses in step with the grid's columns.
    ''' </summary>
    Public Const ColGdnno = 1
    Public Const ColGDNDate = 2
    Public Const colIssueTo = 3
    Public Const ColChallanRef = 4
    Public Const colBuyerGrp = 5
    Public Const colBuyer = 6
    Public Const colDivision = 7
    Public Const ColHOD = 8
    Public Const colSeason = 9
    Public Const ColIPO = 10
    Public Const ColSampleType = 11
    Public Const colFabricType = 12
    Public Const colFabricQuality = 13
    Public Const colfabComp = 14
    Public Const colGSM = 15
    Public Const colWidth = 16
    Public Const colcolor = 17
    Public Const colSupplier = 18
    Public Const colQtyIssued = 19
    Public Const colUnit = 20
    Public Const ColIssuedTostyle = 21
    Public Const colPreparedBy = 22
    Public Const colRemarks = 23
    Public Const colImage = 24
    ''' <summary>
    ''' Last swatch decoded in GridDetails_ButtonClicked; it is replaced on each image click and
    ''' passed to Compress for display.
    ''' </summary>
    Dim TempImg As Image
#Region " Windows Form Designer generated code "

	Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        View()
    End Sub
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Clear()
    End Sub
    ''' <summary>
    ''' Resets every filter to empty and sets the date range to the month ending at gDate. Both Text
    ''' and Tag are cleared because View tests Tag for several filters (buyer, fabric quality,
    ''' composition), and a stale id would keep filtering after its text is gone.
    ''' </summary>
    Private Sub Clear()
        txtChellanRef.Text = ""
        txtChellanRef.Tag = ""
        txtBuyer.Tag = ""
        txtBuyer.Text = ""
        txtIssueTo.Text = ""
        txtIssueTo.Tag = ""
        txtSampleType.Text = ""
        txtSampleType.Tag = ""
        txtStyle.Text = ""
        txtStyle.Tag = ""
        txtGDNNo.Text = ""
        txtGDNNo.Tag = ""
        txtFabricType.Text = ""
        txtFabricType.Tag = ""
        txtfabCompo.Text = ""
        txtfabCompo.Tag = ""
        txtGsm.Text = ""
        txtGsm.Tag = ""
        txtWidth.Text = ""
        txtColor.Text = ""
        txtIssueIpo.Text = ""
        ' AddMonths(-1) keeps the day where possible and clamps it otherwise: a gDate of 31 March
        ' gives a start of 28 or 29 February.
        dtpFromDate.Text = CDate(gDate).AddMonths(-1)
        dtpToDate.Text = CDate(gDate)
        ' Dropping to zero rows discards every previous result, then 16 empty rows are restored so
        ' the grid keeps its blank layout; View uses the same pair after a failed search.
        GridDetails.MaxRows = 0
        GridDetails.MaxRows = 16
        pnlImage.Visible = False
        ' Index 0 is the combo's no-filter entry: View, FabricGDNPrint and HeadeFrilter each skip
        ' the fabric type condition when it is selected.
        CmbFabricType.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Builds the filter condition from the boxes, asks the service to run uspFabricGDNREport with
    ''' it, and fills one grid row per returned record. An exception from the service, the XML
    ''' conversion or a missing column ends in a message box rather than propagating.
    ''' </summary>
    Private Sub View()
        Try
            Dim str As String
            Dim ws As New WovenServ.WovenService
            Dim Param As New WovenServ.SqlParameter
            ' Each fragment starts with " and ", so any subset of filters joins into one condition
            ' string. Numeric filters use Val, which yields 0 for empty or non-numeric text, so a
            ' blank or 0 box means no filter: Val("") and Val("abc") both skip the condition.
            If Val(txtCompany.Tag) <> 0 Then
                str = " and fih.Company_id= " & Val(txtCompany.Tag)
            End If
            ' Text filters are trimmed and their single quotes doubled so the value stays inside
            ' one SQL literal: O'Brien is sent as 'O''Brien'.
            If Trim(txtChellanRef.Text) <> "" Then
                str = str & " and fid.Challan_Ref= '" & Replace(Trim(txtChellanRef.Text), "'", "''") & "'"
            End If
            If CmbFabricType.SelectedIndex <> 0 Then
                str = str & " and fd.FabricTypeNew= '" & CType(Trim(CmbFabricType.SelectedItem), String).ToString & "'"
            End If
            If Val(txtBuyer.Tag) <> 0 Then
                str = str & " and fd.BuyerId= " & Val(txtBuyer.Tag)
            End If
            If Trim(txtIssueTo.Text) <> "" Then
                str = str & "  and fih.Issue_to = '" & Replace(Trim(txtIssueTo.Text), "'", "''") & "'"
            End If
            If Trim(txtSampleType.Text) <> "" Then
                str = str & " and fd.Sample_Type= '" & Replace(Trim(txtSampleType.Text), "'", "''") & "'"
            End If
            If Trim(txtStyle.Text) <> "" Then
                str = str & " and fd.Style = '" & Replace(Trim(txtStyle.Text), "'", "''") & "'"
            End If
            ' The GDN number is matched from the typed text through Val, not from Tag, so a number
            ' typed without the lookup still filters.
            If Val(txtGDNNo.Text) <> 0 Then
                str = str & " and Gdn_no= " & Val(txtGDNNo.Text)
            End If
            If Val(txtFabricType.Tag) <> 0 Then
                str = str & " and fd.Fabric_Type= " & Val(txtFabricType.Tag)
            End If
            ' Composition and fabric quality filter on their Tag ids only, so text typed without
            ' picking a lookup result adds no condition.
            If Val(txtfabCompo.Tag) <> 0 Then
                str = str & "  and FabComp= " & Val(txtfabCompo.Tag)
            End If
            If Val(txtGsm.Text) <> 0 Then
                str = str & "  and GSM=" & Val(txtGsm.Text)
            End If

            If Val(txtWidth.Text) <> 0 Then
                str = str & "  and Width=" & Val(txtWidth.Text)
            End If
            If Trim(txtColor.Text) <> "" Then
                str = str & " and Color = '" & Replace(Trim(txtColor.Text), "'", "''") & "'"
            End If
            If Trim(txtIssueIpo.Text) <> "" Then
                str = str & " and Issue_To_Style = '" & Replace(Trim(txtIssueIpo.Text), "'", "''") & "'"
            End If
            ' The date range is always appended. SQL Server style 112 turns Gdn_date into yyyymmdd
            ' text, so BETWEEN compares strings, and the bounds from DtToYMD must be in that same
            ' form for the order to hold; both ends are inclusive.
            str = str & " and convert(varchar(10),fih.Gdn_date,112) between '" & DtToYMD(CDate(dtpFromDate.Text)) & "' and '" & DtToYMD(CDate(dtpToDate.Text)) & "'"
            Param.ParameterName = "@Strcond"
            Param.DbType = WovenServ.DbType.String
            ' The whole condition travels as one string parameter, received by the procedure as
            ' @Strcond.
            Param.Value = str
            Dim params() As WovenServ.SqlParameter = {Param}
            Dim DSXml As String
            ' The service result is read as XML text and turned back into a DataSet by GetDataSet;
            ' DS is the form-level dataset that FabricGDNPrint also replaces.
            DSXml = ws.FillDatasetFromProcedure("uspFabricGDNREport", params).OuterXml

            DS = GetDataSet(DSXml, "")
            ' Three empty cases are handled alike: no dataset, a dataset without tables, and a
            ' first table with no rows. Each reports "Record not found", resets the grid to 16
            ' blank rows and leaves.
            If DS Is Nothing Then
                MsgBox("Record not found", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                With GridDetails
                    .MaxRows = 0
                    .MaxRows = 16
                End With
                Exit Sub
            End If
            If DS.Tables.Count <= 0 Then
                MsgBox("Record not found", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                With GridDetails
                    .MaxRows = 0
                    .MaxRows = 16
                End With
                Exit Sub
            End If
            If DS.Tables(0).Rows.Count = 0 Then
                MsgBox("Record not found", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                With GridDetails
                    .MaxRows = 0
                    .MaxRows = 16
                End With
                Exit Sub
            End If
            With GridDetails
                ' The grid is sized to exactly the returned row count, so fewer than 16 results
                ' leave no blank padding rows.
                .MaxRows = DS.Tables(0).Rows.Count
                Dim i As Integer
                For i = 0 To DS.Tables(0).Rows.Count - 1
                    ' Grid rows start at 1, so data row i goes to grid row i+1.
                    .Row = i + 1 : .Col = ColGdnno : .Text = Val(DS.Tables(0).Rows(i).Item("Gdn_no"))
                    .Row = i + 1 : .Col = ColGDNDate : .Text = Trim(DS.Tables(0).Rows(i).Item("Gdn_date"))
                    ' The IPO cell shows "Ipo_No / Style", and its CellTag keeps FabRecDtlid; the
                    ' tag is set right after .Col = ColIPO so it lands on this cell, where the
                    ' image button reads it.
                    .Row = i + 1 : .Col = ColIPO : .Text = Trim(DS.Tables(0).Rows(i).Item("Ipo_No")) & " / " & Trim(DS.Tables(0).Rows(i).Item("Style"))
                    .CellTag = Val(Trim(DS.Tables(0).Rows(i).Item("FabRecDtlid")))
                    .Row = i + 1 : .Col = colBuyerGrp : .Text = Trim(DS.Tables(0).Rows(i).Item("BuyerGroup"))
                    .Row = i + 1 : .Col = colBuyer : .Text = Trim(DS.Tables(0).Rows(i).Item("Buyer"))
                    .Row = i + 1 : .Col = colDivision : .Text = Trim(DS.Tables(0).Rows(i).Item("Division"))
                    .Row = i + 1 : .Col = ColHOD : .Text = Trim(DS.Tables(0).Rows(i).Item("HOD"))
                    .Row = i + 1 : .Col = colSeason : .Text = Trim(DS.Tables(0).Rows(i).Item("Season"))
                    ' The challan cell combines reference and received date as "ref - date".
                    .Row = i + 1 : .Col = ColChallanRef : .Text = Trim(DS.Tables(0).Rows(i).Item("Challan_Ref")) & " - " & Trim(DS.Tables(0).Rows(i).Item("Receiveddate"))
                    .Row = i + 1 : .Col = ColSampleType : .Text = Trim(DS.Tables(0).Rows(i).Item("SampleType"))
                    ' The data column FabricType goes to the Fabric Quality column and
                    ' FabricTypeNew to the Fabric Type column, matching the combo filter on
                    ' fd.FabricTypeNew.
                    .Row = i + 1 : .Col = colFabricQuality : .Text = Trim(DS.Tables(0).Rows(i).Item("FabricType"))
                    .Row = i + 1 : .Col = colFabricType : .Text = Trim(DS.Tables(0).Rows(i).Item("FabricTypeNew"))
                    .Row = i + 1 : .Col = colfabComp : .Text = Trim(DS.Tables(0).Rows(i).Item("FabComp"))
                    ' The composition cell's CellTag holds Sno, read back as the second argument
                    ' to SwatchImageRetrive when the image button is clicked.
                    .CellTag = Val(DS.Tables(0).Rows(i).Item("Sno"))
                    .Row = i + 1 : .Col = colGSM : .Text = Val(DS.Tables(0).Rows(i).Item("GSM"))
                    .Row = i + 1 : .Col = colWidth : .Text = Val(DS.Tables(0).Rows(i).Item("Width"))
                    .Row = i + 1 : .Col = colcolor : .Text = Trim(DS.Tables(0).Rows(i).Item("Color"))
                    .Row = i + 1 : .Col = colSupplier : .Text = Trim(DS.Tables(0).Rows(i).Item("AccName"))
                    ' Quantity is shown with three decimals: 12.5 becomes "12.500" and 0 becomes
                    ' "0.000".
                    .Row = i + 1 : .Col = colQtyIssued : .Text = Format(Val(DS.Tables(0).Rows(i).Item("Issue_Qty")), "#0.000")
                    .Row = i + 1 : .Col = colUnit : .Text = Trim(DS.Tables(0).Rows(i).Item("UOMDesc"))
                    .Row = i + 1 : .Col = ColIssuedTostyle : .Text = Trim(DS.Tables(0).Rows(i).Item("Issue_To_Style"))
                    .Row = i + 1 : .Col = colRemarks : .Text = Trim(DS.Tables(0).Rows(i).Item("Remarks"))
                    .Row = i + 1 : .Col = colIssueTo : .Text = Trim(DS.Tables(0).Rows(i).Item("Issue_To"))
                    .Row = i + 1 : .Col = colPreparedBy : .Text = Trim(DS.Tables(0).Rows(i).Item("UserName"))
                Next i
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Repeats View's condition building line for line so the printed report covers the same
    ''' records the grid would show, then displays the first table through the GDNReport.rdlc local
    ''' report instead of the grid. On an empty result it resets the grid and warns, as View does.
    ''' Each call creates a new viewer form and shows it non-modally, so several reports can be open
    ''' at once.
    ''' </summary>
    Private Function FabricGDNPrint()
        Try
            Dim str As String
            Dim ws As New WovenServ.WovenService
            Dim Param As New WovenServ.SqlParameter
            If Val(txtCompany.Tag) <> 0 Then
                str = " and fih.Company_id= " & Val(txtCompany.Tag)
            End If
            If Trim(txtChellanRef.Text) <> "" Then
                str = str & " and fid.Challan_Ref= '" & Replace(Trim(txtChellanRef.Text), "'", "''") & "'"
            End If
            If CmbFabricType.SelectedIndex <> 0 Then
                str = str & " and fd.FabricTypeNew= '" & CType(Trim(CmbFabricType.SelectedItem), String).ToString & "'"
            End If
            If Val(txtBuyer.Tag) <> 0 Then
                str = str & " and fd.BuyerId= " & Val(txtBuyer.Tag)
            End If
            If Trim(txtIssueTo.Text) <> "" Then
                str = str & "  and fih.Issue_to = '" & Replace(Trim(txtIssueTo.Text), "'", "''") & "'"
            End If
            If Trim(txtSampleType.Text) <> "" Then
                str = str & " and fd.Sample_Type= '" & Replace(Trim(txtSampleType.Text), "'", "''") & "'"
            End If
            If Trim(txtStyle.Text) <> "" Then
                str = str & " and fd.Style = '" & Replace(Trim(txtStyle.Text), "'", "''") & "'"
            End If
            If Val(txtGDNNo.Text) <> 0 Then
                str = str & " and Gdn_no= " & Val(txtGDNNo.Text)
            End If
            If Val(txtFabricType.Tag) <> 0 Then
                str = str & " and fd.Fabric_Type= " & Val(txtFabricType.Tag)
            End If
            If Val(txtfabCompo.Tag) <> 0 Then
                str = str & "  and FabComp= " & Val(txtfabCompo.Tag)
            End If
            If Val(txtGsm.Text) <> 0 Then
                str = str & "  and GSM=" & Val(txtGsm.Text)
            End If

            If Val(txtWidth.Text) <> 0 Then
                str = str & "  and Width=" & Val(txtWidth.Text)
            End If
            If Trim(txtColor.Text) <> "" Then
                str = str & " and Color = '" & Replace(Trim(txtColor.Text), "'", "''") & "'"
            End If
            If Trim(txtIssueIpo.Text) <> "" Then
                str = str & " and Issue_To_Style = '" & Replace(Trim(txtIssueIpo.Text), "'", "''") & "'"
            End If
            str = str & " and convert(varchar(10),fih.Gdn_date,112) between '" & DtToYMD(CDate(dtpFromDate.Text)) & "' and '" & DtToYMD(CDate(dtpToDate.Text)) & "'"
            Param.ParameterName = "@Strcond"
            Param.DbType = WovenServ.DbType.String
            Param.Value = str
            Dim params() As WovenServ.SqlParameter = {Param}
            Dim DSXml As String
            DSXml = ws.FillDatasetFromProcedure("uspFabricGDNREport", params).OuterXml

            DS = GetDataSet(DSXml, "")
            If DS Is Nothing Then
                MsgBox("Record not found", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                With GridDetails
                    .MaxRows = 0
                    .MaxRows = 16
                End With
                Exit Function
            End If
            If DS.Tables.Count <= 0 Then
                MsgBox("Record not found", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                With GridDetails
                    .MaxRows = 0
                    .MaxRows = 16
                End With
                Exit Function
            End If
            If DS.Tables(0).Rows.Count = 0 Then
                MsgBox("Record not found", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                With GridDetails
                    .MaxRows = 0
                    .MaxRows = 16
                End With
                Exit Function
            End If

            ' The report file is loaded from the RDLC folder under the application's startup
            ' directory, so it must be present there.
            Dim rptForm As New frmRDLCReportViewer
            Dim reportPath As String = System.Windows.Forms.Application.StartupPath + "\RDLC\GDNReport.rdlc"
            rptForm.ReportViewer1.LocalReport.ReportPath = reportPath

            ' The names CompanyName, DateBw and Filter must match parameters defined in
            ' GDNReport.rdlc; SetParameters rejects names the report does not define.
            Dim RepParam1 As New Microsoft.Reporting.WinForms.ReportParameter
            RepParam1.Name = "CompanyName"
            RepParam1.Values.Add(Trim(gblCompDet.Company))
            Dim RepParam2 As New Microsoft.Reporting.WinForms.ReportParameter
            RepParam2.Name = "DateBw"
            ' DateBw uses the pickers' displayed text, so the heading shows dates in the picker's
            ' format rather than the form sent to the procedure.
            RepParam2.Values.Add("GDN Date From " & dtpFromDate.Text & " to " & dtpToDate.Text)
            Dim RepParam5 As New Microsoft.Reporting.WinForms.ReportParameter
            RepParam5.Name = "Filter"
            RepParam5.Values.Add(HeadeFrilter)
            Dim ReportParams As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            ReportParams.Add(RepParam1)
            ReportParams.Add(RepParam2)
            ReportParams.Add(RepParam5)

            ' The data source name must match the dataset name inside the report definition, or
            ' the report cannot bind its rows.
            rptForm.ReportViewer1.LocalReport.DataSources.Add( _
                New Microsoft.Reporting.WinForms.ReportDataSource("GDNReportDs_uspFabricGDNREport", DS.Tables(0)))
            rptForm.ReportViewer1.LocalReport.SetParameters(ReportParams)
            rptForm.ShowInTaskbar = True
            rptForm.ReportViewer1.RefreshReport()
            rptForm.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    Private Sub lblChallanRef_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblChallanRef.Click
        ChallenHelp()
    End Sub
    ''' <summary>
    ''' Builds the readable filter summary passed as the report's Filter parameter, following View's
    ''' conditions except company and dates. The result accumulates in the function name: with buyer
    ''' ABC and GSM 180 chosen it returns " ,Buyer : ABC , GSM :180". Fabric quality and composition
    ''' appear as their numeric Tag ids, not their names.
    ''' </summary>
    Private Function HeadeFrilter() As String
        HeadeFrilter = ""
        If Trim(txtChellanRef.Text) <> "" Then
            HeadeFrilter = HeadeFrilter & " Supplier Challan No :" & Trim(txtChellanRef.Text)
        End If
        If CmbFabricType.SelectedIndex <> 0 Then
            HeadeFrilter = HeadeFrilter & " ,Fabric Type : " & CType(Trim(CmbFabricType.SelectedItem), String).ToString
        End If
        If Val(txtBuyer.Tag) <> 0 Then
            HeadeFrilter = HeadeFrilter & " ,Buyer : " & Trim(txtBuyer.Text)
        End If
        If Trim(txtIssueTo.Text) <> "" Then
            HeadeFrilter = HeadeFrilter & "  ,Issue To : " & Trim(txtIssueTo.Text)
        End If
        If Trim(txtSampleType.Text) <> "" Then
            HeadeFrilter = HeadeFrilter & " ,Sample Type : " & Trim(txtSampleType.Text)
        End If
        If Trim(txtStyle.Text) <> "" Then
            HeadeFrilter = HeadeFrilter & " ,Style : " & Trim(txtStyle.Text)
        End If
        If Val(txtGDNNo.Text) <> 0 Then
            HeadeFrilter = HeadeFrilter & ",GDN No : " & Val(txtGDNNo.Text)
        End If
        If Val(txtFabricType.Tag) <> 0 Then
            HeadeFrilter = HeadeFrilter & ", Fabric Quality : " & Val(txtFabricType.Tag)
        End If
        If Val(txtfabCompo.Tag) <> 0 Then
            HeadeFrilter = HeadeFrilter & " , Fabric composition : " & Val(txtfabCompo.Tag)
        End If
        If Val(txtGsm.Text) <> 0 Then
            HeadeFrilter = HeadeFrilter & " , GSM :" & Val(txtGsm.Text)
        End If

        If Val(txtWidth.Text) <> 0 Then
            HeadeFrilter = HeadeFrilter & " , Width : " & Val(txtWidth.Text)
        End If
        If Trim(txtColor.Text) <> "" Then
            HeadeFrilter = HeadeFrilter & " , Color : " & Trim(txtColor.Text)
        End If
        If Trim(txtIssueIpo.Text) <> "" Then
            HeadeFrilter = HeadeFrilter & " , Issue To Style : " & Trim(txtIssueIpo.Text)
        End If

    End Function
    ''' <summary>
    ''' Opens the fabric receipt lookup, restricted to the current company when one is set, and
    ''' copies the chosen challan reference into the box. Only Text is filled, since View filters
    ''' the challan by Text. sCond starts as Nothing, which concatenation treats as an empty string.
    ''' </summary>
    Private Sub ChallenHelp()
        Dim sCond As String
        If Val(txtCompany.Tag) <> 0 Then
            sCond = sCond & " And company_id = " & Val(txtCompany.Tag)
        End If
        Dim gs As New clsGblSearch
        Dim FabRecRet As clsGblSearch.FabricReceiptType = Nothing
        FabRecRet = gs.FabricReceiptHelp(Trim(txtChellanRef.Text), sCond, True, "")
        If FabRecRet.Ret = True Then
            txtChellanRef.Text = FabRecRet.ChallanRef
        End If
    End Sub
    Private Sub lblBuyer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        BuyerHelp()
    End Sub
    ''' <summary>
    ''' Buyer lookup; a cancelled search (Ret False) leaves both fields untouched. On success Tag
    ''' receives BuyerId, which View uses as fd.BuyerId and StyleHelp uses to narrow the IPO
    ''' choices.
    ''' </summary>
    Private Sub BuyerHelp()
        Dim gs As New clsGblSearch
        Dim BuyRet As clsGblSearch.BuyerType
        BuyRet = gs.BuyerHelp(Trim(txtBuyer.Text), True, 0)
        If BuyRet.Ret = False Then
            Exit Sub
        End If
        txtBuyer.Text = BuyRet.Buyer
        txtBuyer.Tag = BuyRet.BuyerId
    End Sub
    Private Sub lblIssueTo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblIssueTo.Click
        IssutoHelp()
    End Sub
    ''' <summary>
    ''' Fills only the Issue To text, which View matches against fih.Issue_to.
    ''' </summary>
    Private Sub IssutoHelp()
        Dim gs As New clsGblSearch
        Dim IssueToRet As clsGblSearch.FabricIssueType = Nothing
        IssueToRet = gs.FabIssueToHelp(Trim(txtIssueTo.Text), "")
        If IssueToRet.Ret = True Then
            txtIssueTo.Text = IssueToRet.issueTo
        End If
    End Sub
    Private Sub lblsampleType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblsampleType.Click
        SampleHelp()
    End Sub
    ''' <summary>
    ''' Sample type lookup seeded with the current text. The assignment sits in an empty Try, so an
    ''' error while reading the result leaves the box unchanged and shows no message.
    ''' </summary>
    Private Sub SampleHelp()
        Dim gs As clsGblSearch
        Dim SampTypeRet As New clsGblSearch.SType
        gs = New clsGblSearch
        GridDetails.Row = GridDetails.ActiveRow : GridDetails.Col = ColSampleType
        SampTypeRet = gs.SampleTypeMaster(Trim(txtSampleType.Text))
        Try
            txtSampleType.Text = SampTypeRet.SampleType
        Catch ex As Exception
        End Try
    End Sub
    Private Sub lblIpoNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblIpoNo.Click
        StyleHelp()
    End Sub
    ''' <summary>
    ''' IPO lookup limited to the logged-in company from gblCompDet, to the chosen buyer when a
    ''' buyer id is in Tag, and to records with Closed='N'. The chosen Style goes to Text, which
    ''' View filters on, and Ipono goes to Tag.
    ''' </summary>
    Private Sub StyleHelp()
        Dim gs As New clsGblSearch
        Dim sCond1 As String = ""
        Dim IpoRet As New clsGblSearch.IPONO
        If Val(gblCompDet.CompanyId) > 0 Then
            sCond1 = sCond1 & " and CompanyId=" & Val(gblCompDet.CompanyId)
        End If
        If Val(txtBuyer.Tag) > 0 Then
            sCond1 = sCond1 & " and BuyerID=" & Val(txtBuyer.Tag)
        End If
        sCond1 = sCond1 & " and Closed='N'"
        IpoRet = gs.IPOHelp(Trim(txtStyle.Text), sCond1, False, True, True, 3)
        ' DoEvents lets pending window messages, such as repaints after the lookup closes, run
        ' before the boxes are updated.
        Application.DoEvents()

        If IpoRet.Ret = True Then
            txtStyle.Text = IpoRet.Style
            txtStyle.Tag = IpoRet.Ipono
        End If
    End Sub
    Private Sub lblFabComp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFabComp.Click
        FabCompoHelp()
    End Sub
    ''' <summary>
    ''' Composition lookup; Text and Tag are assigned from the result without checking Ret, so they
    ''' take whatever ContentMaster returns. View filters on the Tag id as FabComp.
    ''' </summary>
    Private Sub FabCompoHelp()
        Dim gs As clsGblSearch
        Dim ContentRet As New clsGblSearch.ContentType
        gs = New clsGblSearch
        ContentRet = gs.ContentMaster(Trim(txtfabCompo.Text), True, "F", True)
        txtfabCompo.Text = ContentRet.Content
        txtfabCompo.Tag = ContentRet.ContentId
    End Sub
    Private Sub lblGDNNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGDNNo.Click
        GDNHelp()
    End Sub
    ''' <summary>
    ''' GDN number lookup limited to the current company. The number goes to Text, which View reads
    ''' with Val; FabricIssue_id goes to Tag.
    ''' </summary>
    Private Sub GDNHelp()
        Dim scond As String
        If Val(txtCompany.Tag) <> 0 Then
            scond = scond & " And company_id = " & Val(txtCompany.Tag)
        End If
        Dim gs As New clsGblSearch
        Dim InRet As clsGblSearch.FabricIssueType = Nothing
        InRet = gs.FabricIssueHelp(Trim(txtGDNNo.Text), scond, True)
        If InRet.Ret = True Then
            txtGDNNo.Text = Trim(InRet.Gdn_no)
            txtGDNNo.Tag = Val(InRet.FabricIssue_id)
        End If
    End Sub
    ''' <summary>
    ''' Runs on form load and takes the company from gblCompDet before Clear. View and the lookups
    ''' read txtCompany.Tag as the company filter, and a 0 there drops the company condition.
    ''' </summary>
    Private Sub FabricGRNReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtCompany.Text = Trim(gblCompDet.Company)
        txtCompany.Tag = Val(gblCompDet.CompanyId)
        pnlImage.Visible = False
        Clear()
    End Sub

	Private Sub lblFabricType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFabricType.Click
        FAbricType()
    End Sub
    ''' <summary>
    ''' Fabric quality lookup; like FabCompoHelp, it assigns Text and Tag without checking Ret. The
    ''' TypeId in Tag becomes the fd.Fabric_Type filter.
    ''' </summary>
    Private Sub FAbricType()
        Dim gs As clsGblSearch
        Dim ItemtypeRet As New clsGblSearch.ItemType
        gs = New clsGblSearch
        ItemtypeRet = gs.ItemTypeMaster(Trim(txtFabricType.Text), True, "F", True)
        txtFabricType.Text = ItemtypeRet.ItemType
        txtFabricType.Tag = ItemtypeRet.TypeId
    End Sub
	Private Sub lblGSM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGSM.Click
        GSMHelp()
    End Sub
	''' <summary>
	''' GSM lookup always starts from an empty search string rather than the typed value; only a
	''' confirmed choice (Ret True) replaces txtGsm.
	''' </summary>
	Private Sub GSMHelp()
        Dim gs As New clsGblSearch
        Dim sCond As String
        Dim ItemRet As New clsGblSearch.ItemCodeType
		ItemRet = gs.GSMFabMasterHelp(Trim(""), sCond, True, 5, "O")
		If ItemRet.Ret = True Then txtGsm.Text = ItemRet.GSM
	End Sub
    Private Sub lblWidth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblWidth.Click
        WidthHelp()
    End Sub

    ''' <summary>
    ''' WidthHelp and ColorHelp share FabRecWidthcolorHelp. The third argument is True here and
    ''' False in ColorHelp, and each copies only its own field from the result.
    ''' </summary>
    Private Sub WidthHelp()
        Dim gs As New clsGblSearch
        Dim ItemRet As New clsGblSearch.FabricReceiptType
        ItemRet = gs.FabRecWidthcolorHelp(Trim(txtWidth.Text), True, True, 0)
        If ItemRet.Ret = True Then txtWidth.Text = ItemRet.Width
    End Sub
    Private Sub lblColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblColor.Click
        ColorHelp()
    End Sub
    Private Sub ColorHelp()
        Dim gs As New clsGblSearch
        Dim ItemRet As New clsGblSearch.FabricReceiptType
        ItemRet = gs.FabRecWidthcolorHelp(Trim(txtColor.Text), True, False, 0)
        If ItemRet.Ret = True Then txtColor.Text = ItemRet.Color
    End Sub
    Private Sub lblIssueToIPO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblIssueToIPO.Click
        IssueToiIPOHelp()
    End Sub
    ''' <summary>
    ''' Fills the Issue To Style filter, which View matches against Issue_To_Style.
    ''' </summary>
    Private Sub IssueToiIPOHelp()
        Dim gs As New clsGblSearch
        Dim IssueStyleRet As New clsGblSearch.FabricIssueType
        IssueStyleRet = gs.FabricIssueToStyle(Trim(txtIssueIpo.Text), "", True, 1, "O")
        If IssueStyleRet.Ret = True Then txtIssueIpo.Text = IssueStyleRet.IssueToStyle
    End Sub

#End Region

	''' <summary>
	''' F2 or Enter in a filter box opens that box's lookup, seeded with the current text; the other
	''' KeyDown handlers below follow the same pattern.
	''' </summary>
	Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
		If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
			BuyerHelp()
		End If
	End Sub
	Private Sub txtSampleType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSampleType.KeyDown
		If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
			SampleHelp()
		End If
	End Sub
	Private Sub txtStyle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyDown
		If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
			StyleHelp()
		End If
	End Sub
	Private Sub txtChellanRef_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtChellanRef.KeyDown
		If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
			ChallenHelp()
		End If
	End Sub
	Private Sub txtGDNNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGDNNo.KeyDown
		If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
			GDNHelp()
		End If
	End Sub
	Private Sub txtFabricType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFabricType.KeyDown
		If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
			FAbricType()
		End If
	End Sub
	Private Sub txtfabCompo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtfabCompo.KeyDown
		If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
			FabCompoHelp()
		End If
	End Sub
	Private Sub txtGsm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGsm.KeyDown
		If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
			GSMHelp()
		End If
	End Sub
    Private Sub txtWidth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWidth.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            WidthHelp()
        End If
    End Sub
    Private Sub txtColor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtColor.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            ColorHelp()
        End If
    End Sub
    Private Sub txtIssueIpo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIssueIpo.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            IssueToiIPOHelp()
        End If
    End Sub
    Private Sub txtIssueTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIssueTo.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            IssutoHelp()
        End If
    End Sub
    ''' <summary>
    ''' Clicking this picture hides the swatch panel; Escape in the grid does the same.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        pnlImage.Visible = False
    End Sub
    Private Sub GridDetails_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetails.KeyDownEvent
        If e.keyCode = Windows.Forms.Keys.Escape Then
            pnlImage.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Handles the grid's button cells, and only the image column acts. It reads the two ids View
    ''' left in the row's cell tags, fetches the swatch from the service and shows a scaled copy in
    ''' the image panel.
    ''' </summary>
    Private Sub GridDetails_ButtonClicked(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_ButtonClickedEvent) Handles GridDetails.ButtonClicked
        With GridDetails
            Select Case .ActiveCol
                Case colImage
                    ' Display field image in Swatch image field (photobox)
                    .Row = .ActiveRow : .Col = ColIPO
                    ' FabRecDtlid comes from the IPO cell's tag and the composition value from the
                    ' colfabComp cell's tag, both set in View; on a blank row both give 0 through
                    ' Val.
                    Dim FabRecDtlid As Long
                    FabRecDtlid = Val(.CellTag)
                    .Col = colfabComp
                    Dim fabcompo As Integer
                    fabcompo = Val(.CellTag)
                    ' This DataSet is local, so the form-level DS filled by View and
                    ' FabricGDNPrint is not replaced.
                    Dim DS As New DataSet
                    Dim ws As New WovenServ.WovenService
                    DS = ws.SwatchImageRetrive(FabRecDtlid, fabcompo)
                    Try
                        If DS.Tables.Count > 0 Then
                            ' Only images longer than 10 bytes are shown. A result table with no
                            ' rows makes Rows(0) throw, and that error, like one from a null
                            ' image, ends in the message box below.
                            If Val(DS.Tables(0).Rows(0).Item("SwatImage").length) > 10 Then
                                Dim aryImage() As Byte
                                aryImage = DS.Tables(0).Rows(0).Item("SwatImage")
                                Dim ms As New System.IO.MemoryStream(aryImage)
                                TempImg = Image.FromStream(ms)
                                Try
                                    ' A copy is written to disk when possible; a failed write is
                                    ' ignored and the image is still shown.
                                    TempImg.Save("C:\TempPhoto.jpeg")
                                Catch
                                End Try
                                Call Compress(TempImg)
                                With pbImage
                                    .SizeMode = PictureBoxSizeMode.CenterImage
                                    .BorderStyle = BorderStyle.Fixed3D
                                End With
                            End If
                        End If
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                    End Try
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Scales the image to fit pbImage while keeping its aspect ratio, then shows the panel. Wide
    ''' images take the box width: 800x400 in a 200-wide box gives Ratio 2 and a 200x100 thumbnail.
    ''' Other images, including square ones, take the box height: 300x600 in a 150-high box gives
    ''' Ratio 0.5 and 75x150. Double results are rounded when stored in the Integer sizes.
    ''' </summary>
    Private Sub Compress(ByVal img As System.Drawing.Image)
        Dim Ht, Wd As Integer
        Dim Ratio As Double
        If img.Width > img.Height Then
            Wd = pbImage.Width : Ratio = img.Width / img.Height : Ht = Wd / Ratio
        Else
            Ht = pbImage.Height : Ratio = img.Width / img.Height : Wd = Ht * Ratio
        End If
        pnlImage.Visible = True
        pbImage.Image = img.GetThumbnailImage(Wd, Ht, Nothing, New IntPtr)
    End Sub
    ''' <summary>
    ''' Print runs its own query rather than reading the grid, so it does not need View to have run
    ''' first.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        FabricGDNPrint()
    End Sub
    ''' <summary>
    ''' When a box is emptied, its Tag is cleared too, so an id-based filter such as the buyer id
    ''' stops applying once the text is gone; the KeyUp handlers below do the same for the other
    ''' boxes.
    ''' </summary>
    Private Sub txtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyUp
        If Len(txtBuyer.Text) = 0 Then txtBuyer.Tag = ""
    End Sub
    Private Sub txtIssueTo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIssueTo.KeyUp
        If Len(txtIssueTo.Text) = 0 Then txtIssueTo.Tag = ""
    End Sub
    Private Sub txtSampleType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSampleType.KeyUp
        If Len(txtSampleType.Text) = 0 Then txtSampleType.Tag = ""
    End Sub
    Private Sub txtStyle_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyUp
        If Len(txtStyle.Text) = 0 Then txtStyle.Tag = ""
    End Sub
    Private Sub txtIssueIpo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIssueIpo.KeyUp
        If Len(txtIssueIpo.Text) = 0 Then txtIssueIpo.Tag = ""
    End Sub
    Private Sub txtChellanRef_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtChellanRef.KeyUp
        If Len(txtChellanRef.Text) = 0 Then txtChellanRef.Tag = ""
    End Sub
    Private Sub txtGDNNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGDNNo.KeyUp
        If Len(txtGDNNo.Text) = 0 Then txtGDNNo.Tag = ""
    End Sub
    Private Sub txtFabricType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFabricType.KeyUp
        If Len(txtFabricType.Text) = 0 Then txtFabricType.Tag = ""
    End Sub
    Private Sub txtfabCompo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtfabCompo.KeyUp
        If Len(txtfabCompo.Text) = 0 Then txtfabCompo.Tag = ""
    End Sub
    Private Sub txtGsm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGsm.KeyUp
        If Len(txtGsm.Text) = 0 Then txtGsm.Tag = ""
    End Sub
    Private Sub txtWidth_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWidth.KeyUp
        If Len(txtWidth.Text) = 0 Then txtWidth.Tag = ""
    End Sub
    Private Sub txtColor_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtColor.KeyUp
        If Len(txtColor.Text) = 0 Then txtColor.Tag = ""
    End Sub
End Class
