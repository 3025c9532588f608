' Builds the trim purchase order print preview and handles several of the form's controls: the
' attachment link, adding and deleting grid rows, the select-all checkbox, the source combo and
' the bill-address checkbox. Print runs nine stored procedures, each keyed by the purchase order
' id held in TextBoxPONo.Tag. It binds six of the result tables to the RDLC report as data
' sources. The style, buyer and order-number rows are joined into comma-separated report
' parameters, and the total amount is turned into words. Row changes in GridTrimDetails go through
' Add_Delete_Row, which recalculates the amount after each insert or delete.
Imports System.Xml
Imports Target.WovenServ
Imports Microsoft.Reporting.WinForms
Imports System.IO
Partial Public Class FormTrimPurchase
    Inherits System.Windows.Forms.Form

#Region "General Form - Event"

    ''' <summary>
    ''' Sets the report path before the data sources and SetParameters are supplied, because
    ''' LocalReport checks parameters against the loaded report definition. The viewer is then
    ''' refreshed and shown without blocking.
    ''' </summary>
    Private Sub Print()

        Dim DSTrimPurchaseOrder_Company As New DataSet
        Dim DSTrimPurchaseOrder_Header As New DataSet
        Dim DSTrimPurchaseOrder_Details As New DataSet
        Dim DSTrimPurchaseOrder_Terms As New DataSet
        Dim DSTrimPurchaseOrder_DeliveryAddress As New DataSet
        Dim DSTrimPurchaseOrder_Vendor As New DataSet
        Dim DSTrimPurchaseOrder_Style As New DataSet
        Dim DSTrimPurchaseOrder_Buyer As New DataSet
        Dim DSTrimPurchaseOrder_OrderNo As New DataSet
        Dim ReportParameterBuyer As ReportParameter
        Dim ReportParameterStyle As ReportParameter
        Dim ReportParameterLogoPath As ReportParameter
        Dim ObjWord As IsstNumberintoWords.IsstNumberintoWords
        Dim ReportParameterWords As ReportParameter
        Dim ObjService As New WovenService
        Dim ObjParam As New SqlParameter
        Dim SqlPrms() As SqlParameter
        Dim ReportPath As String
        Dim ReportView As frmRDLCReportViewer
        Dim ReportParameterOrderNo As ReportParameter

        Dim ObjRead As New XmlDataDocument
        Dim i As Integer
        Dim StyleValues As String
        Dim BuyerValues As String
        Dim OrdernoValues As String
        Dim StoreLogo As String
        Dim StoreStyleValues As String
        Dim strPoNo As String
        Dim strPoDate As String

        BuyerValues = ""
        OrdernoValues = ""
        ' One parameter object is shared by all nine procedure calls, and each call wraps it in a
        ' new array. Val turns a non-numeric Tag into 0.
        ObjParam.ParameterName = "@Trim_Po_Id"
        ObjParam.DbType = DbType.Int32
        ObjParam.Value = Val(TextBoxPONo.Tag)
        SqlPrms = New SqlParameter() {ObjParam}
        DSTrimPurchaseOrder_Company = ObjService.ReturnDatasetFromProcedure("TrimPurchaseOrder_Company", SqlPrms)

        ' Each procedure is called through a fresh WovenService instance, and every call passes
        ' the same purchase order id.
        ObjRead = New XmlDataDocument()
        ObjService = New WovenService()
        SqlPrms = New SqlParameter() {ObjParam}
        DSTrimPurchaseOrder_Header = ObjService.ReturnDatasetFromProcedure("TrimPurchaseOrder_Header", SqlPrms)

        ObjRead = New XmlDataDocument()
        ObjService = New WovenService()
        SqlPrms = New SqlParameter() {ObjParam}
        DSTrimPurchaseOrder_Details = ObjService.ReturnDatasetFromProcedure("TrimPurchaseOrder_Details", SqlPrms)

        ObjRead = New XmlDataDocument()
        ObjService = New WovenService()
        SqlPrms = New SqlParameter() {ObjParam}
        DSTrimPurchaseOrder_Terms = ObjService.ReturnDatasetFromProcedure("TrimPurchaseOrder_Terms", SqlPrms)

        ObjRead = New XmlDataDocument()
        ObjService = New WovenService()
        SqlPrms = New SqlParameter() {ObjParam}
        DSTrimPurchaseOrder_DeliveryAddress = ObjService.ReturnDatasetFromProcedure("TrimPurchaseOrder_DeliveryAddress", SqlPrms)

        ObjRead = New XmlDataDocument()
        ObjService = New WovenService()
        SqlPrms = New SqlParameter() {ObjParam}
        DSTrimPurchaseOrder_Vendor = ObjService.ReturnDatasetFromProcedure("TrimPurchaseOrder_Vendor", SqlPrms)

        ObjRead = New XmlDataDocument()
        ObjService = New WovenService()
        SqlPrms = New SqlParameter() {ObjParam}
        DSTrimPurchaseOrder_Style = ObjService.ReturnDatasetFromProcedure("TrimPurchaseOrder_Style", SqlPrms)

        ObjRead = New XmlDataDocument()
        ObjService = New WovenService()
        SqlPrms = New SqlParameter() {ObjParam}
        DSTrimPurchaseOrder_Buyer = ObjService.ReturnDatasetFromProcedure("TrimPurchaseOrder_Buyer", SqlPrms)

        ObjRead = New XmlDataDocument()
        ObjService = New WovenService()
        SqlPrms = New SqlParameter() {ObjParam}
        DSTrimPurchaseOrder_OrderNo = ObjService.ReturnDatasetFromProcedure("TrimPurchaseOrder_OrderNo", SqlPrms)


        ReportView = New frmRDLCReportViewer

        ReportPath = Application.StartupPath & "\RDLC\TrimPurchaseOrderPrint.rdlc"
        ReportView.ReportViewer1.LocalReport.ReportPath = ReportPath
        ' Joins the style values with a trailing comma and then drops the last character, so rows
        ' "A" and "B" give "A,B," and then "A,B". With no rows, StyleValues stays Nothing, and
        ' that is what the Style parameter receives.
        If DSTrimPurchaseOrder_Style.Tables(0).Rows.Count > 0 Then
            For i = 0 To DSTrimPurchaseOrder_Style.Tables(0).Rows.Count - 1
                StoreStyleValues += DSTrimPurchaseOrder_Style.Tables(0).Rows(i).Item("Style") & ","
            Next
            If Trim(StoreStyleValues).Length > 0 Then
                StyleValues = Microsoft.VisualBasic.Left(Trim(StoreStyleValues), Trim(StoreStyleValues).Length - 1)
            End If
        End If
        ' Only the first header row is read. If the header table is empty, strPoNo and strPoDate
        ' stay Nothing when they are passed to ConvertToEnglishWords.
        If DSTrimPurchaseOrder_Header.Tables(0).Rows.Count > 0 Then
            strPoNo = DSTrimPurchaseOrder_Header.Tables(0).Rows(0).Item("integerpart")
            strPoDate = DSTrimPurchaseOrder_Header.Tables(0).Rows(0).Item("realpart")
        End If
        ReportParameterWords = New ReportParameter
        ObjWord = New IsstNumberintoWords.IsstNumberintoWords
        ' Val stops at the first character it cannot parse, so a total shown as "1,250.50" reaches
        ' the converter as 1.
        Dim AmountInWords As String = ObjWord.ConvertToEnglishWords(Val(TextBoxTotalAmount.Text), 2, strPoNo, strPoDate, " & ")

        ReportParameterWords.Name = "Words"
        ReportParameterWords.Values.Add(AmountInWords)

        ReportParameterStyle = New ReportParameter
        ReportParameterStyle.Name = "Style"
        ReportParameterStyle.Values.Add(StyleValues)

        For i = 0 To DSTrimPurchaseOrder_Buyer.Tables(0).Rows.Count - 1
            BuyerValues += Trim(DSTrimPurchaseOrder_Buyer.Tables(0).Rows(i).Item("Buyer"))
            BuyerValues = Trim(BuyerValues) & ","
        Next
        BuyerValues = Microsoft.VisualBasic.Left(BuyerValues, Math.Max(0, BuyerValues.Length - 1))
        ReportParameterBuyer = New ReportParameter
        ReportParameterBuyer.Name = "Buyer"
        ReportParameterBuyer.Values.Add(BuyerValues)

        ' Joins order numbers the same way as buyers, including the empty case that yields "".
        For i = 0 To DSTrimPurchaseOrder_OrderNo.Tables(0).Rows.Count - 1
            OrdernoValues += Trim(DSTrimPurchaseOrder_OrderNo.Tables(0).Rows(i).Item("OrderNo"))
            OrdernoValues = Trim(OrdernoValues) & ","
        Next
        OrdernoValues = Microsoft.VisualBasic.Left(OrdernoValues, Math.Max(0, OrdernoValues.Length - 1))
        ReportParameterOrderNo = New ReportParameter
        ReportParameterOrderNo.Name = "OrderNo"
        ReportParameterOrderNo.Values.Add(OrdernoValues)
        ReportParameterLogoPath = New ReportParameter
        ReportParameterLogoPath.Name = "LogoPath"
        ' The logo is read from the application folder and passed with a "File:" prefix, which the
        ' report can only load because EnableExternalImages is set below. If the file is missing,
        ' an empty value is sent instead.
        StoreLogo = Application.StartupPath & "\Companylogo.jpeg"
        If File.Exists(StoreLogo) Then
            StoreLogo = "File:" & StoreLogo
            ReportParameterLogoPath.Values.Add(StoreLogo)
        Else
            ReportParameterLogoPath.Values.Add("")
        End If
        ' These parameter names must match the parameters declared in TrimPurchaseOrderPrint.rdlc,
        ' or SetParameters fails.
        Dim ReportParam As New List(Of ReportParameter)
        ReportParam.Add(ReportParameterStyle)
        ReportParam.Add(ReportParameterBuyer)
        ReportParam.Add(ReportParameterOrderNo)
        ReportParam.Add(ReportParameterWords)
        ReportParam.Add(ReportParameterLogoPath)
        ReportView.ReportViewer1.LocalReport.EnableExternalImages = True
        ' The data source names must match the dataset names inside the RDLC. Style, buyer and
        ' order number are not bound as tables; they reach the report only through the parameters
        ' above.
        ReportView.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("TrimPurchase_DataSet_TrimPurchaseOrder_Company", DSTrimPurchaseOrder_Company.Tables(0)))
        ReportView.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("TrimPurchase_DataSet_TrimPurchaseOrder_Header", DSTrimPurchaseOrder_Header.Tables(0)))
        ReportView.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("TrimPurchase_DataSet_TrimPurchaseOrder_Details", DSTrimPurchaseOrder_Details.Tables(0)))
        ReportView.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("TrimPurchase_DataSet_TrimPurchaseOrder_Terms", DSTrimPurchaseOrder_Terms.Tables(0)))
        ReportView.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("TrimPurchase_DataSet_TrimPurchaseOrder_DeliveryAddress", DSTrimPurchaseOrder_DeliveryAddress.Tables(0)))
        ReportView.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("TrimPurchase_DataSet_TrimPurchaseOrder_Vendor", DSTrimPurchaseOrder_Vendor.Tables(0)))
        ReportView.ReportViewer1.LocalReport.SetParameters(ReportParam)
        ' Opens in print layout at full-page zoom. Show is non-modal, so Print returns while the
        ' preview stays open on top.
        ReportView.ShowInTaskbar = True
        ReportView.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        ReportView.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.FullPage
        ReportView.ReportViewer1.ZoomPercent = 100
        ReportView.ReportViewer1.RefreshReport()
        ReportView.TopMost = True
        ReportView.Show()
    End Sub

    ''' <summary>
    ''' Puts the form's DataAttach into AttachmentDs before the modal attachment dialog opens. After
    ''' the dialog closes, whatever AttachmentDs holds is copied back to DataAttach, and
    ''' AttachmentDs is then reset to an empty dataset.
    ''' </summary>
    Private Sub LabelAttachment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelAttachment.Click
        AttachmentDs = New DataSet
        AttachmentDs = DataAttach
        Dim objForm As New FormFileAttachment
        objForm.ShowDialog()
        DataAttach = AttachmentDs
        AttachmentDs = New DataSet
    End Sub

    ''' <summary>
    ''' On add, MaxRows grows first so that InsertRows has room for a row after the active one, and
    ''' the cursor moves to column 1 of that new row. On delete, the active row is removed before
    ''' MaxRows shrinks, and the cursor stays at the same row index, which now holds the following
    ''' row. Either way, CalculateAmount runs afterwards so the totals match the grid.
    ''' </summary>
    Private Sub Add_Delete_Row(ByVal grdName As AxFPUSpreadADO.AxfpSpread, ByVal AddRow As Boolean)
        With grdName
            If AddRow = True Then
                .MaxRows = .MaxRows + 1
                .InsertRows(.ActiveRow + 1, 1)
                .SetActiveCell(1, .ActiveRow + 1)
                .Focus()
            Else
                .DeleteRows(.ActiveRow, 1)
                .MaxRows = .MaxRows - 1
                .SetActiveCell(1, .ActiveRow)
                .Focus()
            End If
        End With

        CalculateAmount()
    End Sub

