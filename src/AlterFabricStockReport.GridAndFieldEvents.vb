' Handles the fabric stock report form's events: lookup keys on the filter boxes, the
' issue-history panel, the swatch-image panel, grid column visibility and close confirmation.
' RetriveIssue_Edit asks WovenService for issue rows, either for one lot detail or for the whole
' lot depending on cbWidth. It stores the result in the form-level DS and copies it into
' GridIssueDtl and the detail text boxes. A click on the image button in GridDetails fetches a
' swatch through the same service, and Compress scales it into pbImage and opens pnlImage. Escape
' and the close pictures hide these panels, and closing the form goes through the Yes/No prompt in
' Esc_FormClosing.
Partial Public Class AlterFabricStockReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the issue history for one received lot into the issue panel. It never shows the panel
    ''' itself; it only hides it when the service returns nothing to list or the load fails.
    ''' </summary>
    Private Sub RetriveIssue_Edit(ByVal RecDtlId As Long, ByVal recId As Long)
        Try
            Dim Webservice As New Target.WovenServ.WovenService
            Dim SParam() As Target.WovenServ.SqlParameter
            Dim Param0 As Target.WovenServ.SqlParameter
            Dim Param1 As Target.WovenServ.SqlParameter
            Dim sAdvSearchResultXml As String
            ' The width check box picks both the key and the procedure. When it is checked, the
            ' query is by the lot detail id (RecDtlId). Otherwise it is by the lot id (recId), so
            ' the issues of every detail line in that lot are listed.
            If cbWidth.Checked = True Then
                Param0 = New Target.WovenServ.SqlParameter
                Param0.ParameterName = "@FabRecDtlid"
                Param0.DbType = WovenServ.DbType.Int64
                Param0.Value = Val(RecDtlId)
                SParam = New Target.WovenServ.SqlParameter() {Param0}
                sAdvSearchResultXml = Webservice.FillDatasetFromProcedure("IssueDtlForInventory", SParam).OuterXml()
            Else 'proSingle.alter
                Param1 = New Target.WovenServ.SqlParameter
                Param1.ParameterName = "@FabRecid"
                Param1.DbType = WovenServ.DbType.Int64
                Param1.Value = Val(recId)
                SParam = New Target.WovenServ.SqlParameter() {Param1}
                sAdvSearchResultXml = Webservice.FillDatasetFromProcedure("IssueDtlForInventoryExceptWidth", SParam).OuterXml()
            End If
            ' The parsed result goes into the form-level DS, not a local variable, so other code
            ' in the class that reads DS sees these issue rows after this call.
            DS = GetDataSet(sAdvSearchResultXml, "")


            ' Three guards: no dataset, no table, or an empty first table. Each one hides the
            ' panel and leaves the grid's previous MaxRows and text untouched.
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
                ' Grid rows are 1-based, so the data row i is written to grid row i+1. For
                ' example, with 3 rows MaxRows becomes 3 and the rows written are 1, 2 and 3.
                .MaxRows = DS.Tables(0).Rows.Count
                For i = 0 To DS.Tables(0).Rows.Count - 1

                    .Row = i + 1
                    ' The header text boxes are single controls, so each pass overwrites them.
                    ' After the loop they show the fields of the last returned row.
                    txtDChallanRef.Text = Trim(DS.Tables(0).Rows(i)("Challan_Ref"))
                    .Row = i + 1
                    txtDFabType.Text = Trim(DS.Tables(0).Rows(i)("FabricType"))
                    .Row = i + 1
                    txtDComp.Text = Trim(DS.Tables(0).Rows(i)("FabComp"))
                    .Row = i + 1
                    txtDGSM.Text = Val(DS.Tables(0).Rows(i)("GSM"))
                    .Row = i + 1
                    ' Width is read only in width mode. In lot mode the width label and box are
                    ' hidden and the Width field is never touched.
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
                    ' The grid columns are filled by fixed number: 1 GDN no, 2 GDN date, 3 issue
                    ' to, 4 issue to style, 5 issue quantity.
                    .Col = 5
                    ' The quantity is shown with three decimals. For example, 12.5 becomes
                    ' "12.500", and a blank or non-numeric value goes through Val to 0 and shows
                    ' "0.000".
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
        Catch ex As System.Exception
            ' On any failure the grid is emptied and the panel hidden before the message, so no
            ' partly filled list stays on screen.
            GridIssueDtl.MaxRows = 0
            pnlIssueQty.Visible = False
            MessageBox.Show(ex.Message, [Text], MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Escape hides the issue panel first and then asks to close. If the user answers No in the
    ''' close prompt, the form stays open with the panel already hidden.
    ''' </summary>
    Private Sub FabricInventoryReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            pnlIssueQty.Visible = False
            Me.Close()
        End If
    End Sub
    Private Sub FormAlertFabricStockReport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, [Text])
    End Sub
    ''' <summary>
    ''' E is typed as Object, so the Cancel setting is late-bound. It works here because the caller
    ''' passes FormClosingEventArgs. Txt is the prompt caption and falls back to "ERP" when omitted.
    ''' </summary>
    Sub Esc_FormClosing(ByVal E As Object, ByVal FrmName As Form, Optional ByVal Txt As String = "ERP")

        Dim ANS As Boolean = False
        ' Yes lets the close go ahead by leaving Cancel false. Any other answer sets Cancel true
        ' and keeps the form open.
        If MessageBox.Show(Trim(Global_StrCloseMessage), Txt, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            E.cancel = False
            ANS = True
        Else
            E.cancel = True
            ANS = False
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        pnlIssueQty.Visible = False
    End Sub

    ''' <summary>
    ''' The Tag is cleared on every key, before the F2/Enter check. An emptied box therefore already
    ''' has a blank Tag by the time Buyer runs. The boxes below follow the same pattern, each with
    ''' its own help routine.
    ''' </summary>
    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        If Len(txtBuyer.Text) = 0 Then txtBuyer.Tag = "" 'blank if nothing is typed in textbox when call by F2
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Buyer()
    End Sub

    Private Sub txtReceivedFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtReceivedFrom.KeyDown
        If Len(txtReceivedFrom.Text) = 0 Then txtReceivedFrom.Tag = "" 'blank if nothing is typed in textbox when call by F2
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then ReceivedHelp()
    End Sub

    Private Sub txtSampleType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSampleType.KeyDown
        If Len(txtSampleType.Text) = 0 Then txtSampleType.Tag = "" 'blank if nothing is typed in textbox when call by F2
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then SampleHelp()
    End Sub

    Private Sub txtStyle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyDown
        If Len(txtStyle.Text) = 0 Then txtStyle.Tag = "" 'blank if nothing is typed in textbox when call by F2
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then IPOHelp()
    End Sub

    Private Sub txtSeason_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyDown
        If Len(txtSeason.Text) = 0 Then txtSeason.Tag = "" 'blank if nothing is typed in textbox when call by F2
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Season()
    End Sub

    Private Sub txtChellanRef_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtChellanRef.KeyDown
        If Len(txtChellanRef.Text) = 0 Then txtChellanRef.Tag = "" 'blank if nothing is typed in textbox when call by F2
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then ChallanRefHelp()
    End Sub

    Private Sub txtGDNNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGDNNo.KeyDown
        If Len(txtGDNNo.Text) = 0 Then txtGDNNo.Tag = "" 'blank if nothing is typed in textbox when call by F2
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then GDNHelp()
    End Sub

    ''' <summary>
    ''' The handler name says fabric type, but it is wired to txtFabricQuality, and that box's text
    ''' and Tag drive FabricTypeHelp.
    ''' </summary>
    Private Sub txtFabricType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFabricQuality.KeyDown
        If Len(txtFabricQuality.Text) = 0 Then txtFabricQuality.Tag = "" 'blank if nothing is typed in textbox when call by F2
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then FabricTypeHelp()
    End Sub

    Private Sub txtfabCompo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtfabCompo.KeyDown
        If Len(txtfabCompo.Text) = 0 Then txtfabCompo.Tag = "" 'blank if nothing is typed in textbox when call by F2
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then FAbCompoHelp()
    End Sub

    Private Sub txtGsm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGsm.KeyDown
        If Len(txtGsm.Text) = 0 Then txtGsm.Tag = "" 'blank if nothing is typed in textbox when call by F2
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then GSM()
    End Sub

    Private Sub txtWidth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWidth.KeyDown
        If Len(txtWidth.Text) = 0 Then txtWidth.Tag = "" 'blank if nothing is typed in textbox when call by F2
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then WidthHelp()
    End Sub

    Private Sub txtColor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtColor.KeyDown
        If Len(txtColor.Text) = 0 Then txtColor.Tag = "" 'blank if nothing is typed in textbox when call by F2
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then ColorHelp()
    End Sub

    Private Sub txtDivision_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDivision.KeyDown
        If Len(txtDivision.Text) = 0 Then txtDivision.Tag = "" 'blank if nothing is typed in textbox when call by F2
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Division()
    End Sub

    Private Sub txtBuyerGrp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyerGrp.KeyDown
        If Len(txtBuyerGrp.Text) = 0 Then txtBuyerGrp.Tag = "" 'blank if nothing is typed in textbox when call by F2
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then BuyerGroup()
    End Sub

    ''' <summary>
    ''' Only a click in the image column does anything. The IPO id and the fabric composition id are
    ''' taken from the Tag of those columns in the clicked row, and an empty Tag becomes 0 through
    ''' Val.
    ''' </summary>
    Private Sub GridDetails_ButtonClicked(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_ButtonClickedEvent) Handles GridDetails.ButtonClicked
        With GridDetails
            Select Case .ActiveCol
                Case colImage
                    .Row = .ActiveRow
                    .Col = ColIPO
                    Dim IPOId As Long = Val(.CellTag)
                    .Col = colfabComp
                    Dim FabCompid As Integer = Val(.CellTag)
                    Dim DS As New DataSet
                    Dim Webservice As New Target.WovenServ.WovenService
                    DS = Webservice.SwatchImageRetrive(IPOId, FabCompid)
                    Try
                        If DS.Tables.Count > 0 Then
                            ' Only the first returned row is used, and its SwatImage field is
                            ' treated as an image only when its length exceeds 10. Otherwise the
                            ' panel is left as it was.
                            If Val(DS.Tables(0).Rows(0).Item("SwatImage").length) > 10 Then
                                Dim imageData As Byte() = CType(DS.Tables(0).Rows(0).Item("SwatImage"), Byte())
                                Dim stream As New System.IO.MemoryStream(imageData)
                                TempImg = Image.FromStream(stream)
                                ' A copy is written to the user's temp folder under a fixed name,
                                ' so each click replaces the previous file.
                                TempImg.Save(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
                                Compress(TempImg)
                                With pbImage
                                    .SizeMode = PictureBoxSizeMode.CenterImage
                                    .BorderStyle = BorderStyle.Fixed3D
                                End With
                            Else
                            End If
                        Else
                        End If
                    Catch ex As Exception

                    End Try
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Scales the image to fit pbImage while keeping its aspect ratio, then shows pnlImage. The
    ''' longer side is set to the box's matching side. For example, with a 200x150 box, an 800x400
    ''' image gives width 200, ratio 2 and height 100, and a 300x600 image gives height 150, ratio
    ''' 0.5 and width 75.
    ''' </summary>
    Private Sub Compress(ByVal img As Image)
        Dim ImgHeight, ImgWidth As Integer
        Dim Ratio As Double
        ' A square image takes the Else branch, so its size follows the box height.
        If img.Width > img.Height Then
            ImgWidth = Me.pbImage.Width
            Ratio = img.Width / img.Height
            ImgHeight = CInt(Math.Round(ImgWidth / Ratio))
        Else
            ImgHeight = Me.pbImage.Height
            Ratio = img.Width / img.Height
            ImgWidth = CInt(Math.Round(ImgHeight * Ratio))
        End If
        Me.pnlImage.Visible = True
        Me.pbImage.Image = img.GetThumbnailImage(ImgWidth, ImgHeight, Nothing, IntPtr.Zero)
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Me.pnlImage.Visible = False
    End Sub

    ''' <summary>
    ''' Escape inside the grid closes only the swatch panel. Escape on the form itself hides the
    ''' issue panel and asks to close.
    ''' </summary>
    Private Sub GridDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetails.KeyDownEvent
        If e.keyCode = Keys.Escape Then
            Me.pnlImage.Visible = False
        End If
    End Sub
    Private Sub cbWidth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbWidth.CheckedChanged, ChkGRNNo_Date.CheckedChanged, ChkRackNo.CheckedChanged, ChkUnit.CheckedChanged, ChkPreparedBy.CheckedChanged, ChkFabricType.CheckedChanged, ChkHOD.CheckedChanged, ChkSeason.CheckedChanged, ChkIPO_Style.CheckedChanged, ChkSampleType.CheckedChanged, ChkDivision.CheckedChanged, ChkBuyer.CheckedChanged

    End Sub
    ''' <summary>
    ''' Sets grid column visibility from the option check boxes. A checked box shows its column and
    ''' an unchecked one hides it. GRN no/date, buyer, division and sample type use fixed column
    ''' numbers, and the rest use the named column constants.
    ''' </summary>
    Private Sub ColHide_UnHide()
        With GridDetails
            'GRSN/No - 3, 4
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

            'Buyer - 7
            If ChkBuyer.Checked = True Then
                .Col = 7
                .ColHidden = False
            Else
                .Col = 7
                .ColHidden = True
            End If

            'Division - 8
            If ChkDivision.Checked = True Then
                .Col = 8
                .ColHidden = False
            Else
                .Col = 8
                .ColHidden = True
            End If

            'Sample Type - 9
            If ChkSampleType.Checked = True Then
                .Col = 9
                .ColHidden = False
            Else
                .Col = 9
                .ColHidden = True
            End If
            'IPO/Style - 10
            If ChkIPO_Style.Checked = True Then
                .Col = ColIPO
                .ColHidden = False
            Else
                .Col = ColIPO
                .ColHidden = True
            End If
            'Season - 11
            If ChkSeason.Checked = True Then
                .Col = colSeason
                .ColHidden = False
            Else
                .Col = colSeason
                .ColHidden = True
            End If
            'HOD - 12
            If ChkHOD.Checked = True Then
                .Col = ColHOD
                .ColHidden = False
            Else
                .Col = ColHOD
                .ColHidden = True
            End If
            'Fabric Type - 13
            If ChkFabricType.Checked = True Then
                .Col = colFabricType
                .ColHidden = False
            Else
                .Col = colFabricType
                .ColHidden = True
            End If
            'Prepared By - 19
            If ChkPreparedBy.Checked = True Then
                .Col = colPreparedBy
                .ColHidden = False
            Else
                .Col = colPreparedBy
                .ColHidden = True
            End If
            'Unit - 20
            If ChkUnit.Checked = True Then
                .Col = colUnit
                .ColHidden = False
            Else
                .Col = colUnit
                .ColHidden = True
            End If
            'Rack No - 21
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
    ''' Printing goes straight to InventoryReport with no check on the grid or the filters first.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        InventoryReport()
    End Sub

    Private Sub CmbFabricType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbFabricType.SelectedIndexChanged
        ' Only the first entry gives the 6-month wording. Any other index, including -1 when
        ' nothing is selected, gives the 12-month wording.
        If CmbFabricType.SelectedIndex = 0 Then
            Label15.Text = "Fabric Stock for more than 6 month on"
        Else
            Label15.Text = "Fabric Stock for more than 12 month on"
        End If
    End Sub
End Class
