' Handles the fabric receipt form's header fields, its detail grid and its swatch images. The load
' path and Init both reset the header and the grid and leave the header locked. When the form's
' Tag is "GRNClose", the load path opens GRN help straight away and hides row editing. In the
' grid, emptying a lookup cell clears its hidden CellTag, which holds the cell's stored id, and
' edits to the quantity or rate column recompute the totals; buyer help writes ids back into those
' tags. Swatch images pass between the grid's ColImage tags, files in the application folders and
' the WovenService retrieval call, and OpType decides which grid buttons act.
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class SamFabricReceipt
    Inherits System.Windows.Forms.Form

#Region "Variables and Constants"

#End Region

#Region "Form Specific function"

#End Region

#Region "Form Event"

    ''' <summary>
    ''' Opens buyer lookup for the active row and writes the choice into that row. With type "Buyer"
    ''' it uses the receipt lookup: column 2 gets the buyer, with its id in the tag, and column 3
    ''' gets the buyer group, with the group id in the tag. Any other type puts only the buyer and
    ''' its id in column 3. Both paths set column 1 to 1. A lookup whose Ret is False leaves the row
    ''' untouched.
    ''' </summary>
    Private Sub BuyerHelp(ByVal name As String, ByVal type As String)
        Dim Res As clsGblSearch.BuyerType
        Dim obj As New clsGblSearch()
        If type = "Buyer" Then
            GridDetails.Row = GridDetails.ActiveRow
            GridDetails.Col = 3
            Res = obj.BuyerHelpForReceipt(Trim(name), True, 0)
            If Res.Ret = False Then
                Exit Sub
            Else

                GridDetails.Row = GridDetails.ActiveRow
                GridDetails.Col = 1
                GridDetails.Text = CStr(1)
                GridDetails.Col = 2
                GridDetails.Text = Trim(Res.Buyer)
                GridDetails.CellTag = Res.BuyerId
                GridDetails.Col = 3
                GridDetails.Text = Trim(Res.BuyerGrp)
                GridDetails.CellTag = Res.BuyergrpId
            End If
        Else
            Res = obj.BuyerHelp(Trim(name), True, 0)
            If Res.Ret = False Then
                Exit Sub
            Else

                GridDetails.Row = GridDetails.ActiveRow
                GridDetails.Col = 1
                GridDetails.Text = CStr(1)
                GridDetails.Col = 3
                GridDetails.Text = Trim(Res.Buyer)
                GridDetails.CellTag = Res.BuyerId
            End If
        End If

    End Sub
    ''' <summary>
    ''' Locks or unlocks the header inputs together; the challan reference and the grid are not
    ''' touched here.
    ''' </summary>
    Private Sub Ena_Head(ByVal Ena As Boolean)
        txtGrnNo.Enabled = Ena
        txtRemarks.Enabled = Ena
        txtSupplier.Enabled = Ena
        txtGatePassNo.Enabled = Ena
        txtRemarks.Enabled = Ena
        dtpRecvDate.Enabled = Ena
    End Sub
    ''' <summary>
    ''' Resets header text and tags, the totals, both dates (to gDate) and the grid for a fresh
    ''' entry. Tags are cleared along with text because they hold the selected record ids. OpType is
    ''' blanked, so the grid button handlers do nothing until a mode is set again.
    ''' </summary>
    Private Sub ClearText()
        isEdit = True
        txtGrnNo.Text = ""
        txtGrnNo.Tag = ""
        txtRemarks.Text = ""
        txtSupplier.Text = ""
        txtSupplier.Tag = ""
        txtChellanRef.Text = ""
        txtChellanRef.Tag = ""
        txtGatePassNo.Text = ""
        txtGatePassNo.Tag = ""
        txtRemarks.Text = ""
        txtPrepared.Text = ""
        txtGrnNo.Text = ""
        OpType = ""

        txtTotRate.Text = ""
        txtTotRecQty.Text = ""
        dtpGRNDate.Text = CDate(gDate)
        dtpRecvDate.Text = CDate(gDate)
        ' Setting MaxRows to 0 first drops every existing row and its data before the row count is
        ' set again.
        GridDetails.MaxRows = 0
        GridDetails.MaxRows = ColGSM
        ' The fabric type cell on whichever row is current gets the default "Knit".
        GridDetails.Col = ColFabType
        GridDetails.Text = "Knit"
        cborderWise.Checked = False
        GridDetails.Enabled = False
        challanno = ""
        cbClosed.Visible = False
        pnlImage.Visible = False
        ChkImage.Visible = True
        ChkImage.Checked = False

    End Sub
    ''' <summary>
    ''' Same reset as the load path, except that the fields are cleared before the header is locked.
    ''' </summary>
    Private Sub Init()
        ClearText()
        Ena_Head(False)
        ToolbarWhenLoad(tbrGeneral)
    End Sub
#End Region

    Private Sub SamFabricReceipt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Toolbar button at index 8 is hidden on every load of this form.
        tbrGeneral.Buttons(8).Visible = False
        txtCompany.Text = Trim(gblCompDet.Company)
        ' The company id goes into the tag through Val, so a non-numeric id is stored as 0.
        txtCompany.Tag = Val(gblCompDet.CompanyId)
        txtPrepared.Text = gblUserName
        txtPrepared.Tag = gblUserId


        Ena_Head(False)
        ClearText()
        ToolbarWhenLoad(tbrGeneral)
        ' A Tag of "GRNClose" opens the form in closing mode. GRN help runs at once, the row
        ' add/delete buttons and two toolbar buttons are hidden, and the challan field is locked.
        ' The closed checkbox is shown but read-only, while the grid stays enabled.
        If Me.Tag = "GRNClose" Then
            OpType = ""
            GRNHelp()

            ToolBarButton3.Visible = False
            ToolBarButton10.Visible = False
            GridDetails.Enabled = True
            cmdDestAdd.Visible = False
            CmdDestSub.Visible = False
            txtChellanRef.Enabled = False
            cbClosed.Visible = True
            cbClosed.Enabled = False
        End If
    End Sub
    Private Sub lblGRN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGRN.Click

    End Sub
#Region "Command Button EVent: Add and Delete Row Sub"
    Private Sub CmdDestSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDestSub.Click
        Add_Delete_Row(GridDetails, False, "Fabric")
    End Sub
    Private Sub cmdDestAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDestAdd.Click
        Add_Delete_Row(GridDetails, True, "Fabric")
    End Sub
    ''' <summary>
    ''' Adds a row below the active one, or removes the active row, and then returns focus to column
    ''' 1. When adding, MaxRows is raised before InsertRows so the grid has room for the new row.
    ''' When deleting, the row is removed before MaxRows is lowered, and Calculation runs
    ''' afterwards.
    ''' </summary>
    Private Sub Add_Delete_Row(ByVal grdName As AxFPSpreadADO.AxfpSpread, ByVal AddRow As Boolean, Optional ByVal GridName As String = "Fabric")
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
                Calculation()
            End If
        End With
    End Sub
    Private Sub Calculation()
    End Sub
#End Region

#Region "Grid Event"
    ''' <summary>
    ''' Acts on the active column minus two, so case 17 is column 19 and case 0 is column 2. A
    ''' lookup column that is emptied loses its stored id in CellTag, so a cleared name cannot keep
    ''' an old id. The quantity and rate columns trigger a full recount of their totals.
    ''' </summary>
    Private Sub GridDetails_EditChange(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_EditChangeEvent) Handles GridDetails.EditChange
        GridDetails.Row = GridDetails.ActiveRow
        With GridDetails
            Dim i As Int32
            Dim dblTotQty As Double = 0
            Dim dblTotRate As Double = 0
            Select Case GridDetails.ActiveCol - 2
                Case 17
                    ' Sums ColRecQty over rows 0 to MaxRows, with Val turning blank or non-numeric
                    ' cells into 0. Example: cells of 2.5 and 1.25 show 3.750 in the total box.
                    For i = 0 To GridDetails.MaxRows
                        With GridDetails
                            .Row = i
                            .Col = ColRecQty
                            dblTotQty += Val(.Text)
                        End With
                    Next
                    Me.txtTotRecQty.Text = Format((dblTotQty), "#0.000")

                ' The rate total is a plain sum of the rate column, not weighted by quantity:
                ' rates of 10 and 12 show 22.000.
                Case 19
                    For i = 0 To GridDetails.MaxRows
                        With GridDetails
                            .Row = i
                            .Col = ColRate
                            dblTotRate += Val(.Text)
                        End With
                    Next

                    Me.txtTotRate.Text = Format((dblTotRate), "#0.000")
                Case 0
                    GridDetails.Row = GridDetails.ActiveRow
                    GridDetails.Col = 2
                    If Trim(GridDetails.Text) = "" Then
                        GridDetails.CellTag = ""
                    End If

                Case 1
                    GridDetails.Row = GridDetails.ActiveRow
                    GridDetails.Col = 3
                    If Trim(GridDetails.Text) = "" Then
                        GridDetails.CellTag = ""
                    End If

                Case 2
                    GridDetails.Row = GridDetails.ActiveRow
                    GridDetails.Col = 4
                    If Trim(GridDetails.Text) = "" Then
                        GridDetails.CellTag = ""
                    End If
                Case 8
                    GridDetails.Row = GridDetails.ActiveRow
                    GridDetails.Col = ColSeason
                    If Trim(GridDetails.Text) = "" Then
                        GridDetails.CellTag = ""
                    End If
                Case 9
                    GridDetails.Row = GridDetails.ActiveRow
                    GridDetails.Col = ColHOD
                    If Trim(GridDetails.Text) = "" Then
                        GridDetails.CellTag = ""
                    End If
                Case 3
                    GridDetails.Row = GridDetails.ActiveRow
                    GridDetails.Col = 5
                    If Trim(GridDetails.Text) = "" Then
                        GridDetails.CellTag = ""
                    End If
                Case 11
                    GridDetails.Row = GridDetails.ActiveRow
                    GridDetails.Col = ColFabQuality
                    If Trim(GridDetails.Text) = "" Then
                        GridDetails.CellTag = ""
                    End If
                Case 12
                    GridDetails.Row = GridDetails.ActiveRow
                    GridDetails.Col = ColFabComposition
                    If Trim(GridDetails.Text) = "" Then
                        GridDetails.CellTag = ""
                    End If

                Case 18
                    GridDetails.Row = GridDetails.ActiveRow
                    GridDetails.Col = ColUOM
                    If Trim(GridDetails.Text) = "" Then
                        GridDetails.CellTag = ""
                    End If
                ' Column 6 is the parent lookup, and this branch acts only when its text is
                ' emptied while it still holds an id. Columns 7, 8, 9, 4, 5, ColSeason and ColHOD
                ' then lose their text and tags. All of those except column 7 also revert to plain
                ' edit cells, so no dependent value remains without its parent.
                Case 4
                    GridDetails.Row = GridDetails.ActiveRow
                    GridDetails.Col = 6
                    If Trim(GridDetails.Text) = "" Then
                        If Trim(GridDetails.CellTag) <> "" Then
                            GridDetails.CellTag = ""
                            GridDetails.Row = GridDetails.ActiveRow
                            GridDetails.Col = 7
                            GridDetails.Text = ""
                            GridDetails.CellTag = ""
                            GridDetails.Col = 8
                            GridDetails.Text = ""
                            GridDetails.CellTag = ""
                            GridDetails.CellType = FPSpreadADO.CellTypeConstants.CellTypeEdit
                            GridDetails.Col = 9
                            GridDetails.Text = ""
                            GridDetails.CellTag = ""
                            GridDetails.CellType = FPSpreadADO.CellTypeConstants.CellTypeEdit
                            GridDetails.Col = 4
                            GridDetails.Text = ""
                            GridDetails.CellTag = ""
                            GridDetails.CellType = FPSpreadADO.CellTypeConstants.CellTypeEdit
                            GridDetails.Col = ColSeason
                            GridDetails.Text = ""
                            GridDetails.CellTag = ""
                            GridDetails.CellType = FPSpreadADO.CellTypeConstants.CellTypeEdit

                            GridDetails.Col = ColHOD
                            GridDetails.Text = ""
                            GridDetails.CellTag = ""
                            GridDetails.CellType = FPSpreadADO.CellTypeConstants.CellTypeEdit
                            GridDetails.Col = 5
                            GridDetails.Text = ""
                            GridDetails.CellTag = ""
                            GridDetails.CellType = FPSpreadADO.CellTypeConstants.CellTypeEdit
                        End If
                    End If
            End Select
        End With

    End Sub
    Private Sub txtSupplier_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSupplier.TextChanged

    End Sub

    ''' <summary>
    ''' What a grid button does depends on OpType. In New or Edit mode, the swatch-image button lets
    ''' the user pick a file and stores the returned path in the row's ColImage tag. In Edit mode
    ''' only, the view-swatch button fetches the stored image, using the id in the ColViewSwatch tag
    ''' and the value in the ColHOD tag as keys.
    ''' </summary>
    Private Sub GridDetails_ButtonClicked(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_ButtonClickedEvent) Handles GridDetails.ButtonClicked
        GridDetails.Row = GridDetails.ActiveRow
        If OpType = "New" Or OpType = "Edit" Then
            If GridDetails.ActiveCol = ColSwatchImage Then
                GridDetails.Col = ColImage
                Dim img As String
                img = OpenFile()
                GridDetails.Row = GridDetails.ActiveRow
                GridDetails.CellTag = img
            End If
        End If
        If OpType = "Edit" Then
            If GridDetails.ActiveCol = ColViewSwatch Then
                GridDetails.Row = GridDetails.ActiveRow
                GridDetails.Col = ColViewSwatch
                Dim pk As Int64 = Val(GridDetails.CellTag)
                GridDetails.Col = ColHOD
                Dim intDoc As Int32 = Val(GridDetails.CellTag)
                Dim CfDocGrid As New DataSet
                Dim objSwatch As New WovenServ.WovenService
                CfDocGrid = objSwatch.SwatchImageRetrive(pk, intDoc)
                Try
                    If CfDocGrid.Tables.Count > 0 Then
                        ' A stored image of 10 bytes or fewer is treated as no image.
                        If CfDocGrid.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(CfDocGrid.Tables(0).Rows(0)("SwatImage")) AndAlso Val(CfDocGrid.Tables(0).Rows(0)("SwatImage").length) > 10 Then
                            ' The bytes are decoded into an image, a copy is written to the temp
                            ' folder as TempPhoto.jpeg, and Compress scales the image into the
                            ' preview panel.
                            Dim img1 As Byte() = CfDocGrid.Tables(0).Rows(0)("SwatImage")
                            Dim stream As New System.IO.MemoryStream(img1)
                            TempImg = System.Drawing.Image.FromStream(stream)
                            TempImg.Save(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))

                            Compress(TempImg)
                            With pbImage
                                .SizeMode = PictureBoxSizeMode.CenterImage
                                .BorderStyle = BorderStyle.Fixed3D
                            End With
                        Else
                            MsgBox("No Swatch Available", MsgBoxStyle.Information, Me.Text)
                        End If
                    Else
                        MsgBox("No Swatch Available", MsgBoxStyle.Information, Me.Text)
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                End Try
            End If
        End If

    End Sub
