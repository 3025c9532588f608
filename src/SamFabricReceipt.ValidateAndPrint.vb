' Validates a fabric receipt entry before saving, loads an existing receipt picked from a search
' into the form, and prints the current receipt through a local RDLC report. ValidateToSave checks
' the header controls first, then every ticked row of GridDetails, stopping at the first failure
' and focusing the control or cell at fault. GRNHelp fills the header from the search result,
' stores the receipt id in txtGrnNo.Tag, reloads the grid and image, and sets the toolbar by
' closed state and mode. FabricReceiptPrint reads that same txtGrnNo.Tag id to fetch print data,
' so a receipt must be loaded or saved before printing.
Option Strict Off
Option Explicit On

Imports Target.WovenServ
Imports System.Xml
Imports System.Collections.Generic
Imports Microsoft.Reporting.WinForms

Partial Public Class SamFabricReceipt
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' These constants name GridDetails columns used by the row checks. Column 1 (the row tick),
    ''' column 5 (sample type), column 6 (style) and column 16 (width) are addressed by raw number
    ''' instead.
    ''' </summary>
    Private Const ColHOD As Integer = 11
    Private Const ColFabQuality As Integer = 13
    Private Const ColFabComposition As Integer = 14
    Private Const Colcolor As Integer = 17
    Private Const ColRecQty As Integer = 19
    Private Const ColUOM As Integer = 20


    ''' <summary>
    ''' Returns True only when every check passes. Each failing check shows a message, moves focus
    ''' and exits early, leaving the default False result. Checks run in the order written, so only
    ''' the first problem is reported.
    ''' </summary>
    Private Function ValidateToSave() As Boolean
        ' The selected supplier's id lives in the Tag. Val turns an empty or non-numeric Tag into
        ' 0, which counts as no selection.
        If Val(txtSupplier.Tag) = 0 Then
            MsgBox("Please Select the Supplier", MsgBoxStyle.Critical, Me.Text)
            txtSupplier.Focus()
            Exit Function
        ElseIf Trim(txtChellanRef.Text) = "" Then
            MsgBox("Please Enter the Supplier Challan No", MsgBoxStyle.Critical, Me.Text)
            txtChellanRef.Focus()
            Exit Function
        ElseIf Not IsDate(dtpRecvDate.Text) Then
            MsgBox("Please Enter Received Date ", MsgBoxStyle.Critical, Me.Text)
            dtpRecvDate.Focus()
            Exit Function
        ElseIf (DtToYMD(dtpRecvDate.Text) > DtToYMD(gDate)) Then
            MsgBox("Enter the valid Received Date  ", MsgBoxStyle.Critical, Me.Text)
            dtpRecvDate.Focus()
            Exit Function
        ElseIf ISChallanRefExists(txtChellanRef.Text) Then
            MsgBox("Challan number is already exists for supplier ", MsgBoxStyle.Critical, Me.Text)
            txtChellanRef.Focus()
            Exit Function
        Else
            Dim FlxGrid As AxFPSpreadADO.AxfpSpread
            Dim blnExist As Boolean
            FlxGrid = GridDetails
            'For Validating Grid
            With FlxGrid
                ' Rows are numbered from 1. Only rows whose column 1 value is 1 are checked and
                ' counted toward blnExist; every other row is skipped entirely.
                For ii As Integer = 1 To .MaxRows
                    .Row = ii
                    .Col = 1
                    If Val(.Text) = 1 Then
                        blnExist = True
                        .Col = ColHOD
                        If Trim(.Text) = "" Then
                            MsgBox("Please Select The HOD", MsgBoxStyle.Critical, Me.Text)
                            .SetActiveCell(ColHOD, ii)
                            .Focus()
                            Exit Function
                        End If
                        .Col = 5
                        If Trim(.Text) = "" Then
                            MsgBox("Please Select the Sample Type", MsgBoxStyle.Critical, Me.Text)
                            .SetActiveCell(5, ii)
                            .Focus()
                            Exit Function
                        End If


                        .Col = ColFabQuality
                        ' Quality, UOM and composition are tested through CellTag, the id of the
                        ' chosen item, not the visible text. Text typed without picking an item
                        ' still fails.
                        If Val(.CellTag) = 0 Then
                            MsgBox("Please Select the Fabric Quality", MsgBoxStyle.Critical, Me.Text)
                            .SetActiveCell(ColFabQuality, ii)
                            .Focus()
                            Exit Function
                        End If
                        .Col = ColUOM
                        If Val(.CellTag) = 0 Then
                            MsgBox("Please Select the UOM", MsgBoxStyle.Critical, Me.Text)
                            .SetActiveCell(ColUOM, ii)
                            .Focus()
                            Exit Function
                        End If
                        .Col = 16
                        Dim dblwidth As Double
                        ' Val reads the leading number, so "58 in" gives 58 and passes. Blank or
                        ' non-numeric text gives 0 and fails.
                        dblwidth = Val(.Text)
                        If dblwidth <= 0 Then
                            MsgBox("Please Enter the Width", MsgBoxStyle.Critical, Me.Text)
                            .SetActiveCell(16, ii)
                            .Focus()
                            Exit Function

                        End If
                        .Col = Colcolor
                        If Trim(.Text) = "" Then
                            MsgBox("Please Enter the Color", MsgBoxStyle.Critical, Me.Text)
                            .SetActiveCell(Colcolor, ii)
                            .Focus()
                            Exit Function
                        End If
                        .Col = ColRecQty
                        If Val(.Text) <= 0 Then
                            MsgBox("Please Enter the Received Quantity", MsgBoxStyle.Critical, Me.Text)
                            .SetActiveCell(ColRecQty, ii)
                            .Focus()
                            Exit Function
                        End If
                        .Col = ColFabComposition
                        If Val(.CellTag) = 0 Then
                            MsgBox("Please Select the Fabric Composition", MsgBoxStyle.Critical, Me.Text)
                            .SetActiveCell(ColFabComposition, ii)
                            .Focus()
                            Exit Function
                        End If


                        Dim autostyle As Boolean
                        Dim astr As String
                        Dim sampletype() As String
                        Dim sarray() As String
                        Dim s As String
                        autostyle = True

                        ' The style rule depends on the first word of the sample type. For
                        ' "Development Sample", the first word matches the list, so autostyle
                        ' becomes False and the style cell must have an empty CellTag. For "Bulk",
                        ' nothing matches, so a style must have been picked from help. The
                        ' comparison is case-sensitive, so "development" does not match.
                        .Col = 5
                        astr = Trim(.Text)
                        sampletype = astr.Split(" "c)
                        s = sampletype(0)
                        sarray = {"Development", "Torsatra", "SMS"}
                        For Each sval As String In sarray
                            If String.Compare(s, sval, False) = 0 Then
                                autostyle = False
                            End If
                        Next
                        If autostyle = True Then
                            .Col = 6
                            ' GridDetails is the same control as FlxGrid, so this CellTag belongs
                            ' to the current row at column 6.
                            If Trim(GridDetails.CellTag) = "" Then
                                MsgBox("Select Style From Help ", MsgBoxStyle.Critical, Me.Text)
                                .SetActiveCell(6, ii)
                                GridDetails.Focus()
                                Exit Function
                            End If
                        Else
                            .Col = 6
                            If Not Trim(GridDetails.CellTag) = "" Then
                                MsgBox(" Style is manual ", MsgBoxStyle.Critical, Me.Text)
                                .SetActiveCell(6, ii)
                                GridDetails.Focus()
                                Exit Function
                            End If
                        End If

                    End If
                Next
                ' Runs after the loop. With no ticked rows, the save is refused even though every
                ' header check passed.
                If Not blnExist Then
                    MsgBox("Minimum One Row To Save ", MsgBoxStyle.Critical, Me.Text)
                    .SetActiveCell(1, 1)
                    GridDetails.Focus()
                    Exit Function
                End If
            End With
            FlxGrid = Nothing
        End If
        ' Reached only when no check exited early.
        ValidateToSave = True
    End Function
    ''' <summary>
    ''' Does nothing unless OpType is empty. Opens the receipt search, and on a pick fills the
    ''' header, grid and image, then sets the toolbar.
    ''' </summary>
    Private Sub GRNHelp()
        If Not OpType = "" Then Exit Sub
        Dim strCriteria As String
        Dim objGblSearch As clsGblSearch
        Dim GrnDet As clsGblSearch.FabricReceiptType

        ' Each filter is appended as an " And ..." fragment with a numeric value from Val. The
        ' criteria stay empty when no company or supplier is selected. In GRNClose mode the search
        ' is narrowed to the receipt in GFabRecId.
        If Not Val(txtCompany.Tag) = 0 Then strCriteria = strCriteria & " And company_id = " & Val(txtCompany.Tag)
        If Not Val(txtSupplier.Tag) = 0 Then strCriteria = strCriteria & " And SupplierId = " & Val(txtSupplier.Tag)
        If Me.Tag = "GRNClose" Then strCriteria = strCriteria & " And rh.FabRecid = " & Val(GFabRecId)

        objGblSearch = New clsGblSearch
        GrnDet = New clsGblSearch.FabricReceiptType

        ' The current challan text is passed as the search text.
        GrnDet = objGblSearch.FabricReceiptHelp(Trim(txtChellanRef.Text), strCriteria, True, "")
        ' When Ret is False, the form is left as it was.
        If GrnDet.Ret Then
            txtGrnNo.Text = Trim(GrnDet.Grn_no)
            ' The receipt id stored here is what Retrive_Edit below and FabricReceiptPrint read
            ' later.
            txtGrnNo.Tag = Val(GrnDet.FabRecid)
            dtpGRNDate.Value = Trim(GrnDet.Grn_date)
            txtChellanRef.Text = Trim(GrnDet.ChallanRef)
            txtSupplier.Text = Trim(GrnDet.AccName)
            txtSupplier.Tag = Trim(GrnDet.SupplierId)
            txtCompany.Text = Trim(GrnDet.Company)
            txtCompany.Tag = Val(GrnDet.Company_id)
            txtGatePassNo.Text = Trim(GrnDet.GatePass)
            dtpRecvDate.Value = Trim(GrnDet.Receiveddate)
            txtRemarks.Text = Trim(GrnDet.Remarks)
            txtPrepared.Text = Trim(GrnDet.UserName)
            challanno = Trim(GrnDet.ChallanRef)
            If Trim(GrnDet.Closed = "N") Then
                cbClosed.Checked = False
            Else
                cbClosed.Checked = True
            End If
            ' The grid reload and image download run after the header is filled, using the id just
            ' placed in the Tag.
            Call Retrive_Edit(Val(txtGrnNo.Tag))
            DownloadImage()
            ' Outside GRNClose mode, a closed receipt gets the exit/cancel toolbar. An open one
            ' gets edit/delete when isEdit is set, otherwise exit/cancel. In GRNClose mode it
            ' always gets edit/delete. Button 10 ends up visible in every branch.
            If Trim(Me.Tag <> "GRNClose") Then
                If Trim(GrnDet.Closed = "Y") Then
                    Call ToolbarWhenExitCancel(tbrGeneral)
                Else
                    If isEdit Then
                        Call ToolbarWhenEditOrDelete(tbrGeneral)
                    Else
                        Call ToolbarWhenExitCancel(tbrGeneral)
                        ToolBarButton10.Visible = True
                    End If
                End If
            Else
                Call ToolbarWhenEditOrDelete(Me.tbrGeneral)
            End If
            ToolBarButton10.Visible = True
            objGblSearch = Nothing
            GrnDet = Nothing
            ' Locks the header after loading while leaving the grid enabled for row changes.
            Call Ena_Head(False)
            txtGrnNo.Enabled = False
            GridDetails.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Fetches the print data for the receipt id in txtGrnNo.Tag, builds the header parameters,
    ''' binds the detail table and shows the viewer without waiting. Any error is reported in a
    ''' message box.
    ''' </summary>
    Private Function FabricReceiptPrint()
        Dim Tables As String
        Try
            Dim xmlDocument As New XmlDocument()
            Dim Wsv As New WovenService


            Dim ds As DataSet
            ds = New DataSet
            Dim objSqlParam1 As New SqlParameter()
            Dim objSqlParam2 As New SqlParameter()
            Dim objSqlParam3 As New SqlParameter()
            Dim objSqlParam4 As New SqlParameter()
            Dim objSqlParam5 As New SqlParameter()
            Dim objSqlParam6 As New SqlParameter()
            Dim DS1 As New DataSet
            objSqlParam1.ParameterName = "@FabRecId"
            objSqlParam1.DbType = WovenServ.DbType.String
            objSqlParam1.Value = Val(txtGrnNo.Tag)
            Dim objSqlParam As SqlParameter() = New SqlParameter() {objSqlParam1}

            ' Table 0 of the result supplies the header fields from its first row, and table 1
            ' supplies the detail rows.
            ds = Wsv.FabricReceiptPrintRetrive(Val(txtGrnNo.Tag))

            ' A missing dataset, no tables, or an empty header table each stop printing with the
            ' same message.
            If ds Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf ds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            Dim Loadfrm As New frmRDLCReportViewer
            Dim RptFName As String

            ' The image checkbox chooses between the two report layouts, both loaded from the RDLC
            ' folder under the startup path.
            If ChkImage.Checked = False Then
                RptFName = Application.StartupPath & "\RDLC\FabricReceiptPrintNew.rdlc"
            Else
                RptFName = Application.StartupPath & "\RDLC\FabricReceiptPrintImage.rdlc"
            End If
            Loadfrm.ReportViewer1.LocalReport.ReportPath = RptFName
            Dim cmpname As New ReportParameter With {.Name = "CompanyName"}
            cmpname.Values.Add(Trim(gblCompDet.Company))

            ' Non-empty address parts are joined with " ,". For example, CmAdd1 "12 Main Rd", an
            ' empty cmAdd2 and cmCity "Pune" give "12 Main Rd ,Pune". If CmAdd1 is empty but later
            ' parts are not, the text begins with " ,".
            Dim Companyaddress As String = ""
            If Trim(ds.Tables(0).Rows(0)("CmAdd1")) <> "" Then
                Companyaddress = Companyaddress & Trim(ds.Tables(0).Rows(0)("CmAdd1"))
            End If
            If Trim(ds.Tables(0).Rows(0)("cmAdd2")) <> "" Then
                Companyaddress = Companyaddress & " ," & Trim(ds.Tables(0).Rows(0)("cmAdd2"))
            End If
            If Trim(ds.Tables(0).Rows(0)("cmArea")) <> "" Then
                Companyaddress = Companyaddress & " ," & Trim(ds.Tables(0).Rows(0)("cmArea"))
            End If
            If Trim(ds.Tables(0).Rows(0)("cmCity")) <> "" Then
                Companyaddress = Companyaddress & " ," & Trim(ds.Tables(0).Rows(0)("cmCity"))
            End If
            If Trim(ds.Tables(0).Rows(0)("cmState")) <> "" Then
                Companyaddress = Companyaddress & " ," & Trim(ds.Tables(0).Rows(0)("cmState"))
            End If
            If Trim(ds.Tables(0).Rows(0)("cmCountry")) <> "" Then
                Companyaddress = Companyaddress & " ," & Trim(ds.Tables(0).Rows(0)("cmCountry"))
            End If
            If Trim(ds.Tables(0).Rows(0)("cmMailId")) <> "" Then
                Companyaddress = Companyaddress & " ," & Trim(ds.Tables(0).Rows(0)("cmMailId"))
            End If
            If Trim(ds.Tables(0).Rows(0)("cmTel")) <> "" Then
                Companyaddress = Companyaddress & " ," & Trim(ds.Tables(0).Rows(0)("cmTel"))
            End If
            Dim cmpaddss1 As New ReportParameter With {.Name = "cmAdd1"}
            cmpaddss1.Values.Add(Companyaddress)
            Dim SuppName As New ReportParameter With {.Name = "AccName"}
            ' Each header field becomes a single-value parameter. The parameter names must match
            ' those declared in the report definition for SetParameters to accept them.
            SuppName.Values.Add(Trim(ds.Tables(0).Rows(0)("AccName")))
            Dim SuppAdd1 As New ReportParameter With {.Name = "SAdd1"}
            SuppAdd1.Values.Add(Trim(ds.Tables(0).Rows(0)("SAdd1")))
            Dim SuppAdd2 As New ReportParameter With {.Name = "SAdd2"}
            SuppAdd2.Values.Add(Trim(ds.Tables(0).Rows(0)("SAdd2")))
            Dim SuppArea As New ReportParameter With {.Name = "SArea"}
            SuppArea.Values.Add(Trim(ds.Tables(0).Rows(0)("SArea")))
            Dim SuppCity As New ReportParameter With {.Name = "SCity"}
            SuppCity.Values.Add(Trim(ds.Tables(0).Rows(0)("SCity")))
            Dim SuppState As New ReportParameter With {.Name = "SState"}
            SuppState.Values.Add(Trim(ds.Tables(0).Rows(0)("SState")))
            Dim SuppCountry As New ReportParameter With {.Name = "SCountry"}
            SuppCountry.Values.Add(Trim(ds.Tables(0).Rows(0)("SCountry")))
            Dim SupptTel As New ReportParameter With {.Name = "STel"}
            SupptTel.Values.Add(Trim(ds.Tables(0).Rows(0)("STel")))
            Dim Suppmailid As New ReportParameter With {.Name = "SMailId"}
            Suppmailid.Values.Add(Trim(ds.Tables(0).Rows(0)("SMailId")))
            Dim Suppareacode As New ReportParameter With {.Name = "SAreaCode"}
            Suppareacode.Values.Add(Trim(ds.Tables(0).Rows(0)("SAreaCode")))
            Dim Username As New ReportParameter With {.Name = "UserName"}
            Username.Values.Add(Trim(ds.Tables(0).Rows(0)("UserName")))
            Dim ChallanRef As New ReportParameter With {.Name = "ChallanRef"}
            ChallanRef.Values.Add(Trim(ds.Tables(0).Rows(0)("ChallanRef")))
            Dim Remarks As New ReportParameter With {.Name = "Remarks"}
            Remarks.Values.Add(Trim(ds.Tables(0).Rows(0)("Remarks")))
            Dim GatePass As New ReportParameter With {.Name = "GatePass"}
            GatePass.Values.Add(Trim(ds.Tables(0).Rows(0)("GatePass")))
            Dim ChallanDate As New ReportParameter With {.Name = "ChallanDate"}
            ChallanDate.Values.Add(Trim(ds.Tables(0).Rows(0)("ChallanDate")))
            Dim GatePass1 As New ReportParameter With {.Name = "GatePass"}
            GatePass1.Values.Add(Trim(ds.Tables(0).Rows(0)("GatePass")))
            Dim Grn_no As New ReportParameter With {.Name = "Grn_no"}
            Grn_no.Values.Add(Trim(ds.Tables(0).Rows(0)("Grn_no")))
            Dim GrnDat As New ReportParameter With {.Name = "GRNDate"}
            GrnDat.Values.Add(Trim(ds.Tables(0).Rows(0)("GRNDate")))

            Dim paramList As New List(Of ReportParameter)
            paramList.Add(cmpname)
            paramList.Add(cmpaddss1)
            paramList.Add(SuppName)
            paramList.Add(SuppAdd1)
            paramList.Add(SuppAdd2)
            paramList.Add(SuppArea)
            paramList.Add(SuppCity)
            paramList.Add(SuppState)
            paramList.Add(SuppCountry)
            paramList.Add(SupptTel)
            paramList.Add(Suppmailid)
            paramList.Add(Suppareacode)
            paramList.Add(Username)
            paramList.Add(ChallanRef)
            paramList.Add(Remarks)
            paramList.Add(GatePass)
            paramList.Add(ChallanDate)
            paramList.Add(Grn_no)
            paramList.Add(GrnDat)
            ' The data source name must match the dataset name in the report definition. If the
            ' result has no table 1, this line throws and the Catch shows the message.
            Loadfrm.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("FabReceiptPrintDS_FabricReceiptPrint", ds.Tables(1)))
            Loadfrm.ReportViewer1.LocalReport.SetParameters(paramList)

            Loadfrm.ShowInTaskbar = True

            ' The layout is set to print view at 100% zoom, and RefreshReport renders with the
            ' parameters and data bound above before the form is shown.
            Loadfrm.ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
            Loadfrm.ReportViewer1.ZoomPercent = 100
            Loadfrm.ReportViewer1.RefreshReport()
            Loadfrm.Show()


        Catch ex As Exception
            ' Any exception from the service, the data access or the report is shown by its
            ' message, and the function returns without a value.
            MsgBox(ex.Message)
        End Try
    End Function

End Class
