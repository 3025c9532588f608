' Handles the sample photo, the group-wise price fields shown when certain tabs are selected,
' cost-sheet printing through a Crystal report, and per-group sums of the trims and process grids.
' The form's Tag string picks the factory or the standard variants of the calculations when tab 3
' is selected. GetApprovalFinalFactoryPrice and GetOtherCharges call LoadOtherCharges before they
' read Paidpadma and totalFactoryPrice. pbxPhoto.Tag holds the current image id, with 0 meaning no
' image. TempImg is shared by the image loaders and Compress. The division lookup and the KeyUp
' handler share txtDivision.Tag, which decides whether Enter or F2 opens the lookup.
Imports ADODB
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FrmPreCosting
    Inherits System.Windows.Forms.Form

#Region "Group"
    ''' <summary>
    ''' Shows the first row of the SampleImage table in the photo box and keeps its ImageId in
    ''' pbxPhoto.Tag. If the table is absent, the box and the Tag are left as they were.
    ''' </summary>
    Private Sub RetriveSampleImage(ByVal SampleDS As DataSet)
        Try
            If SampleDS.Tables.Contains("SampleImage") Then
                ' The length of the SamplePic value is read late-bound, so an 8-byte array, for
                ' example, fails the check and leaves the box untouched.
                If Val(SampleDS.Tables("SampleImage").Rows(0).Item("SamplePic").length) > 10 Then
                    pbxPhoto.Tag = Val(SampleDS.Tables("SampleImage").Rows(0).Item("ImageId"))
                    Dim imgArr As Byte() = DirectCast(SampleDS.Tables("SampleImage").Rows(0).Item("SamplePic"), Byte())
                    Dim ms As New System.IO.MemoryStream(imgArr)
                    TempImg = System.Drawing.Image.FromStream(ms)
                    pbxPhoto.Image = TempImg
                    pbxPhoto.SizeMode = PictureBoxSizeMode.StretchImage
                    ' The not-found label mirrors whether the box holds an image after loading.
                    If pbxPhoto.Image Is Nothing = False Then
                        lblnotfound.Visible = False
                    Else
                        lblnotfound.Visible = True
                    End If
                End If
            End If
            ' TempImg is cleared here, but pbxPhoto still refers to the loaded image.
            TempImg = Nothing
        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Asks the service for the image even when the id is 0. The result is used only when at least
    ''' one table came back and the id is positive, and the bytes are taken from the Imagedata
    ''' column of the first row.
    ''' </summary>
    Private Function RetriveImageFromCostHdr(ByVal intImageId As Integer)
        Dim objServ As New WovenServ.WovenService
        Dim ds_oBJ As New DataSet
        ds_oBJ = objServ.ImageRetrive(intImageId)
        If ds_oBJ.Tables.Count > 0 And intImageId > 0 Then
            Dim imgArr As Byte() = DirectCast(ds_oBJ.Tables(0).Rows(0).Item("Imagedata"), Byte())
            Dim ms As New System.IO.MemoryStream(imgArr)
            TempImg = System.Drawing.Image.FromStream(ms)
            pbxPhoto.Image = TempImg
            pbxPhoto.SizeMode = PictureBoxSizeMode.StretchImage
            If pbxPhoto.Image Is Nothing = False Then
                lblnotfound.Visible = False
            Else
                lblnotfound.Visible = True
            End If
            ' The Tag is set after the image loads, so an exception in FromStream leaves the
            ' previous id in place.
            pbxPhoto.Tag = intImageId
        End If
    End Function

    ''' <summary>
    ''' Scales the image to fit the photo box while keeping its aspect ratio. A landscape 800x400
    ''' image in a box 200 wide gives a ratio of 2 and a size of 200x100. A portrait 300x600 image
    ''' in a box 150 high gives a ratio of 0.5 and a size of 75x150. Assigning the Double results to
    ''' Integer rounds them to whole pixels.
    ''' </summary>
    Private Sub Compress(ByVal img As Image)
        Dim newImg As Image
        Dim PicHeight As Integer
        Dim PicWidth As Integer
        Dim Ratio As Double
        If img.Width > img.Height Then
            PicWidth = pbxPhoto.Width
            Ratio = img.Width / img.Height
            PicHeight = PicWidth / Ratio
        Else
            PicHeight = pbxPhoto.Height
            Ratio = img.Width / img.Height
            PicWidth = PicHeight * Ratio
        End If
        ' The thumbnail is written to a fixed path on disk and read back, so TempImg holds the
        ' scaled version.
        pbxPhoto.Image = img.GetThumbnailImage(PicWidth, PicHeight, Nothing, New IntPtr)
        pbxPhoto.Image.Save("C:\jnew.jpg")
        newImg = System.Drawing.Image.FromFile("c:\jnew.jpg")
        ' Copying into a new Bitmap lets newImg be disposed, which releases the file lock that
        ' Image.FromFile holds.
        TempImg = New System.Drawing.Bitmap(newImg)
        newImg.Dispose()
    End Sub

    Private Sub ClearPhoto()
        Me.pbxPhoto.Image = Nothing
        ' A Tag of 0 is also the id that RetriveImageFromCostHdr skips, so the cleared photo
        ' counts as having no stored image.
        pbxPhoto.Tag = 0
        BtnClearImg.Enabled = True
        lblnotfound.Visible = True
    End Sub
#End Region

    Private Sub BtnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRefresh.Click
        DisplayGroupName()
    End Sub

    ''' <summary>
    ''' Tab 5 refreshes the group price labels and group names. Tab 3 reruns the trims, process and
    ''' misc calculations and then refreshes charges and names. Tab 7 refreshes only the other
    ''' charges. On tabs 5 and 3, Tag values other than the four listed skip the price work; tab 5
    ''' still refreshes the group names.
    ''' </summary>
    Private Sub TabDetail_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabDetail.SelectedIndexChanged
        If Me.TabDetail.SelectedIndex = 5 Then

            ' Both conditions call the same method, so any of the four Tag values triggers it
            ' once.
            If Me.Tag = "factory" Or Me.Tag = "FCostingApproval" Then
                GetApprovalFinalFactoryPrice()
            End If
            If Me.Tag = "precost" Or Me.Tag = "CostingApproval" Then
                GetApprovalFinalFactoryPrice()
            End If

            DisplayGroupName()
        End If

        If Me.TabDetail.SelectedIndex = 3 Then
            If Me.Tag = "factory" Or Me.Tag = "FCostingApproval" Or Me.Tag = "precost" Or Me.Tag = "CostingApproval" Then
                ' The factory and FCostingApproval tags use the factory variants for trims and
                ' process, and the other two tags use the standard ones. MISCalculations is shared
                ' by all four.
                If Me.Tag = "FCostingApproval" Or Me.Tag = "factory" Then
                    Call GetApprovalFinalFactoryPrice()
                    Call TrimsCalculationsFactory()
                Else
                    Call GetApprovalFinalFactoryPrice()
                    Call TrimsCalculations()
                End If

                If Me.Tag = "FCostingApproval" Or Me.Tag = "factory" Then
                    Call ProcCalculationsFactory()
                Else
                    Call ProcCalculations()
                End If

                Call MISCalculations()
                GetApprovalFinalFactoryPrice()
                Call GetOtherCharges()
                DisplayGroupName()
            End If
        End If
        If Me.TabDetail.SelectedIndex = 7 Then
            GetOtherCharges()
        End If
    End Sub
    ''' <summary>
    ''' Counts the amendment header rows for the cost number held in txtCostNo.Tag and stores the
    ''' result in Amended.
    ''' </summary>
    Private Sub GetAmendCount()

        Dim strCon As String
        Dim StrPRT As String
        Dim objService As New WovenServ.WovenService
        Dim ds As New DataSet

        Dim strXML As String
        ' strCon starts as Nothing, so the concatenation yields only the clause. Val turns the Tag
        ' into a number: a Tag of "125" gives " and COSTNo =125", and a non-numeric Tag gives 0.
        strCon = strCon & " and COSTNo =" & Val(txtCostNo.Tag)

        StrPRT = New System.Text.StringBuilder(" select  count(costNo) as AmemdCount from tblPreCostAmendHdr where 1=1 " _
                        & strCon).ToString

        strXML = objService.ExecuteQuery(Trim(StrPRT)).OuterXml
        ds = GetDataSet(strXML, "")
        ' A COUNT with no GROUP BY returns exactly one row, so Rows(0) exists even when there are
        ' no amendments.
        Amended = ds.Tables(0).Rows(0).Item("AmemdCount")
    End Sub


    ''' <summary>
    ''' Refreshes the total factory price and the other charges, then fills the three rate boxes by
    ''' dividing by 12.
    ''' </summary>
    Private Sub GetOtherCharges()
        LoadTotalFactoryPrice(CalTotalFactoryPrice())
        LoadOtherCharges(AssignTODsGridOtherCharges)

        ' The rate is shown with three decimals, while the two boxes below use two.
        txtTorsatraRate.Text = Format(Val(Paidpadma / 12), "#0.000")
        ' Every branch, including Else, computes the same values, so the selected group button
        ' does not change the result. With totalFactoryPrice 120 and Paidpadma 24, the boxes show
        ' "10.00", "8.00" and a rate of "2.000".
        If RbtnG1.Checked = True Then

            txtTotFacRate.Text = Format(Val(totalFactoryPrice / 12), "#0.00")
            txtFinalFacRate.Text = Format(Val(totalFactoryPrice - Paidpadma) / 12, "#0.00")

        ElseIf RbtnG2.Checked = True Then
            txtTotFacRate.Text = Format(Val(totalFactoryPrice / 12), "#0.00")
            txtFinalFacRate.Text = Format(Val(totalFactoryPrice - Paidpadma) / 12, "#0.00")

        ElseIf RbtnG3.Checked = True Then
            txtTotFacRate.Text = Format(Val(totalFactoryPrice / 12), "#0.00")
            txtFinalFacRate.Text = Format(Val(totalFactoryPrice - Paidpadma) / 12, "#0.00")

        ElseIf RbtnG4.Checked = True Then
            txtTotFacRate.Text = Format(Val(totalFactoryPrice / 12), "#0.00")
            txtFinalFacRate.Text = Format(Val(totalFactoryPrice - Paidpadma) / 12, "#0.00")
        Else
            txtTotFacRate.Text = Format(Val(totalFactoryPrice / 12), "#0.00")
            txtFinalFacRate.Text = Format(Val(totalFactoryPrice - Paidpadma) / 12, "#0.00")
        End If

    End Sub

    ''' <summary>
    ''' For each of the four groups, the label shows Paidpadma / 12 when that group's lblFG label
    ''' holds a non-zero value. A blank or "0" label gives "0.00". Paidpadma 30 gives "2.50".
    ''' </summary>
    Private Sub GetApprovalFinalFactoryPrice()
        LoadOtherCharges(AssignTODsGridOtherCharges)
        If Not Val(lblFG1.Text) = 0 Then
            lblTorsatraPri1.Text = Format(Val(Paidpadma / 12), "#0.00")
        Else
            lblTorsatraPri1.Text = "0.00"
        End If

        If Not Val(lblFG2.Text) = 0 Then
            lblTorsatraPri2.Text = Format(Val(Paidpadma / 12), "#0.00")
        Else
            lblTorsatraPri2.Text = "0.00"
        End If
        If Not Val(lblFG3.Text) = 0 Then
            lblTorsatraPri3.Text = Format(Val(Paidpadma / 12), "#0.00")
        Else
            lblTorsatraPri3.Text = "0.00"
        End If

        If Not Val(lblFG4.Text) = 0 Then
            lblTorsatraPri4.Text = Format(Val(Paidpadma / 12), "#0.00")
        Else
            lblTorsatraPri4.Text = "0.00"
        End If
    End Sub

    Private Sub txtGroup1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DisplayGroupName()
    End Sub

    Private Sub Panel9_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel9.Paint

    End Sub

    Private Sub BtnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpen.Click
        LoadImage()
    End Sub

    Private Sub BtnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpdate.Click
        SaveAndGetImage()
    End Sub

    ''' <summary>
    ''' A failure while clearing is reported in a message box instead of being passed on.
    ''' </summary>
    Private Sub BtnClearImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClearImg.Click
        Try
            ClearPhoto()
        Catch ex As Exception
            MsgBox("Unable to clear image", MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the print data for the current cost number as XML and converts it to a DataSet. It
    ''' then loads CostSheetDoc.rpt, binds the image table, fills eight group parameters from table
    ''' 4 and shows the report maximized before calling HistorySave.
    ''' </summary>
    Private Sub Print()

        Dim xmlStr As String
        Dim xmlDoc As New Xml.XmlDocument
        Dim wovenService As New WovenServ.WovenService
        Dim ds As New DataSet
        Dim commonSearch As New clsGblSearch
        Dim dt_BOJ As New clsGblSearch.SampleType
        Me.Cursor = Cursors.Default
        Try
            ' A failed service call or XML load shows its message and stops printing before
            ' anything is written.
            Try
                xmlStr = wovenService.PreCostingPrinting(Val(Val(txtCostNo.Tag)), 0).OuterXml
                Dim xmlDocLoc = New Xml.XmlDocument()
                xmlDocLoc.LoadXml(xmlStr)
                ds = modCommon.cnvtToDs(xmlDocLoc)
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End Try
            ' The DataSet is written to the fixed XML path before the table count is checked. If
            ' that folder does not exist, WriteXml throws and the outer catch shows the message.
            ds.WriteXml("C:\XmlData\PreCostingPrint.Xml")
            ' Two or more tables pass this check, but the parameter code reads table 4, so any
            ' result with fewer than five tables ends in the outer catch.
            If ds.Tables.Count > 1 Then
            Else
                MsgBox("Records Not Found", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If


            Dim objRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim frm As New frmCryReport


            frm.Text = "Report"
            objRpt.Load(Application.StartupPath & "\CrystalFiles\CostSheetDoc.rpt")
            Try
                Dim imageDsInst As New DataSet
                ' The image id comes from the first row of table 0. If image binding fails, the
                ' message is shown and the report is still built without that data.
                imageDsInst = ImageDS(Val(ds.Tables(0).Rows(0).Item("ImageId")))
                objRpt.Database.Tables("TblImageMst").SetDataSource(imageDsInst.Tables(0))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            ' Each parameter gets its own new value and value list, so values applied to one
            ' parameter do not carry over to the next.
            Dim currentValue As New CrystalDecisions.Shared.ParameterDiscreteValue
            Dim paramFields As CrystalDecisions.Shared.ParameterValues = New CrystalDecisions.Shared.ParameterValues

            currentValue.Value = ds.Tables(4).Rows(0).Item("Group1")
            paramFields.Add(currentValue)
            objRpt.DataDefinition.ParameterFields("Group1").ApplyCurrentValues(paramFields)

            currentValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            paramFields = New CrystalDecisions.Shared.ParameterValues
            currentValue.Value = ds.Tables(4).Rows(0).Item("Group2")
            paramFields.Add(currentValue)
            objRpt.DataDefinition.ParameterFields("Group2").ApplyCurrentValues(paramFields)

            currentValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            paramFields = New CrystalDecisions.Shared.ParameterValues
            currentValue.Value = ds.Tables(4).Rows(0).Item("Group3")
            paramFields.Add(currentValue)
            objRpt.DataDefinition.ParameterFields("Group3").ApplyCurrentValues(paramFields)

            currentValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            paramFields = New CrystalDecisions.Shared.ParameterValues
            currentValue.Value = ds.Tables(4).Rows(0).Item("Group4")
            paramFields.Add(currentValue)
            objRpt.DataDefinition.ParameterFields("Group4").ApplyCurrentValues(paramFields)


            ' Group11 to Group14 receive the same values as Group1 to Group4, so the report holds
            ' two matching sets of group names.
            currentValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            paramFields = New CrystalDecisions.Shared.ParameterValues
            currentValue.Value = ds.Tables(4).Rows(0).Item("Group1")
            paramFields.Add(currentValue)
            objRpt.DataDefinition.ParameterFields("Group11").ApplyCurrentValues(paramFields)

            currentValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            paramFields = New CrystalDecisions.Shared.ParameterValues
            currentValue.Value = ds.Tables(4).Rows(0).Item("Group2")
            paramFields.Add(currentValue)
            objRpt.DataDefinition.ParameterFields("Group12").ApplyCurrentValues(paramFields)


            currentValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            paramFields = New CrystalDecisions.Shared.ParameterValues
            currentValue.Value = ds.Tables(4).Rows(0).Item("Group3")
            paramFields.Add(currentValue)
            objRpt.DataDefinition.ParameterFields("Group13").ApplyCurrentValues(paramFields)

            currentValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            paramFields = New CrystalDecisions.Shared.ParameterValues
            currentValue.Value = ds.Tables(4).Rows(0).Item("Group4")
            paramFields.Add(currentValue)
            objRpt.DataDefinition.ParameterFields("Group14").ApplyCurrentValues(paramFields)

            frm.crv.ReportSource = objRpt

            frm.WindowState = FormWindowState.Maximized
            frm.Show()
            HistorySave("")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Exports the report as PDF to the startup folder, so a fileName of "Cost101" becomes
    ''' Cost101.pdf there. The newly created ExportOptions is replaced by the report's own options
    ''' object, so the settings below apply to the report itself. Errors show the full exception
    ''' text.
    ''' </summary>
    Private Sub exportCrystal(ByVal cryRpt As ReportDocument, ByVal fileName As String)
        Try


            Dim crExportOptions As New ExportOptions
            Dim crDiskFileDestinationOptions As New DiskFileDestinationOptions()
            Dim crFormatTypeOptions As New PdfRtfWordFormatOptions
            crDiskFileDestinationOptions.DiskFileName = Application.StartupPath & "\" & fileName & ".pdf"
            crExportOptions = cryRpt.ExportOptions
            With crExportOptions
                .ExportDestinationType = ExportDestinationType.DiskFile
                .ExportFormatType = ExportFormatType.PortableDocFormat
                .DestinationOptions = crDiskFileDestinationOptions
                .FormatOptions = crFormatTypeOptions
            End With
            cryRpt.Export()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Behaves the same as exportCrystal, writing the same PDF path from the same inputs.
    ''' </summary>
    Private Sub exportCrystal1(ByVal cryRpt As ReportDocument, ByVal fileName As String)
        Try


            Dim crExportOptions As New ExportOptions
            Dim crDiskFileDestinationOptions As New DiskFileDestinationOptions()
            Dim crFormatTypeOptions As New PdfRtfWordFormatOptions
            crDiskFileDestinationOptions.DiskFileName = Application.StartupPath & "\" & fileName & ".pdf"
            crExportOptions = cryRpt.ExportOptions
            With crExportOptions
                .ExportDestinationType = ExportDestinationType.DiskFile
                .ExportFormatType = ExportFormatType.PortableDocFormat
                .DestinationOptions = crDiskFileDestinationOptions
                .FormatOptions = crFormatTypeOptions
            End With
            cryRpt.Export()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the service result unchanged, and Print reads its first table.
    ''' </summary>
    Public Function ImageDS(ByVal ImageId As Integer) As DataSet
        Dim ds As New DataSet
        Dim objServ As New WovenServ.WovenService
        ds = objServ.VImageRetrive(ImageId)

        Return ds

    End Function
#Region "spread Calculations"
    ''' <summary>
    ''' Sums column 8 of the trims grid for rows whose column 1 is 1 and whose column 10 is the
    ''' given group or "Common", so Common rows count toward every group. It then adds the
    ''' txtNetPerTrims percentage. Amounts of 10 and 5 with 10% give 16.5.
    ''' </summary>
    Public Function CalcTrimTotalCostGroupwise(ByVal GroupName As String) As Double
        Dim i As Integer
        Dim dblamt As Double
        With GrdTrims
            For i = 1 To .MaxRows
                .Row = i : .Col = 1
                If Val(.Text) = 1 Then
                    .Row = i : .Col = 10
                    If Trim(.Text) = GroupName Or Trim(.Text) = "Common" Then
                        .Col = 8 : dblamt = dblamt + Val(.Text)
                    End If
                End If
            Next i
        End With

        If Val(txtNetPerTrims.Text) > 0 Then
            dblamt += dblamt * (CDbl(txtNetPerTrims.Text) / 100)
        End If
        ' Format returns a string, and assigning it back to the Double rounds the sum to three
        ' decimals.
        dblamt = Format(dblamt, "#0.000")
        Return dblamt
    End Function

    ''' <summary>
    ''' Same as CalcTrimTotalCostGroupwise, except that ticked rows with a non-zero column 14 are
    ''' skipped before the group test.
    ''' </summary>
    Public Function CalcTrimTotalCostGroupwiseFactory(ByVal GroupName As String) As Double
        Dim i As Integer
        Dim dblamt As Double
        With GrdTrims
            For i = 1 To .MaxRows
                .Row = i : .Col = 1
                If Val(.Text) = 1 Then
                    .Col = 14
                    If Val(.Text) = 0 Then
                        .Row = i : .Col = 10
                        If Trim(.Text) = GroupName Or Trim(.Text) = "Common" Then
                            .Col = 8 : dblamt = dblamt + Val(.Text)
                        End If
                    End If
                End If
            Next i
        End With

        If Val(txtNetPerTrims.Text) > 0 Then
            dblamt += dblamt * (CDbl(txtNetPerTrims.Text) / 100)
        End If
        dblamt = Format(dblamt, "#0.000")
        Return dblamt

    End Function

    ''' <summary>
    ''' Sums column 4 of the process grid for ticked rows whose column 5 is the group or "Common",
    ''' then adds the txtNetPerProc percentage. Amounts of 20 and 4 with 5% give 25.2.
    ''' </summary>
    Public Function CalcProcTotalCostGroupwise(ByVal GroupName As String) As Double
        Dim i As Integer
        Dim dblamt As Double
        With GrdProcess
            For i = 1 To .MaxRows
                .Row = i : .Col = 1
                If Val(.Text) = 1 Then
                    .Row = i : .Col = 5
                    If Trim(.Text) = GroupName Or Trim(.Text) = "Common" Then
                        .Col = 4 : dblamt = dblamt + Val(.Text)
                    End If
                End If
            Next i
        End With

        If Val(txtNetPerProc.Text) > 0 Then
            dblamt += dblamt * (CDbl(txtNetPerProc.Text) / 100)
        End If
        ' Math.Round with no mode rounds midpoints to even, while the trim sums round through
        ' Format.
        dblamt = Math.Round(dblamt, 3)
        Return dblamt
    End Function


    ''' <summary>
    ''' Same as CalcProcTotalCostGroupwise, except that ticked rows with a non-zero column 9 are
    ''' left out.
    ''' </summary>
    Public Function CalcProcTotalCostGroupwiseFactory(ByVal GroupName As String) As Double
        Dim i As Integer
        Dim dblamt As Double
        With GrdProcess
            For i = 1 To .MaxRows
                .Row = i : .Col = 1
                If Val(.Text) = 1 Then
                    .Col = 9
                    If Val(.Text) = 0 Then
                        .Row = i : .Col = 5
                        If Trim(.Text) = GroupName Or Trim(.Text) = "Common" Then
                            .Col = 4 : dblamt = dblamt + Val(.Text)
                        End If
                    End If
                End If
            Next i
        End With

        If Val(txtNetPerProc.Text) > 0 Then
            dblamt += dblamt * (CDbl(txtNetPerProc.Text) / 100)
        End If
        dblamt = Math.Round(dblamt, 3)
        Return dblamt
    End Function

#End Region

    Private Sub GrdMisc_Advance(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_AdvanceEvent) Handles GrdMisc.Advance

    End Sub

    Private Sub GrdFabric_Advance(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_AdvanceEvent) Handles GrdFabric.Advance

    End Sub

    Private Sub GrdTrims_Advance(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_AdvanceEvent) Handles GrdTrims.Advance

    End Sub

    Private Sub GrdProcess_Advance(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_AdvanceEvent) Handles GrdProcess.Advance

    End Sub

    Private Sub GrdAttach_Advance(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_AdvanceEvent) Handles GrdAttach.Advance

    End Sub

    ''' <summary>
    ''' Enter or F2 opens the division lookup only when txtDivision.Tag holds no division id. The
    ''' KeyUp handler resets the Tag to 0 once the text is emptied.
    ''' </summary>
    Private Sub txtDivision_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDivision.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            If Val(txtDivision.Tag) <> 0 Then Exit Sub
            DivisionMstHelp()
        End If
    End Sub

    ''' <summary>
    ''' Clicking the label passes an F2 key event to the KeyDown handler, so the same lookup rule
    ''' applies.
    ''' </summary>
    Private Sub lblDivision_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDivision.Click
        Dim KeyCode As New KeyEventArgs(Keys.F2)
        txtDivision_KeyDown(sender, KeyCode)
    End Sub

    ''' <summary>
    ''' Searches divisions starting from the typed text, writes the chosen name and id back to the
    ''' box and its Tag, then moves focus to the garment field.
    ''' </summary>
    Public Sub DivisionMstHelp()
        Dim Searchstr As New clsGblSearch
        Dim DivisionSample As New clsGblSearch.DivisionType
        DivisionSample = Searchstr.DivisionMaster(Trim(txtDivision.Text))
        txtDivision.Text = Trim(DivisionSample.Division)
        txtDivision.Tag = Val(DivisionSample.DivId)
        txtGarment.Focus()
        DivisionSample = Nothing
    End Sub

    Private Sub txtDivision_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDivision.KeyUp
        ' Clearing the text also resets the id to 0, so the next Enter or F2 opens the lookup
        ' again.
        If Trim(txtDivision.Text).Length = 0 Then
            txtDivision.Tag = 0
            txtDivision.Text = ""
        End If
    End Sub

End Class