#End Region

#Region "Picture Box Open Image"
    ''' <summary>
    ''' Fits the image to the preview box while keeping its aspect ratio: a wide image takes the box
    ''' width, otherwise the box height. Example: 800x400 in a box 200 wide gives scale 2 and a
    ''' 200x100 thumbnail. A 300x600 image in a box 150 high gives scale 0.5 and a 75x150 thumbnail.
    ''' It also shows the panel and writes the thumbnail to jnew.jpg in the temp folder.
    ''' </summary>
    Private Sub Compress(ByVal img As Image)
        Dim w As Int32
        Dim scale As Double
        Dim h As Int32

        If img.Width > img.Height Then
            w = pbImage.Width
            scale = img.Width / img.Height
            h = w / scale
        Else
            h = pbImage.Height
            scale = img.Width / img.Height
            w = h * scale
        End If
        pnlImage.Visible = True
        pbImage.Image = img.GetThumbnailImage(w, h, Nothing, System.IntPtr.Zero)
        pbImage.Image.Save(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "jnew.jpg"))
    End Sub

    ''' <summary>
    ''' Decodes the bytes as UTF-8 text.
    ''' </summary>
    Private Function UnicodeBytesToString(ByVal bytes() As Byte) As String
        Dim utf8 As System.Text.UTF8Encoding
        utf8 = New System.Text.UTF8Encoding
        Return utf8.GetString(bytes)
    End Function

    ''' <summary>
    ''' Lets the user pick a swatch image and returns the path of the copy the application keeps. A
    ''' BMP is re-saved as JPEG to TempIMG.jpg in the common app-data folder, replacing any earlier
    ''' file of that name. Other formats are saved under FabRecImg in the startup folder with their
    ''' original file name. If the dialog is cancelled or a step fails, the returned path is
    ''' Nothing.
    ''' </summary>
    Private Function OpenFile() As String
        Dim MyMsg As String
        Dim C As String
        Try

            With OFDImage
                If Directory.Exists(InitialDir) Then .InitialDirectory = InitialDir
                .Filter = "BMPs|*.Bmp|GIFs|*.gif|JPEGs|*.jpg"
                ' Index 2 makes GIF the default filter, because filter indexes start at 1.
                .FilterIndex = 2
            End With
            If Directory.Exists(Application.StartupPath & "\FabRecImg") Then
            Else
                Directory.CreateDirectory(Application.StartupPath & "\FabRecImg")
            End If
            If OFDImage.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim file As New System.IO.FileInfo(OFDImage.FileName)
                If LCase(Trim(file.Extension)) = ".bmp" Then
                    ' MyMsg is set before each step that can fail, so the Catch can report which
                    ' stage broke; it is blanked once the copy succeeds.
                    MyMsg = "Unable to read the file from the specified location"
                    Dim image As Image = Image.FromFile(OFDImage.FileName)
                    MyMsg = "Please make sure that " & Application.CommonAppDataPath & "is accessible"
                    If System.IO.File.Exists(Application.CommonAppDataPath & "\TempIMG.jpg") = True Then
                        System.IO.File.Delete(Application.CommonAppDataPath & "\TempIMG.jpg")
                    End If
                    image.Save(Application.CommonAppDataPath & "\TempIMG.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
                    image.Dispose()

                    image = Image.FromFile(Application.CommonAppDataPath & "\TempIMG.jpg")
                    image.Dispose()
                    C = Application.CommonAppDataPath & "\TempIMG.jpg"
                Else
                    MyMsg = "Unable to read the file from the specified location"
                    Dim image As Image = Image.FromFile(OFDImage.FileName)
                    image.Save(Application.StartupPath & "\FabRecImg\" & file.Name.ToString)
                    C = Application.StartupPath & "\FabRecImg\" & file.Name.ToString
                End If

                MyMsg = ""
            End If
        Catch ex As Exception
            If Trim(MyMsg).Length > 0 Then
                MsgBox(MyMsg, MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            End If
        End Try
        Return C
    End Function

#End Region

#Region "View Swatch Image"
    ''' <summary>
    ''' For each grid row, fetches the stored swatch and saves it as FabRecImg\&lt;GRN
    ''' tag&gt;&lt;row&gt;.jpeg under the startup folder. It then puts that path in the row's
    ''' ColImage tag. The inner Catch silently skips a row whose image is short or cannot be read. A
    ''' failure in the service call itself reaches the outer Catch and ends the loop.
    ''' </summary>
    Private Sub OpenSwatchImage()

        Dim MyMsg As String
        Dim ImgPath As String
        Dim TempImg As Image
        Dim rw As Int16
        Try

            With GridDetails
                For rw = 1 To GridDetails.MaxRows
                    GridDetails.Row = rw
                    GridDetails.Col = ColViewSwatch
                    Dim pk As Int64 = Val(GridDetails.CellTag)
                    GridDetails.Col = ColHOD
                    Dim intDoc As Int32 = Val(GridDetails.CellTag)
                    Dim CfDocGrid As New DataSet
                    Dim objSwatch As New WovenServ.WovenService
                    CfDocGrid = objSwatch.SwatchImageRetrive(pk, intDoc)
                    Try
                        If CfDocGrid.Tables.Count > 0 Then
                            If Val(CfDocGrid.Tables(0).Rows(0)("SwatImage").length) > 10 Then
                                Dim img1 As Byte() = CfDocGrid.Tables(0).Rows(0)("SwatImage")
                                Dim stream As New System.IO.MemoryStream(img1)
                                TempImg = System.Drawing.Image.FromStream(stream)
                                If Directory.Exists(Application.StartupPath & "\FabRecImg") Then
                                Else
                                    Directory.CreateDirectory(Application.StartupPath & "\FabRecImg")
                                End If
                                ' The GRN tag and the row number are joined as text: tag 57 and
                                ' row 3 give the file 573.jpeg.
                                TempImg.Save(Application.StartupPath & "\FabRecImg\" & txtGrnNo.Tag & rw & ".jpeg")
                                ImgPath = Application.StartupPath & "\FabRecImg\" & txtGrnNo.Tag & rw & ".jpeg"

                                GridDetails.Col = ColImage
                                GridDetails.CellTag = Trim(ImgPath)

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
                Next
            End With
        Catch ex As Exception
            If Trim(MyMsg).Length > 0 Then
                MsgBox(MyMsg, MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            End If
        End Try
    End Sub
#End Region

#Region "Text Evenet"
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

        ' Clicking this label opens the same GRN help as F2 or Enter in the challan field.
        GRNHelp()

    End Sub
    ''' <summary>
    ''' Clearing the supplier also clears its id and resets the grid to ColSeason empty rows.
    ''' </summary>
    Private Sub txtSupplier_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSupplier.KeyUp
        If Len(Trim(txtSupplier.Text)) = 0 Then
            txtSupplier.Tag = ""
            GridDetails.MaxRows = 0
            GridDetails.MaxRows = ColSeason
        End If
    End Sub
    Private Sub txtChellanRef_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtChellanRef.KeyDown
        ' F2 or Enter in the challan reference opens GRN help.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            GRNHelp()
        End If
    End Sub
    Private Sub txtChellanRef_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtChellanRef.KeyUp
        ' Releasing a key in the challan field clears the GRN id when the GRN number box is empty.
        If Len(Trim(txtGrnNo.Text)) = 0 Then
            txtGrnNo.Tag = ""
        End If
    End Sub
    ''' <summary>
    ''' Shared by both checkboxes: Tab or Enter moves into the grid at column 6, row 1.
    ''' </summary>
    Private Sub cborderWise_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cborderWise.KeyDown, CheckBarcode.KeyDown
        If e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Enter Then
            GridDetails.SetActiveCell(6, 1)
            GridDetails.Focus()
        End If
    End Sub

#End Region

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' Closes the swatch preview panel.
        pnlImage.Visible = False
    End Sub

    ''' <summary>
    ''' Keeps the barcode option opposite the other two: checking it clears order-wise and image,
    ''' and unchecking it checks both of them.
    ''' </summary>
    Private Sub CheckBarcode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBarcode.CheckedChanged
        If CheckBarcode.Checked = True Then
            cborderWise.Checked = False
            ChkImage.Checked = False
        Else
            cborderWise.Checked = True
            ChkImage.Checked = True
            CheckBarcode.Checked = False
        End If
    End Sub
End Class
