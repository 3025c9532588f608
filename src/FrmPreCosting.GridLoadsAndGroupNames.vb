' Fills the trims, process and attachment grids from DataTables, works out per-group approved
' prices from the fabric and misc grids, and loads a style photo and sends it to a web service.
' Group names found in GrdFabric are kept in the Tag of lblGroup1 to lblGroup4. Those Tags then
' decide which price columns of GrdMisc are shown, which group radio buttons are enabled, and
' which labels expand on hover. LoadImage has to run before SaveAndGetImage, because saving reads
' the file again from the path picked in the open-file dialog.
Imports System.IO
Imports System.Web
Imports Microsoft.Office.Interop
Imports Target.Cls_ImageConvertion

Partial Public Class FrmPreCosting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Table row i goes to grid row i+1, and the grid keeps at least 10 rows: 3 trims fill rows 1
    ''' to 3 of 10, while 15 trims grow it to 15. Ids are kept in the CellTag of the description,
    ''' UOM, supplier and style cells, so each key stays with its visible text. A failure such as a
    ''' missing column stops the loop at that row and keeps the rows already written.
    ''' </summary>
    Private Sub LoadTrims(ByVal TrimDt As DataTable)
        Try

            If TrimDt.Rows.Count > 10 Then
                GrdTrims.MaxRows = TrimDt.Rows.Count
            Else
                GrdTrims.MaxRows = 10
            End If

            With GrdTrims
                For i As Integer = 0 To TrimDt.Rows.Count - 1
                    .Row = i + 1
                    ' Column 1 is set to 1 for every loaded row.
                    .Col = 1 : .Text = 1
                    .Col = 2 : .Text = Trim(TrimDt.Rows(i)("ItemDesc")) : .CellTag = Val(TrimDt.Rows(i)("TrimId"))

                    ' The trimId field is overwritten on each row, so after the loop it holds the
                    ' last row's TrimId; an empty table leaves it unchanged.
                    trimId = Val(TrimDt.Rows(i)("TrimId"))
                    .Col = 3 : .Text = Val(TrimDt.Rows(i)("Cons"))
                    .Col = 4 : .Text = Trim(TrimDt.Rows(i)("ConsUOMDesc")) : .CellTag = Val(TrimDt.Rows(i)("Cons_UOMId"))
                    .Col = 5 : .Text = Val(TrimDt.Rows(i)("Rate"))
                    .Col = 6 : .Text = TrimDt.Rows(i)("RateUOMDesc") : .CellTag = Val(TrimDt.Rows(i)("Rate_UOMId"))
                    .Col = 7 : .Text = Trim(TrimDt.Rows(i)("Currc"))
                    .Col = 8 : .Text = Val(TrimDt.Rows(i)("Cost_Dzn"))
                    .Col = 9 : .Text = Trim(TrimDt.Rows(i)("Source"))
                    .Col = 11 : .Text = Trim(TrimDt.Rows(i)("Supplier")) : .CellTag = Val(TrimDt.Rows(i)("SupplierId"))
                    .Col = 12 : .Text = Trim(TrimDt.Rows(i)("Remarks"))
                    .Col = 13 : .Text = Trim(TrimDt.Rows(i)("StylishDesc")) : .CellTag = Val(TrimDt.Rows(i)("StylishId"))
                    .Col = 14 : .Text = Val(TrimDt.Rows(i)("FromTorsatra"))
                    ' Column 10 is written after column 14. The order does not matter, because
                    ' each assignment selects its column first.
                    .Col = 10 : .Text = Trim(TrimDt.Rows(i)("GroupList"))
                Next
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub

    ''' <summary>
    ''' Sizing and row mapping work as in LoadTrims. The group list goes to column 5, the raw
    ''' FromTorsatra value to column 9 and its Yes/No form to column 10.
    ''' </summary>
    Private Sub LoadProcess(ByVal ProcDt As DataTable)
        Try
            If ProcDt.Rows.Count > 10 Then
                GrdProcess.MaxRows = ProcDt.Rows.Count
            Else
                GrdProcess.MaxRows = 10
            End If

            With GrdProcess
                For i As Integer = 0 To ProcDt.Rows.Count - 1
                    .Row = i + 1
                    .Col = 1 : .Text = 1
                    .Col = 2 : .Text = Trim(ProcDt.Rows(i)("Process")) : .CellTag = Val(ProcDt.Rows(i)("ProcesId"))
                    .Col = 3 : .Text = Trim(ProcDt.Rows(i)("Currc"))
                    .Col = 4 : .Text = Val(ProcDt.Rows(i)("Cost_Dzn"))
                    .Col = 6 : .Text = Trim(ProcDt.Rows(i)("Supplier")) : .CellTag = Val(ProcDt.Rows(i)("SupplierId"))
                    .Col = 7 : .Text = Trim(ProcDt.Rows(i)("Remarks"))
                    .Col = 8 : .Text = Trim(ProcDt.Rows(i)("StylishDesc")) : .CellTag = Val(ProcDt.Rows(i)("StylishId"))
                    .Col = 9 : .Text = Val(ProcDt.Rows(i)("FromTorsatra"))
                    ' Column 10 shows "Yes" only when FromTorsatra is exactly 1. Any other value
                    ' shows "No".
                    .Col = 10 : If Val(ProcDt.Rows(i)("FromTorsatra")) = 1 Then .Text = "Yes" Else .Text = "No"
                    .Col = 5 : .Text = Trim(ProcDt.Rows(i)("GroupList"))
                Next
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try

    End Sub

    ''' <summary>
    ''' Sizing works as in LoadTrims, and only the document name and type are written into columns 2
    ''' and 3.
    ''' </summary>
    Private Sub LoadAttach(ByVal AttachDt As DataTable)
        Try
            If AttachDt.Rows.Count > 10 Then
                GrdAttach.MaxRows = AttachDt.Rows.Count
            Else
                GrdAttach.MaxRows = 10
            End If

            With GrdAttach
                For i As Integer = 0 To AttachDt.Rows.Count - 1
                    .Row = i + 1
                    .Col = 1 : .Text = 1
                    .Col = 2 : .Text = Trim(AttachDt.Rows(i)("DocName"))
                    .Col = 3 : .Text = Trim(AttachDt.Rows(i)("DocType"))
                    .Col = 4
                    .Col = 5
                Next
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub


    ''' <summary>
    ''' Reads group names from GrdFabric and reads prices from GrdMisc for each named group. It then
    ''' computes the target-minus-approved differences for the group whose radio button is checked.
    ''' It rebuilds every output from the grids on each call, so repeated calls are harmless.
    ''' </summary>
    Private Sub DisplayGroupName()
        Dim G1, G2, G3, G4 As Boolean
        G1 = False : G2 = False : G3 = False : G4 = False
        With GrdFabric
            ' Only rows flagged 1 in column 11 count. The name in column 12 is trimmed and
            ' compared in lower case, so " Group2 " matches group2. A later row for the same group
            ' overwrites the earlier Tag.
            For i As Integer = 1 To .MaxRows
                .Row = i : .Col = 11
                If Val(.Text) = 1 Then
                    .Col = 12 : If LCase(Trim(.Text)) = "group1" Then
                        .Col = 2 : lblGroup1.Tag = Trim(.Text) : G1 = True
                    ElseIf LCase(Trim(.Text)) = "group2" Then
                        .Col = 2 : lblGroup2.Tag = Trim(.Text) : G2 = True
                    ElseIf LCase(Trim(.Text)) = "group3" Then
                        .Col = 2 : lblGroup3.Tag = Trim(.Text) : G3 = True
                    ElseIf LCase(Trim(.Text)) = "group4" Then
                        .Col = 2 : lblGroup4.Tag = Trim(.Text) : G4 = True
                    End If
                End If
            Next
        End With

        With GrdMisc
            ' Groups not found in this pass are cleared, so a name from an earlier call does not
            ' linger.
            If G1 = False Then lblGroup1.Tag = ""
            If G2 = False Then lblGroup2.Tag = ""
            If G3 = False Then lblGroup3.Tag = ""
            If G4 = False Then lblGroup4.Tag = ""
            lblAppgroup1.Text = Trim(lblGroup1.Tag)
            lblAppgroup2.Text = Trim(lblGroup2.Tag)
            lblAppgroup3.Text = Trim(lblGroup3.Tag)
            lblAppgroup4.Text = Trim(lblGroup4.Tag)

            ' Row 7, columns 4 to 7, map to groups 1 to 4. An unnamed group shows 0.00 and its
            ' radio button is disabled.
            .Row = 7 : .Col = 4
            ' Each enabled group overwrites TorsatraPrice, so the last group with a name wins. With
            ' groups 1 and 3 named, it ends up holding column 6, the group 3 value.
            If Trim(lblGroup1.Tag).Length > 0 Then lblFG1.Text = Format(Val(.Text), "#0.00") : TorsatraPrice = Format(Val(.Text), "#0.00") : RbtnG1.Enabled = True Else lblFG1.Text = Format(0, "#0.00") : RbtnG1.Enabled = False
            .Col = 5
            If Trim(lblGroup2.Tag).Length > 0 Then lblFG2.Text = Format(Val(.Text), "#0.00") : TorsatraPrice = Format(Val(.Text), "#0.00") : RbtnG2.Enabled = True Else lblFG2.Text = Format(0, "#0.00") : RbtnG2.Enabled = False
            .Col = 6
            If Trim(lblGroup3.Tag).Length > 0 Then lblFG3.Text = Format(Val(.Text), "#0.00") : TorsatraPrice = Format(Val(.Text), "#0.00") : RbtnG3.Enabled = True Else lblFG3.Text = Format(0, "#0.00") : RbtnG3.Enabled = False
            .Col = 7
            If Trim(lblGroup4.Tag).Length > 0 Then lblFG4.Text = Format(Val(.Text), "#0.00") : TorsatraPrice = Format(Val(.Text), "#0.00") : RbtnG4.Enabled = True Else lblFG4.Text = Format(0, "#0.00") : RbtnG4.Enabled = False

            ' Row 12 uses the same column mapping for the buyer price. BuyerPrice, like
            ' TorsatraPrice, ends up with the value of the last named group, and the radio buttons
            ' are not touched here.
            .Row = 12 : .Col = 4
            If Trim(lblGroup1.Tag).Length > 0 Then lblBG1.Text = Format(Val(.Text), "#0.00") : BuyerPrice = Format(Val(.Text), "#0.00") Else lblBG1.Text = Format(0, "#0.00")
            .Col = 5
            If Trim(lblGroup2.Tag).Length > 0 Then lblBG2.Text = Format(Val(.Text), "#0.00") : BuyerPrice = Format(Val(.Text), "#0.00") Else lblBG2.Text = Format(0, "#0.00")
            .Col = 6
            If Trim(lblGroup3.Tag).Length > 0 Then lblBG3.Text = Format(Val(.Text), "#0.00") : BuyerPrice = Format(Val(.Text), "#0.00") Else lblBG3.Text = Format(0, "#0.00")
            .Col = 7
            If Trim(lblGroup4.Tag).Length > 0 Then lblBG4.Text = Format(Val(.Text), "#0.00") : BuyerPrice = Format(Val(.Text), "#0.00") Else lblBG4.Text = Format(0, "#0.00")

            Dim FApp As Double = 0.0
            Dim BApp As Double = 0.0
            Dim TorsatraApp As Double = 0.0

            ' The first checked button, in order 1 to 4, supplies the values. If none is checked,
            ' all three stay 0.
            If RbtnG1.Checked = True Then
                FApp = Val(lblFG1.Text)
                BApp = Val(lblBG1.Text)
                ' The lblTorsatraPri labels are read as they stand; this method does not set them.
                TorsatraApp = Val(lblTorsatraPri1.Text)
            ElseIf RbtnG2.Checked = True Then
                FApp = Val(lblFG2.Text)
                BApp = Val(lblBG2.Text)
                TorsatraApp = Val(lblTorsatraPri2.Text)
            ElseIf RbtnG3.Checked = True Then
                FApp = Val(lblFG3.Text)
                BApp = Val(lblBG3.Text)
                TorsatraApp = Val(lblTorsatraPri3.Text)
            ElseIf RbtnG4.Checked = True Then
                FApp = Val(lblFG4.Text)
                BApp = Val(lblBG4.Text)
                TorsatraApp = Val(lblTorsatraPri4.Text)
            End If

            lblFTargetVal.Text = Format(Val(Me.txttargetPrcice1.Text), "#0.00")
            lblFApprovedval.Text = Format(Val(FApp), "#0.00")
            ' The difference is taken from the already formatted label text. A target of 5.00 and
            ' an approved value of 4.25 shows 0.75, and a negative result means the approved value
            ' is above the target.
            lblFDiffVal.Text = Format(((Val(lblFTargetVal.Text)) - (Val(lblFApprovedval.Text))), "#0.00")

            lblBuyTargetVal.Text = Format(Val(Me.txtTargetPrice2.Text), "#0.00")
            lblBuyAppVal.Text = Format(Val(BApp), "#0.00")
            lblBuyerDiff.Text = Format(((Val(lblBuyTargetVal.Text)) - (Val(lblBuyAppVal.Text))), "#0.00")

            lblPaidByTorsatraAppVal.Text = Format(Val(TorsatraApp), "#0.00")
        End With
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both for the button being unchecked and for the one being checked, so
    ''' switching groups recalculates twice. The second run reflects the final checked state.
    ''' </summary>
    Private Sub RbtnG1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnG1.CheckedChanged
        Call DisplayGroupName()
    End Sub

    Private Sub RbtnG2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnG2.CheckedChanged
        Call DisplayGroupName()
    End Sub

    Private Sub RbtnG3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnG3.CheckedChanged
        Call DisplayGroupName()
    End Sub

    Private Sub RbtnG4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnG4.CheckedChanged
        Call DisplayGroupName()
    End Sub

    Private Sub lblGroup1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGroup1.Click
    End Sub

    ''' <summary>
    ''' Only a group that has a name expands on hover. The other three labels are hidden to make
    ''' room, and the MouseLeave handlers restore them through LabelDefault.
    ''' </summary>
    Private Sub lblGroup1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGroup1.MouseEnter
        If Trim(lblGroup1.Tag).Length > 0 Then
            lblGroup1.Text = "Group1 : " & Trim(lblGroup1.Tag)
            lblGroup1.ForeColor = Color.DarkRed
            lblGroup2.Visible = False
            lblGroup3.Visible = False
            lblGroup4.Visible = False
        End If
    End Sub

    Private Sub lblGroup2_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGroup2.MouseEnter
        If Trim(lblGroup2.Tag).Length > 0 Then
            lblGroup2.Text = "Group2 : " & Trim(lblGroup2.Tag)
            lblGroup1.Visible = False
            lblGroup3.Visible = False
            lblGroup4.Visible = False
        End If
    End Sub

    Private Sub lblGroup3_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGroup3.MouseEnter
        If Trim(lblGroup3.Tag).Length > 0 Then
            lblGroup3.Text = "Group3 : " & Trim(lblGroup3.Tag)
            lblGroup3.ForeColor = Color.DarkRed
            lblGroup1.Visible = False
            lblGroup2.Visible = False
            lblGroup4.Visible = False
        End If
    End Sub

    Private Sub lblGroup4_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGroup4.MouseEnter
        If Trim(lblGroup4.Tag).Length > 0 Then
            lblGroup4.Text = "Group4 : " & Trim(lblGroup4.Tag)
            lblGroup4.ForeColor = Color.DarkRed
            lblGroup1.Visible = False
            lblGroup2.Visible = False
            lblGroup3.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Resets all four labels, whichever one was hovered, so leaving any label undoes the expansion
    ''' done by any MouseEnter handler.
    ''' </summary>
    Private Sub LabelDefault()
        lblGroup1.Text = "Group1"
        lblGroup1.ForeColor = Color.Black
        lblGroup1.Visible = True
        lblGroup2.Text = "Group2"
        lblGroup2.ForeColor = Color.Black
        lblGroup2.Visible = True
        lblGroup3.Text = "Group3"
        lblGroup3.ForeColor = Color.Black
        lblGroup3.Visible = True
        lblGroup4.Text = "Group4"
        lblGroup4.ForeColor = Color.Black
        lblGroup4.Visible = True
    End Sub

    Private Sub lblGroup1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGroup1.MouseLeave
        Call LabelDefault()
    End Sub

    Private Sub lblGroup2_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGroup2.MouseLeave
        Call LabelDefault()
    End Sub

    Private Sub lblGroup3_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGroup3.MouseLeave
        Call LabelDefault()
    End Sub

    Private Sub lblGroup4_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGroup4.MouseLeave
        Call LabelDefault()
    End Sub

    ''' <summary>
    ''' Asks for confirmation only when a picture is already shown. Answering No keeps the current
    ''' picture and skips the dialog.
    ''' </summary>
    Private Sub LoadImage()
        Dim LoadStatus As Boolean = True
        If pbxPhoto.Image IsNot Nothing Then
            LoadStatus = MsgBox("Loading a new Image will cause the existing image to be cleared." & vbCrLf & " Are you sure to continue?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes
        Else
            LoadStatus = True
        End If
        If LoadStatus Then
            With OFDImage
                ' Falls back to the root of drive C when InitialDir does not exist.
                If Directory.Exists(InitialDir) Then
                    .InitialDirectory = InitialDir
                Else
                    .InitialDirectory = "C:\"
                End If
                .Filter = "JPEGs|*.jpg|BMPs|*.Bmp|GIFs|*.gif"
                .FilterIndex = 0
                If OFDImage.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    pbxPhoto.Load(OFDImage.FileName)
                    pbxPhoto.SizeMode = PictureBoxSizeMode.StretchImage
                    ' lblnotfound is hidden once a picture is loaded and shown otherwise.
                    If pbxPhoto.Image IsNot Nothing Then
                        lblnotfound.Visible = False
                    Else
                        lblnotfound.Visible = True
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Reopens the file at OFDImage.FileName rather than using pbxPhoto.Image, so the picture must
    ''' have come from LoadImage's dialog. If there is no picture, it prompts and returns before any
    ''' service call.
    ''' </summary>
    Private Sub SaveAndGetImage()
        Dim PicOface As Byte()
        Try
            If pbxPhoto.Image Is Nothing Then MsgBox("Load The Image", MsgBoxStyle.Information, Text) : BtnOpen.Focus() : Exit Sub
            If pbxPhoto.Image Is Nothing Then
                ReDim PicOface(0)
                PicOface(0) = 0
            Else
                Using streamImage As New MemoryStream()
                    ' If the file is missing or unreadable, the exception reaches the Catch block,
                    ' which clears the photo and reports an invalid selection.
                    TempImg = Bitmap.FromFile(OFDImage.FileName)
                    Try
                        TempImg.Save(streamImage, System.Drawing.Imaging.ImageFormat.Jpeg)
                        ReDim PicOface(0 To streamImage.GetBuffer.Length - 1)
                        PicOface = streamImage.GetBuffer
                        ' The array finally sent is the one returned by Common.CompressImage for
                        ' the bitmap. TempImg is disposed in Finally only after that call.
                        PicOface = Common.CompressImage(TempImg)
                    Finally
                        TempImg.Dispose()
                    End Try
                End Using
            End If
            ' The Tag holds the current image id sent to the service, and it is replaced by the id
            ' the service returns when that id is above 0. A return of 0 means no success message is shown.
            Dim NewImageId As Integer = SaveImage(Val(pbxPhoto.Tag), PicOface)
            If NewImageId > 0 Then pbxPhoto.Tag = NewImageId : MsgBox("Image SucessFully Updated", MsgBoxStyle.Information, Text)
        Catch ex As Exception
            Call ClearPhoto()
            MsgBox("Image Updation Failed,bcas Invalid File Selection", MsgBoxStyle.Information, Text)
        End Try
    End Sub

    ''' <summary>
    ''' If the call throws, the message is shown and the function returns 0, which is the default value of its Integer result.
    ''' </summary>
    Private Function SaveImage(ByVal imageId As Integer, ByVal Image As Byte()) As Integer
        ' A new service proxy is created on each call. Errors from the service are caught here and
        ' do not reach the Catch block in SaveAndGetImage.
        Dim CodeDesign As WovenServ.WovenService = New WovenServ.WovenService()
        Dim Result As String
        Try
            Result = CodeDesign.ImageIdSave(imageId, Image)
            ' Val takes the leading number of the reply, so "12" gives 12, and a reply with no
            ' leading digits gives 0, which leaves the picture's Tag unchanged.
            SaveImage = Val(Result)
        Catch ex As Exception
            CodeDesign = Nothing
            MsgBox(ex.Message)
        End Try
    End Function

End Class
