' Supports a fabric inventory report form. It shows issue details for a received fabric line in a
' popup panel, shows a swatch image for a grid row, hides or shows grid columns from checkboxes,
' and opens lookup routines from F2 or Enter in the filter textboxes. Data comes from the
' WovenService web service. Issue details arrive as XML that GetDataSet turns into the shared DS
' field, which then fills GridIssueDtl and the detail textboxes. The two popups, pnlIssueQty and
' pnlImage, are shared state: the loaders below show them, and Escape or a picture-box click hides
' them.
Imports System.IO
Partial Public Class FabricInventoryReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads issues for one receipt into the issue popup. The cbWidth checkbox picks both the key
    ''' and the procedure. When checked, only RecDtlId is used, with IssueDtlForInventory. When
    ''' unchecked, only recId is used, with IssueDtlForInventoryExceptWidth.
    ''' </summary>
    Private Sub RetriveIssue_Edit(ByVal RecDtlId As Long, ByVal recId As Long)
        Try

            Dim thefabApp As New WovenServ.WovenService
            Dim StrIssue As String

            If cbWidth.Checked = True Then

                Dim pFirstOpt As New WovenServ.SqlParameter
                pFirstOpt.ParameterName = "@FabRecDtlid"
                pFirstOpt.DbType = WovenServ.DbType.Int64
                pFirstOpt.Value = Val(RecDtlId)


                Dim EmpCriteria() As WovenServ.SqlParameter = {pFirstOpt}
                ' The service result is taken as its XML text and parsed again by GetDataSet
                ' below, so both branches end in the same string form.
                StrIssue = thefabApp.FillDatasetFromProcedure("IssueDtlForInventory", EmpCriteria).OuterXml()
            Else

                Dim pFirstOpt As New WovenServ.SqlParameter
                pFirstOpt.ParameterName = "@FabRecid"
                pFirstOpt.DbType = WovenServ.DbType.Int64
                pFirstOpt.Value = Val(recId)

                Dim EmpCriteria() As WovenServ.SqlParameter = {pFirstOpt}
                StrIssue = thefabApp.FillDatasetFromProcedure("IssueDtlForInventoryExceptWidth", EmpCriteria).OuterXml()

            End If
            ' These three guards hide the popup and stop when nothing comes back: no dataset, no
            ' tables, or an empty first table. This method never makes the panel visible itself,
            ' so a non-empty result leaves the panel's visibility to the caller.
            DS = GetDataSet(StrIssue, "")
            If DS Is Nothing Then
                pnlIssueQty.Visible = False
                Exit Sub
            End If
            If DS.Tables.Count <= 0 Then
                pnlIssueQty.Visible = False
                Exit Sub
            End If

            If DS.Tables(0).Rows.Count = 0 Then
                pnlIssueQty.Visible = False
                Exit Sub
            End If


            With GridIssueDtl
                ' The spread grid is 1-based, so dataset row i goes to grid row i + 1. A result of
                ' 3 rows gives MaxRows 3 and writes grid rows 1 to 3.
                .MaxRows = DS.Tables(0).Rows.Count

                For i = 0 To DS.Tables(0).Rows.Count - 1

                    .Row = i + 1
                    ' The textboxes above the grid are overwritten on every pass, so after the
                    ' loop they show the last row's values. Setting .Row has no effect on them. A
                    ' DBNull in a field passed to Trim throws, and the Catch below then shows the
                    ' message with the grid only partly filled.
                    txtDChallanRef.Text = Trim(DS.Tables(0).Rows(i)("Challan_Ref"))

                    .Row = i + 1
                    txtDFabType.Text = Trim(DS.Tables(0).Rows(i)("FabricType"))
                    .Row = i + 1
                    txtDComp.Text = Trim(DS.Tables(0).Rows(i)("FabComp"))
                    .Row = i + 1
                    txtDGSM.Text = Val(DS.Tables(0).Rows(i)("GSM"))
                    .Row = i + 1
                    ' The Width field is read only in width mode, which matches the procedure
                    ' chosen above. The except-width result is never asked for that column.
                    If cbWidth.Checked = True Then
                        lblDWidth.Visible = True
                        txtDWidth.Visible = True
                        txtDWidth.Text = Val(DS.Tables(0).Rows(i)("Width"))
                    Else
                        lblDWidth.Visible = False
                        txtDWidth.Visible = False
                    End If
                    .Row = i + 1
                    txtDColor.Text = Trim(DS.Tables(0).Rows(i)("Color"))

                    .Row = i + 1
                    .Col = 5
                    ' The quantity is shown with three decimals, so 12.5 becomes "12.500" and 0.25
                    ' becomes "0.250". Columns 1 to 5 hold GDN number, GDN date, issue-to, style
                    ' and quantity.
                    .Text = Format(Val(DS.Tables(0).Rows(i)("Issue_Qty")), "#0.000")

                    .Row = i + 1
                    .Col = 4
                    .Text = Trim(DS.Tables(0).Rows(i)("Issue_To_Style"))

                    .Row = i + 1
                    .Col = 1
                    .Text = Trim(DS.Tables(0).Rows(i)("Gdn_no"))
                    .Row = i + 1
                    .Col = 2
                    .Text = Trim(DS.Tables(0).Rows(i)("Gdn_date"))
                    .Row = i + 1
                    .Col = 3
                    .Text = Trim(DS.Tables(0).Rows(i)("Issue_to"))
                Next
            End With

        Catch ex As Exception
            ' Any failure while fetching or filling is reported only as a message box. Rows
            ' written before the failure stay in the grid.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the issue popup. In WinForms the form sees keys pressed inside child controls
    ''' only when KeyPreview is on.
    ''' </summary>
    Private Sub FabricInventoryReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then pnlIssueQty.Visible = False

    End Sub

    ''' <summary>
    ''' Close button of the issue popup.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        pnlIssueQty.Visible = False
    End Sub

    ''' <summary>
    ''' Every filter textbox below follows this pattern. KeyDown fires before the key changes Text,
    ''' so the Tag is cleared on the first key pressed after the box has become empty. F2 or Enter
    ''' then opens that field's lookup.
    ''' </summary>
    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        If Len(txtBuyer.Text) = 0 Then
            txtBuyer.Tag = ""
        End If
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then

            Buyer()
        End If
    End Sub

    Private Sub txtReceivedFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtReceivedFrom.KeyDown
        If Len(txtReceivedFrom.Text) = 0 Then
            txtReceivedFrom.Tag = ""
        End If
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then

            ReceivedHelp()
        End If
    End Sub

    Private Sub txtSampleType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSampleType.KeyDown
        If Len(txtSampleType.Text) = 0 Then
            txtSampleType.Tag = ""
        End If
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then

            SampleHelp()
        End If
    End Sub

    Private Sub txtStyle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyDown
        If Len(txtStyle.Text) = 0 Then
            txtStyle.Tag = ""
        End If
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then

            IPOHelp()
        End If
    End Sub

    Private Sub txtSeason_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyDown
        If Len(txtSeason.Text) = 0 Then
            txtSeason.Tag = ""
        End If
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then

            Season()
        End If
    End Sub

    Private Sub txtChellanRef_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtChellanRef.KeyDown
        If Len(txtChellanRef.Text) = 0 Then
            txtChellanRef.Tag = ""
        End If
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then

            ChallanRefHelp()
        End If
    End Sub

    Private Sub txtGDNNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGDNNo.KeyDown
        If Len(txtGDNNo.Text) = 0 Then
            txtGDNNo.Tag = ""
        End If
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then

            GDNHelp()
        End If
    End Sub

    ''' <summary>
    ''' The handler name says FabricType, but it is wired to txtFabricQuality and opens
    ''' FabricTypeHelp.
    ''' </summary>
    Private Sub txtFabricType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFabricQuality.KeyDown
        If Len(txtFabricQuality.Text) = 0 Then
            txtFabricQuality.Tag = ""
        End If
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then

            FabricTypeHelp()
        End If
    End Sub

    Private Sub txtfabCompo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtfabCompo.KeyDown
        If Len(txtfabCompo.Text) = 0 Then
            txtfabCompo.Tag = ""
        End If
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then

            FAbCompoHelp()
        End If
    End Sub

    Private Sub txtGsm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGsm.KeyDown
        If Len(txtGsm.Text) = 0 Then
            txtGsm.Tag = ""
        End If
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then

            GSM()
        End If
    End Sub

    Private Sub txtWidth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWidth.KeyDown
        If Len(txtWidth.Text) = 0 Then
            txtWidth.Tag = ""
        End If
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then

            WidthHelp()
        End If
    End Sub

    Private Sub txtColor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtColor.KeyDown
        If Len(txtColor.Text) = 0 Then
            txtColor.Tag = ""
        End If
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then

            ColorHelp()
        End If
    End Sub

    Private Sub txtDivision_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDivision.KeyDown
        If Len(txtDivision.Text) = 0 Then
            txtDivision.Tag = ""
        End If
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then

            Division()
        End If
    End Sub

    Private Sub txtBuyerGrp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyerGrp.KeyDown
        If Len(txtBuyerGrp.Text) = 0 Then
            txtBuyerGrp.Tag = ""
        End If
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then

            BuyerGroup()
        End If
    End Sub

    ''' <summary>
    ''' Only a button click in the colImage column acts. The IPO and fabric-composition keys are
    ''' read from the CellTag of the active row, not from the cell text. Val turns an empty tag into
    ''' 0.
    ''' </summary>
    Private Sub GridDetails_ButtonClicked(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_ButtonClickedEvent) Handles GridDetails.ButtonClicked
        With GridDetails
            If .ActiveCol = colImage Then
                Dim IPO As Long
                Dim FabComp As Integer
                .Row = .ActiveRow
                .Col = ColIPO
                IPO = Val(.CellTag)
                .Col = colfabComp
                FabComp = Val(.CellTag)
                Dim ds As New DataSet


                Dim win As New WovenServ.WovenService
                ' Only the first row of the first returned table is used.
                ds = win.SwatchImageRetrive(IPO, FabComp)
                Try
                    If ds.Tables.Count > 0 Then

                        ' A blob of 10 bytes or fewer counts as no image. An empty table makes
                        ' Rows(0) throw, and the empty Catch swallows that, along with any decode
                        ' error, so the user sees nothing.
                        If Val(ds.Tables(0).Rows(0).Item("SwatImage").length) > 10 Then
                            Dim str As Byte() = ds.Tables(0).Rows(0).Item("SwatImage")
                            ' The MemoryStream is left open, because Image.FromStream needs its
                            ' stream for as long as the image is in use.
                            Dim strm As New MemoryStream(str)
                            TempImg = Image.FromStream(strm)

                            ' Compress shows the scaled thumbnail. TempImg keeps the full-size
                            ' image for the save below.
                            Compress(TempImg)

                            With pbImage
                                .SizeMode = PictureBoxSizeMode.CenterImage
                                .BorderStyle = BorderStyle.Fixed3D

                            End With
                            ' The full image is written to the user's temp folder under one fixed
                            ' name, so each click overwrites the previous file.
                            TempImg.Save(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
                        Else
                        End If

                    Else
                    End If
                Catch ex As Exception

                End Try
            End If
        End With
    End Sub

    ''' <summary>
    ''' Scales the image to fit pbImage while keeping its aspect ratio. A landscape image takes the
    ''' box's width, and any other image takes the box's height. Example: 800x600 into a 200-wide
    ''' box gives ratio 1.333 and height 150. 600x800 into a 150-high box gives ratio 0.75 and width
    ''' 112.5.
    ''' </summary>
    Private Sub Compress(ByVal img As Image)
        Dim nHeight As Integer
        Dim nWidth As Integer
        Dim ratio As Double

        If img.Width > img.Height Then

            nWidth = pbImage.Width
            ratio = img.Width / img.Height
            ' The / operator divides as Double, and assigning to Integer rounds to the nearest
            ' even value on a tie, so 112.5 becomes 112.
            nHeight = nWidth / ratio

        Else

            nHeight = pbImage.Height
            ratio = img.Width / img.Height
            nWidth = nHeight * ratio

        End If
        pnlImage.Visible = True
        ' A null abort callback is accepted when the thumbnail is built without interruption. The
        ' panel is shown before the image is assigned.
        pbImage.Image = img.GetThumbnailImage(nWidth, nHeight, Nothing, IntPtr.Zero)
    End Sub


    ''' <summary>
    ''' Close button of the image popup.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        pnlImage.Visible = False
    End Sub

    ''' <summary>
    ''' Escape while the details grid has focus closes the swatch popup.
    ''' </summary>
    Private Sub GridDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetails.KeyDownEvent
        If e.keyCode = Keys.Escape Then pnlImage.Visible = False
    End Sub

    ''' <summary>
    ''' Changing any of these checkboxes runs nothing here. In the shown code, the grid's columns
    ''' follow them only in ColHide_UnHide.
    ''' </summary>
    Private Sub cbWidth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbWidth.CheckedChanged, ChkGRNNo_Date.CheckedChanged, ChkRackNo.CheckedChanged, ChkUnit.CheckedChanged, ChkPreparedBy.CheckedChanged, ChkFabricType.CheckedChanged, ChkHOD.CheckedChanged, ChkSeason.CheckedChanged, ChkIPO_Style.CheckedChanged, ChkSampleType.CheckedChanged, ChkDivision.CheckedChanged, ChkBuyer.CheckedChanged

    End Sub

    ''' <summary>
    ''' Each checkbox hides or shows its own column. The spread applies ColHidden to whichever
    ''' column .Col last selected, so every ColHidden must come right after its .Col. Columns 3, 4,
    ''' 7, 8 and 9 are fixed numbers, and the rest use the named column constants.
    ''' </summary>
    Private Sub ColHide_UnHide()
        With GridDetails
            ' The GRN number/date checkbox controls two columns, 3 and 4, together.
            If ChkGRNNo_Date.Checked = True Then
                .Col = 3
                .ColHidden = False
                .Col = 4

                .ColHidden = False
            Else

                .Col = 3
                .ColHidden = True
                .Col = 4

                .ColHidden = True
            End If

            If ChkBuyer.Checked = True Then
                .Col = 7
                .ColHidden = False
            Else
                .Col = 7
                .ColHidden = True
            End If

            If ChkDivision.Checked = True Then
                .Col = 8
                .ColHidden = False
            Else
                .Col = 8
                .ColHidden = True
            End If

            If ChkSampleType.Checked = True Then
                .Col = 9
                .ColHidden = False
            Else
                .Col = 9
                .ColHidden = True
            End If

            If ChkIPO_Style.Checked = True Then
                .Col = ColIPO
                .ColHidden = False

            Else
                .Col = ColIPO

                .ColHidden = True
            End If

            If ChkSeason.Checked = True Then

                .Col = colSeason

                .ColHidden = False
            Else
                .Col = colSeason

                .ColHidden = True
            End If

            If ChkHOD.Checked = True Then


                .Col = ColHOD
                .ColHidden = False
            Else
                .Col = ColHOD

                .ColHidden = True
            End If
            If ChkFabricType.Checked = True Then


                .Col = colFabricType
                .ColHidden = False
            Else
                .Col = colFabricType

                .ColHidden = True
            End If

            If ChkPreparedBy.Checked = True Then

                .Col = colPreparedBy


                .ColHidden = False
            Else
                .Col = colPreparedBy

                .ColHidden = True
            End If

            If ChkUnit.Checked = True Then
                .Col = colUnit

                .ColHidden = False
            Else
                .Col = colUnit

                .ColHidden = True
            End If

            If ChkRackNo.Checked = True Then
                .Col = ColRackNo

                .ColHidden = False
            Else
                .Col = ColRackNo

                .ColHidden = True
            End If

        End With
    End Sub

    ''' <summary>
    ''' Printing is handed off entirely to InventoryReport.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click

        InventoryReport()

    End Sub

End Class
