' Loads, checks, locks, logs and prints a letter-of-credit request on this form. EditRetrive pulls
' one request from the WovenService, fills the header controls and GridLCRequest, locks rows whose
' LCEntryStatus is "Y" through Make_Static, and fills factory currency (and, for new entries,
' factory FOB) through ReteriveFactoryPrice. DetailValidate_ToSave then walks the grid before a
' save, HistorySave records the operation through shared Common fields, and LCRequestPrint renders
' the request into an RDLC viewer. The grid is read and written through a shared Row/Col cursor,
' so every cell access depends on which Row and Col were set last, including by helper calls.
Option Strict Off
Option Explicit On

Imports Microsoft
Imports Microsoft.Reporting.WinForms

Imports Target.Common
Partial Public Class FormLCRequest
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when at least one row is selected or closed and every such row passes the
    ''' checks below. On the first failure it shows a message, puts the focus on the offending cell
    ''' and returns False. If the grid has zero rows, the loop is skipped and the "at least one row"
    ''' message fires.
    ''' </summary>
    Private Function DetailValidate_ToSave() As Boolean

        Dim strBuyerCurr As String
        Dim strFactoryCurr As String
        Dim Flag As Boolean
        Dim dblBuyerFOB As Double
        Dim dblFactoryFOB As Double
        Dim dblFactFOBsheet As Double

        ' The result is set to False up front, so an early Exit Function or a caught exception
        ' both report failure.
        DetailValidate_ToSave = False
        Flag = False
        Dim dblCosting As Double
        dblCosting = 0
        dblFactoryFOB = 0
        dblBuyerFOB = 0
        dblFactFOBsheet = 0
        Dim intRowCnt As Integer
        Try
            With GridLCRequest
                strBuyerCurr = ""
                strFactoryCurr = ""
                For intRowCnt = 1 To .MaxRows
                    dblBuyerFOB = 0.0
                    dblFactoryFOB = 0.0
                    .Row = intRowCnt
                    .Col = 1
                    ' A row takes part when column 1 holds 1 (ticked) or "Closed", the label
                    ' Make_Static writes. Rows locked on retrieval are therefore checked and
                    ' counted too.
                    If Val(.Text) = 1 Or LCase(Trim(.Text)) = "closed" Then
                        .Col = 3
                        ' Column 3's CellTag carries the order id written by EditRetrive, so an
                        ' empty or zero tag means no order was chosen for the row.
                        If Val(.CellTag) = 0 Then
                            MsgBox("Select the Ipono", MsgBoxStyle.Information, Me.Text)
                            TabControlLcRequest.SelectedIndex = 0
                            .SetActiveCell(3, intRowCnt)
                            .Focus()
                            Exit Function
                        End If

                        .Col = 8
                        If (Trim(.Text) = "") Then
                            MsgBox("Enter the Goods Description", MsgBoxStyle.Information, Me.Text)
                            TabControlLcRequest.SelectedIndex = 0
                            .SetActiveCell(8, intRowCnt)
                            .Focus()
                            Exit Function
                        End If
                        .Col = 9
                        If (Trim(.Text) = "") Then
                            MsgBox("Enter the Dest.", MsgBoxStyle.Information, Me.Text)
                            TabControlLcRequest.SelectedIndex = 0
                            .SetActiveCell(9, intRowCnt)
                            .Focus()
                            Exit Function
                        End If
                        .Col = COLMODEOFSHIPMENT
                        If (Trim(.Text) = "") Then
                            MsgBox("Enter the Mode Of Shipment", MsgBoxStyle.Information, Me.Text)
                            TabControlLcRequest.SelectedIndex = 0
                            .SetActiveCell(COLMODEOFSHIPMENT, intRowCnt)
                            .Focus()
                            Exit Function
                        End If
                        .Col = COLFactoryFOB
                        dblFactoryFOB = Val(.Text)
                        If Val(.Text) = 0 Then
                            MsgBox("Enter the FactoryFOB", MsgBoxStyle.Information, Me.Text)
                            TabControlLcRequest.SelectedIndex = 0
                            .SetActiveCell(COLFactoryFOB, intRowCnt)
                            .Focus()
                            Exit Function
                        End If
                        ' Column 6's CellTag holds the factory currency set by
                        ' ReteriveFactoryPrice, and COLBuyerFOB's CellTag holds the buyer
                        ' currency; both feed the comparison below.
                        .Col = 6
                        strFactoryCurr = Trim(.CellTag)
                        .Col = COLBuyerFOB
                        strBuyerCurr = Trim(.CellTag)
                        dblBuyerFOB = Val(.Text)
                        If Val(.Text) = 0 Then
                            MsgBox("Enter the BuyerFOB", MsgBoxStyle.Information, Me.Text)
                            TabControlLcRequest.SelectedIndex = 0

                            .SetActiveCell(COLBuyerFOB, intRowCnt)
                            .Focus()
                            Exit Function
                        End If
                        ' Flag is only reached after all required fields of the row have passed,
                        ' so it proves at least one complete row exists.
                        Flag = True
                        .Col = 16
                        dblCosting = dblCosting + Val(.Text)
                        ' FOBs are compared only when the currencies match case-insensitively. For
                        ' example, "USD" and "usd" with factory 5.2 and buyer 5.0 are rejected,
                        ' while "USD" against "EUR" skips the check.
                        If LCase(Trim(strBuyerCurr)) = LCase(Trim(strFactoryCurr)) Then
                            If dblFactoryFOB > dblBuyerFOB Then
                                MsgBox("Factory FOB should not be more than Buyer FOB", MsgBoxStyle.Information, Me.Text)
                                .SetActiveCell(COLFactoryFOB, intRowCnt)
                                .Focus()
                                Exit Function
                            End If
                        End If
                        .Col = COLFactoryFOB
                        ' COLFactoryFOB's CellTag holds the FOB from the factory order sheet. For
                        ' example, a tag of 5.5 with an entered 5.2 asks the "less than" question,
                        ' and answering No aborts with False. Equal values ask nothing.
                        dblFactFOBsheet = Val(.CellTag)
                        If dblFactFOBsheet > dblFactoryFOB Then
                            If MsgBox("Factory FOB less than Factory order sheet Factory FOB! Do you want to continue?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                                .SetActiveCell(COLFactoryFOB, intRowCnt)
                                .Focus()
                                Exit Function
                            End If
                        ElseIf dblFactFOBsheet < dblFactoryFOB Then
                            If MsgBox("Factory FOB more than Factory order sheet Factory FOB! Do you want to continue?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                                .SetActiveCell(COLFactoryFOB, intRowCnt)
                                .Focus()
                                Exit Function
                            End If
                        End If
                    End If
                Next
                If Flag = False Then
                    MsgBox("Select Atleast One Row In LC Request Details", MsgBoxStyle.Information, Me.Text)
                    TabControlLcRequest.SelectedIndex = 0
                    .SetActiveCell(1, 1)
                    .Focus()
                    Exit Function
                End If


            End With
            DetailValidate_ToSave = True
        Catch ex As Exception
            ' Any runtime error is only shown; the function still returns False.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Function

    Private Sub HistorySave(ByVal reason As String)
        ' The history values are passed through shared Common fields rather than arguments, so
        ' every field must be assigned before SaveHistory is called. OpType supplies the
        ' transaction type.
        Common.History_Form_Id = 38
        Common.History_Transaction_Comments = "LC No : " & Trim(TextBoxLCReqNo.Text) & _
            ",LC No : " & Trim(TextBoxLCReqNo.Text) & " LC DT : " & Trim(DateTimePickerLCReqDate.Text) & _
            " Factory : " & Trim(TextBoxFactory.Text)
        Common.History_Transaction_Type = OpType
        Common.History_TrackChanges = Microsoft.VisualBasic.Left(Trim(" "), 200)
        Common.History_Reason = reason
        SaveHistory()
    End Sub


    ''' <summary>
    ''' Locks one grid row after an LC entry exists for it: each listed column becomes static text
    ''' with a pink background (255,128,128), and column 1 is relabelled "Closed". The numeric
    ''' columns (order quantity, buyer amount, column 16) are right-aligned.
    ''' </summary>
    Private Sub Make_Static(ByVal ActiveRow As Integer)
        Dim COLOR As Color = System.Drawing.Color.FromArgb(255, 128, 128)
        With GridLCRequest
            .Row = ActiveRow
            .Col = 1
            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
            .Text = "Closed"
            .BackColor = COLOR
            .Col = 2
            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
            .BackColor = COLOR
            .Col = 3
            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
            .BackColor = COLOR
            .Col = 4
            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
            .BackColor = COLOR
            .Col = 5
            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
            .BackColor = COLOR
            .Col = 6
            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
            .BackColor = COLOR
            .Col = 7
            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
            .BackColor = COLOR
            .Col = 8
            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
            .BackColor = COLOR
            .Col = 9
            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
            .BackColor = COLOR
            .Col = COLMODEOFSHIPMENT
            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
            .BackColor = COLOR
            .Col = COLBuyerCurr
            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
            .BackColor = COLOR
            .Col = COLFactoryCurr
            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
            .BackColor = COLOR
            .Col = COLORDQTY
            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
            .BackColor = COLOR
            .Col = COLBuyerAMOUNT
            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
            .BackColor = COLOR
            .Col = 16
            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
            .BackColor = COLOR
        End With
    End Sub
    ''' <summary>
    ''' Fills the form from request intLCRequestNo. Table 0 supplies the single header row, and
    ''' table 1 supplies one grid row per detail. Nothing changes when the header table is empty.
    ''' </summary>
    Private Function EditRetrive(ByVal intLCRequestNo As Integer)
        Dim objWovenServDs As New WovenServ.WovenService
        Dim objwovenDOM As New Xml.XmlDocument
        Dim dsRetrive As New DataSet, rowPosition As Integer, dr As DataRow

        dsRetrive = New DataSet
        dsRetrive = objWovenServDs.LCRequestRetrive(intLCRequestNo)
        rowPosition = 0
        If dsRetrive.Tables(0).Rows.Count = 0 Then Exit Function
        With dsRetrive
            Try
                dr = dsRetrive.Tables(0).Rows(0)
                Me.TextBoxBuyer.Text = Trim(CStr(dr("Buyer")))
                Me.TextBoxBuyer.Tag = Val(dr("BuyerId"))
                Me.TextBoxFactory.Text = Trim(CStr(dr("FACTORYNAME")))
                Me.TextBoxFactory.Tag = Val(dr("FACTORYID"))
                Me.TextBoxFactoryBank.Text = Trim(CStr(dr("BANKNAME")))
                Me.TextBoxFactoryBank.Tag = Val(dr("BANKID"))
                Me.TextBoxSupplier.Text = Trim(CStr(dr("BuyerBANKNAME")))
                Me.TextBoxSupplier.Tag = Val(dr("BuyerBANKID"))

                Me.RichTextBoxSubject.Text = Trim(CStr(dr("Subject")))
                Me.RichTextBoxHeader.Text = Trim(CStr(dr("Header")))
                Me.RichTextBoxFooter.Text = Trim(CStr(dr("Footer")))

                ' An entered LC turns the first toolbar button into "Amend" and hides the second.
                ' A received request (LCRequestRcd "Y") also hides it, and that flag is kept in
                ' TextBoxLCValue.Tag.
                If Trim(dr("LCEntryStatus")) = "Y" Then
                    Me.tbrGeneral.Buttons(1).Text = "Amend"
                    Me.tbrGeneral.Buttons(2).Visible = False
                Else
                    Me.tbrGeneral.Buttons(1).Text = "Edit"
                End If
                Me.TextBoxLCValue.Tag = Trim(dr("LCRequestRcd"))
                If Trim(dr("LCRequestRcd")) = "Y" Then Me.tbrGeneral.Buttons(2).Visible = False
                dr = Nothing
                ' The grid always keeps at least 10 rows. For example, 3 details give 10 rows (7
                ' blank), while 14 details give 14.
                If dsRetrive.Tables(1).Rows.Count > 10 Then
                    Me.GridLCRequest.MaxRows = dsRetrive.Tables(1).Rows.Count
                Else
                    Me.GridLCRequest.MaxRows = 10
                End If
                For rowPosition = 0 To dsRetrive.Tables(1).Rows.Count - 1
                    With Me.GridLCRequest
                        .Row = rowPosition + 1
                        ' LCDetails runs before the column writes below, so for any cell it also
                        ' fills, the retrieved values written afterwards win.
                        LCDetails(Val(dsRetrive.Tables(1).Rows(rowPosition)("OrderId")), rowPosition + 1)
                        .Col = 1
                        ' Unlocked rows get 1 in column 1, which makes them count as selected in
                        ' DetailValidate_ToSave. Locked rows keep "Closed" from Make_Static.
                        If Trim(dsRetrive.Tables(1).Rows(rowPosition)("LCEntryStatus")) = "Y" Then
                            Make_Static((rowPosition + 1))
                        Else
                            .Col = 1
                            .Text = 1
                        End If
                        .Col = 1
                        ' Column 1's CellTag holds the saved detail id, written after Make_Static
                        ' so locking does not disturb it.
                        .CellTag = Val(dsRetrive.Tables(1).Rows(rowPosition)("LCRequestDetailID"))
                        .Col = 2
                        .Text = Trim(dsRetrive.Tables(1).Rows(rowPosition)("Buyer"))
                        .CellTag = Val(dsRetrive.Tables(1).Rows(rowPosition)("BuyerId"))
                        .Col = 3
                        .Text = Trim(dsRetrive.Tables(1).Rows(rowPosition)("Ipono"))
                        .CellTag = Val(dsRetrive.Tables(1).Rows(rowPosition)("OrderId"))
                        .Col = 4
                        .Text = Trim(dsRetrive.Tables(1).Rows(rowPosition)("StyleNo"))
                        .Col = 5
                        .Text = Trim(dsRetrive.Tables(1).Rows(rowPosition)("Orderno"))
                        .Col = 6
                        .Text = Trim(dsRetrive.Tables(1).Rows(rowPosition)("ModelNo"))
                        .Col = 7
                        .Text = Trim(dsRetrive.Tables(1).Rows(rowPosition)("ArtNo"))
                        .Col = 8
                        .Text = Trim(dsRetrive.Tables(1).Rows(rowPosition)("GoodsDescription"))
                        .Col = 9
                        .Text = Trim(dsRetrive.Tables(1).Rows(rowPosition)("Dest"))
                        .Col = COLMODEOFSHIPMENT
                        .Text = Trim(dsRetrive.Tables(1).Rows(rowPosition)("ModeofShipment"))
                        .Col = COLBuyerFOB
                        .Text = Val(dsRetrive.Tables(1).Rows(rowPosition)("FOB"))
                        ' The saved buyer and factory FOB cells become static text, so edits after
                        ' retrieval cannot change them.
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                        .Col = COLBuyerCurr
                        .Text = Trim(dsRetrive.Tables(1).Rows(rowPosition)("Curr"))
                        .Col = COLFactoryFOB
                        .Text = Val(dsRetrive.Tables(1).Rows(rowPosition)("FactoryFOB"))
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                        .CellTag = ""

                        .Col = COLFactoryCurr
                        .Text = Trim(dsRetrive.Tables(1).Rows(rowPosition)("Factory_Curr"))

                        .Col = COLORDQTY
                        .Text = Val(dsRetrive.Tables(1).Rows(rowPosition)("OrderQty"))
                        .Col = COLBuyerAMOUNT
                        ' Amounts are shown with two decimals. For example, 1234.5 becomes
                        ' "1234.50".
                        .Text = Format(Val(dsRetrive.Tables(1).Rows(rowPosition)("Amount")), "#0.00")
                        .Col = 16
                        .Text = Format(Val(dsRetrive.Tables(1).Rows(rowPosition)("FactoryAmount")), "#0.00")


                        ' Called while .Row still points at this grid row, because
                        ' ReteriveFactoryPrice only sets Col. A non-numeric Ipono becomes 0
                        ' through Val.
                        ReteriveFactoryPrice(Val(dsRetrive.Tables(1).Rows(rowPosition)("Ipono")), rowPosition + 1)

                    End With
                Next
                ' Totals are computed once, after every row is filled. The request number and
                ' factory name are then captured from the text boxes as they stand after the load.
                CalculateBuyerTotal()
                CalculateFactoryTotal()
                strRequestNo = Trim(TextBoxLCReqNo.Text)
                strFactoryName = Trim(TextBoxFactory.Text)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)

            End Try
        End With
    End Function

    ''' <summary>
    ''' Looks up the factory cost for order IpoNo and writes it into the grid's current row. The
    ''' caller must set GridLCRequest.Row first. The code treats element 0 of GetColumnValue's
    ''' result as a found flag ("Y"), element 1 as the arrived factory price and element 3 as the
    ''' factory currency.
    ''' </summary>
    Sub ReteriveFactoryPrice(ByVal IpoNo As Long, ByVal ActRow As Integer)
        Dim varCosts(0) As Object
        Try
            varCosts = GetColumnValue("Select ArrivedPrice_Factory,CostNo,C.Curr as Factory_Curr from tblPreCostHdr as C,tblOrderHdr as H  Where C.CostNo=H.F_CostNo and H.Ipono=" & IpoNo)
            ' Only for a new request is the factory FOB overwritten, with three decimals (2.5
            ' becomes "2.500"). Otherwise only the currency columns are refreshed, and the FOB
            ' loaded from the saved detail stays.
            If varCosts(0) = "Y" Then
                If OpType = "New" Then
                    With Me.GridLCRequest
                        .Col = COLFactoryFOB

                        .Text = Format(Val(varCosts(1)), "#0.000")
                        .Col = 6
                        ' The currency goes both into column 6's CellTag, which
                        ' DetailValidate_ToSave reads, and into the visible COLFactoryCurr text.
                        .CellTag = Trim(varCosts(3))
                        .Col = COLFactoryCurr
                        .Text = Trim(varCosts(3))
                    End With
                Else
                    GridLCRequest.Col = 6
                    GridLCRequest.CellTag = Trim(varCosts(3))
                    GridLCRequest.Col = COLFactoryCurr
                    GridLCRequest.Text = Trim(varCosts(3))
                End If
            ElseIf OpType = "New" Then
                With Me.GridLCRequest
                    .Col = COLFactoryFOB
                    .Text = 0
                End With
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Builds and shows a non-modal RDLC viewer for request intLCRequestNo, binding the service's
    ''' print data and the footer XML as data sources.
    ''' </summary>
    Private Sub LCRequestPrint(ByVal intLCRequestNo As Long)
        Dim rptLcRequestPrint As frmRDLCReportViewer
        Dim strPath As String

        Try
            ' The footer file is created if missing. A failure here is only reported, and the
            ' report still goes ahead to the ReadXml below.
            If Not System.IO.File.Exists(gblApplicationPath + "\TorsatraFooter.Xml") Then
                WriteFooter_XmlFile()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

        Dim objWovenServDs As New WovenServ.WovenService
        Dim objwovenDOM As New Xml.XmlDocument
        Dim dsReportHdr As New DataSet
        Dim dsFooter As New DataSet

        dsReportHdr = New DataSet
        dsReportHdr = objWovenServDs.LCRequestPrint(intLCRequestNo)
        ' It exits with no message when the service returns no tables or an empty first table.
        If dsReportHdr.Tables.Count = 0 Then
            Exit Sub
        Else
            If dsReportHdr.Tables(0).Rows.Count = 0 Then
                Exit Sub
            End If
        End If

        rptLcRequestPrint = New frmRDLCReportViewer
        ' The request number argument is kept on the viewer's Tag, while the LcRequestNo parameter
        ' shown on the report comes from the form's text box.
        rptLcRequestPrint.Tag = intLCRequestNo
        Try
            ' The footer XML must yield at least three tables, since tables 0 to 2 are bound
            ' below.
            dsFooter.ReadXml(gblApplicationPath + "\TorsatraFooter.Xml")
            strPath = Application.StartupPath + "\RDLC\LCRequest.rdlc"
            rptLcRequestPrint.ReportViewer1.LocalReport.ReportPath = strPath

            Dim ReportParameter1 As New Microsoft.Reporting.WinForms.ReportParameter
            ReportParameter1.Name = "Company"
            ReportParameter1.Values.Add(Trim(gblCompDet.Company))

            Dim ReportParameter2 As New Microsoft.Reporting.WinForms.ReportParameter
            ReportParameter2.Name = "LcRequestNo"
            ReportParameter2.Values.Add(Trim(Me.TextBoxLCReqNo.Text))

            Dim rptParamArray As New System.Collections.Generic.List(Of Microsoft.Reporting.WinForms.ReportParameter)
            rptParamArray.Add(ReportParameter1)
            rptParamArray.Add(ReportParameter2)

            ' Each data source name must match a dataset name defined in LCRequest.rdlc, or the
            ' report cannot bind it.
            rptLcRequestPrint.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("LCRequestDataSet_LCRequestPrint", dsReportHdr.Tables(0)))
            rptLcRequestPrint.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("FooterDS_Table1", dsFooter.Tables(0)))
            rptLcRequestPrint.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("FooterDS_Table2", dsFooter.Tables(1)))
            rptLcRequestPrint.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("FooterDS_Table3", dsFooter.Tables(2)))


            ' Parameters are set after the data sources are added and before RefreshReport, so the
            ' first render uses them.
            rptLcRequestPrint.ReportViewer1.LocalReport.SetParameters(rptParamArray)

            rptLcRequestPrint.ShowInTaskbar = True
            rptLcRequestPrint.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            rptLcRequestPrint.ReportViewer1.ZoomPercent = 100

            rptLcRequestPrint.ReportViewer1.RefreshReport()
            rptLcRequestPrint.Show()

        Catch ex As Exception
            ' Errors while loading or rendering the report appear under the " LC Request Report"
            ' caption rather than the form title.
            MsgBox(ex.Message, MsgBoxStyle.Critical, " LC Request Report")
        End Try
    End Sub

End Class