#End Region

    ''' <summary>
    ''' Deletes the active row of GridTrimDetails.
    ''' </summary>
    Private Sub btnSizeSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSizeSub.Click
        Add_Delete_Row(GridTrimDetails, False)
    End Sub

#Region "Grid - Event"

    ''' <summary>
    ''' Writes 1 or 0 into column 1 of each grid row from 1 to MaxRows. When the grid has no rows,
    ''' the loop does nothing.
    ''' </summary>
    Private Sub CheckBoxSelect_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxSelect.CheckedChanged
        Dim i As Integer
        If CheckBoxSelect.Checked Then
            For i = 1 To GridTrimDetails.MaxRows
                With GridTrimDetails
                    .Row = i
                    .Col = 1
                    .Text = 1
                End With
            Next
        Else
            For i = 1 To GridTrimDetails.MaxRows
                With GridTrimDetails
                    .Row = i
                    .Col = 1
                    .Text = 0
                End With
            Next
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Index 0 loads the LS and LFS types, and any other index loads IS, IBS and IFS. Both lists
    ''' start with "All", which is reselected each time, so changing the source resets the type
    ''' filter.
    ''' </summary>
    Private Sub ComboBoxSource_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxSource.SelectedIndexChanged
        If ComboBoxSource.SelectedIndex = 0 Then
            ComboBoxSourceType.Items.Clear()
            ComboBoxSourceType.Items.AddRange(New Object() {"All", "LS", "LFS"})
            ComboBoxSourceType.SelectedIndex = 0
        Else
            ComboBoxSourceType.Items.Clear()
            ComboBoxSourceType.Items.AddRange(New Object() {"All", "IS", "IBS", "IFS"})
            ComboBoxSourceType.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Copies the delivery address only at the moment the box is checked, so later delivery edits
    ''' are not mirrored. Unchecking the box clears all four bill-address fields.
    ''' </summary>
    Private Sub CheckBoxSameAs_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxSameAs.CheckedChanged
        If CheckBoxSameAs.Checked = True Then
            TextBoxBillAddress1.Text = TextBoxDeliveryAddress1.Text
            TextBoxBillAddress2.Text = TextBoxDeliveryAddress2.Text
            TextBoxBillAddress3.Text = TextBoxDeliveryAddress3.Text
            TextBoxBillAddress4.Text = TextBoxDeliveryAddress4.Text
        Else
            TextBoxBillAddress1.Text = ""
            TextBoxBillAddress2.Text = ""
            TextBoxBillAddress3.Text = ""
            TextBoxBillAddress4.Text = ""
        End If
    End Sub
End Class
