' Edits the lines of a buyer order and attaches a product photo to it. The user removes detail
' rows, picks a company, user and IPO through search dialogs, and splits the active fpDetail row
' across destinations in grddest. Ticked grddest quantities are summed into txtTotQty, and
' Valid_ToAdd checks that sum against the row's column 6 before AddRowsToDt writes the split into
' DestDt. For the photo, an image file is loaded into TempImg and pbxPhoto, and compressed bytes
' are passed to SaveImage, whose returned id is kept in pbxPhoto.Tag. The spreads read and write
' through a shared Row/Col cursor, so every read sets Row and Col first, and the handlers reset
' them after calling other methods.
Imports System.IO
Imports System.Data.SqlClient

Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Partial Public Class frmBuyerOrder

    ''' <summary>
    ''' Removes the active detail row, but not when column 3's tag is "Y" or when it is the only
    ''' row, and then recomputes txtQty.
    ''' </summary>
    Private Sub btColorSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btColorSub.Click
        Dim dr As DataRow
        With fpDetail
            .Row = .ActiveRow
            .Col = 3
            If Trim(.CellTag) = "Y" Then
                MsgBox("Assort Already been Made", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
            If .MaxRows = 1 Then
                Exit Sub
            Else
                ' DeleteTakaDet drops every DestDt row whose OrderSLNO equals the active row
                ' number, so the row's destination split goes before the row does.
                DeleteTakaDet(fpDetail.ActiveRow)
                dr = gblDs.NewRow
                ' The OrderId sits in column 1's tag. It is copied into a new gblDs row before
                ' Delete_Row, because after the delete that cell holds another row's data.
                .Row = .ActiveRow
                .Col = 1
                dr("OrderId") = Val(.CellTag)
                gblDs.Rows.Add(dr)
                Delete_Row(.ActiveRow, fpDetail, 1)
                ' Shrinking and then regrowing MaxRows keeps the row count the same and leaves an
                ' empty row at the bottom.
                .MaxRows = .MaxRows - 1
                .MaxRows = .MaxRows + 1
            End If
            ' CalCTotQty skips rows with empty column 1, so the blank bottom row adds nothing.
            txtQty.Text = Val(CalCTotQty)
        End With
    End Sub

    Private Sub cboOrderType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOrderType.Click

    End Sub

    Private Sub cboOrderType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOrderType.SelectedIndexChanged

    End Sub

    Private Sub cboOrderType_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOrderType.SelectedValueChanged
        ' Texts other than "Bulk" and "Sample" leave cboSampType's Enabled state as it was.
        If cboOrderType.Text = "Bulk" Then
            cboSampType.Enabled = False
        ElseIf cboOrderType.Text = "Sample" Then
            cboSampType.Enabled = True
        End If
    End Sub

    Private Sub txtIPONo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIPONo.TextChanged

    End Sub

    Private Sub fpDetail_Advance(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_AdvanceEvent) Handles fpDetail.Advance

    End Sub

    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        ' A non-zero Tag means a company is already chosen, so clicking the label clears it
        ' instead of opening the search.
        If Val(txtCompany.Tag) Then
            txtCompany.Text = "" : txtCompany.Tag = ""
            Exit Sub
        End If
        CompanyHelp()
    End Sub

    Private Sub CompanyHelp()
        Dim objGblSearch As New clsGblSearch
        Dim N As clsGblSearch.CompanyType
        ' The current text filters the search. When Ret is False, the text and Tag keep their
        ' values.
        N = objGblSearch.CompanyHelp(Trim(txtCompany.Text))
        If N.Ret = True Then
            txtCompany.Text = Trim(N.Company)
            txtCompany.Tag = Val(N.CompanyId)
            If txtBuyer.Enabled = True Then txtBuyer.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Searches with txtUser's text but writes the chosen id and name into txtUser1, then moves
    ''' focus to txtSeason.
    ''' </summary>
    Function UsersHelp() As Boolean
        Dim objGblSearch As New clsGblSearch
        Dim N As clsGblSearch.UsersType
        N = objGblSearch.UsersHelp(Trim(txtUser.Text), 1, "Y", "Users Help")
        If N.Ret = True Then
            txtUser1.Tag = Val(N.userid)
            txtUser1.Text = Trim(N.UserName)
            txtSeason.Focus()
        End If
    End Function

    Private Sub txtCompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompany.TextChanged

    End Sub

    Private Sub txtCompany_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If (e.KeyCode = Keys.Return) Or (e.KeyCode = Keys.F2) Then
            CompanyHelp()
        End If
    End Sub

    Private Sub txtCompany_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        ' Emptying the text also empties the Tag, so a CompanyId that no longer matches the text
        ' is not used later, for example in IpoHelpDtl's filter.
        If Len(Trim(txtCompany.Text)) = 0 Then txtCompany.Tag = ""
    End Sub

    Private Sub lblMerchant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMerchant.Click
        ' Same clear-or-search toggle as the company label, using txtUser's Tag.
        If Val(txtUser.Tag) Then
            txtUser.Text = "" : txtUser.Tag = ""
            Exit Sub
        End If
        UsersHelp()
    End Sub

    Private Sub txtUser_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUser.TextChanged

    End Sub

    Private Sub txtUser_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUser.KeyDown
        If (e.KeyCode = Keys.Return) Or (e.KeyCode = Keys.F2) Then
            UsersHelp()
        End If
    End Sub

    Private Sub txtUser_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUser.KeyUp
        If Len(Trim(txtUser.Text)) = 0 Then txtUser.Tag = ""
    End Sub

    Private Sub txtCompany_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompany.GotFocus
        Dim oleX As Integer
        With txtCompany
            ' RGB packs the tint as an OLE colour integer, and FromOle turns it into a Color.
            ' LostFocus sets white back.
            oleX = RGB(247, 254, 214)
            .BackColor = System.Drawing.ColorTranslator.FromOle(oleX)
        End With
    End Sub

    Private Sub txtCompany_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompany.LostFocus
        With txtCompany
            .BackColor = Color.White
        End With
    End Sub

    ''' <summary>
    ''' Fills in buyer and company from the chosen IPO. With Repeat False it loads the IPO into
    ''' txtIPONo; with Repeat True it loads it into txtRepeatIPONO, retrieves it as a repeat order
    ''' and then calls LockCell(True).
    ''' </summary>
    Public Sub IpoHelpDtl(Optional ByVal Repeat As Boolean = False)
        Dim objGblSearch As New clsGblSearch
        Dim N As clsGblSearch.IPONO
        Dim strsupp As String

        ' strsupp starts as Nothing, which & treats as empty. CompanyId 5 with BuyerId 12 gives "
        ' And CompanyId=5 And BuyerId=12", and with only the buyer set it gives " And BuyerId=12".
        If Val(txtCompany.Tag) <> 0 Then strsupp = " And CompanyId=" & Val(txtCompany.Tag)
        If Val(txtBuyer.Tag) > 0 Then strsupp = strsupp & " And BuyerId=" & Val(txtBuyer.Tag)

        N = objGblSearch.IPOHelp(Trim(txtIPONo.Text), strsupp, True, True, True, 1)
        If N.Ret = True Then
            txtBuyer.Text = Trim(N.Buyer)
            txtBuyer.Tag = Val(N.BuyerID)
            txtCompany.Text = Trim(N.Company)
            txtCompany.Tag = Val(N.CompanyID)
            If Repeat = False Then
                txtIPONo.Text = Val(N.Ipono)
                Retrieve(Val(txtIPONo.Text), False)
            Else
                txtRepeatIPONO.Text = Val(N.Ipono)
                Retrieve(Val(txtRepeatIPONO.Text), True)
                LockCell(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sums column 6 over rows with non-empty column 1 text. For example, quantities 100 and 250 on
    ''' filled rows plus 40 on a row with empty column 1 return 350.
    ''' </summary>
    Public Function CalCTotQty() As Double
        With fpDetail
            Dim dblQty As Double = 0
            For i As Int16 = 1 To .MaxRows
                .Row = i
                .Col = 1
                If Len(.Text) Then
                    .Col = 6
                    dblQty = dblQty + Val(.Text)
                End If
            Next
            CalCTotQty = dblQty
        End With
    End Function

    Private Sub ChkAuto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAuto.CheckedChanged

    End Sub

    Private Sub ChkAuto_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAuto.CheckStateChanged
        ' Only checking the box recalculates. Unchecking it leaves txtQty as it was.
        If ChkAuto.Checked = True Then
            txtQty.Text = Val(CalCTotQty)
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when every check passes. The active detail row's quantity must equal
    ''' txtTotQty. Each ticked destination needs a non-zero quantity and a valid date. At least one
    ''' row must be ticked. No two rows may share country tag, destination text, rate and date.
    ''' </summary>
    Private Function Valid_ToAdd() As Boolean
        Valid_ToAdd = False
        Dim dblRate As Double, I As Integer, lng As Long, intCntr As Integer, lngqty As Long, dblNRate As Double, lngIntCounter As Long, lngNCountry As Long
        Dim strCountry As String, strCountrycheck As String, dtDate As Date, dtNDate As Date
        Dim blnSelected As Boolean
        blnSelected = False
        fpDetail.Row = fpDetail.ActiveRow
        fpDetail.Col = 6
        lngqty = Val(fpDetail.Text)
        ' Example: a detail quantity of 500 with ticked destinations of 200 and 300 gives a
        ' txtTotQty of 500 and passes, while 200 and 250 fail here.
        If Val(lngqty) <> Val(txtTotQty.Text) Then
            MsgBox("Please Enter the Valid Qty", MsgBoxStyle.Critical, Me.Text)
            GoTo EH
        End If
        With grddest
            For intCntr = 1 To .MaxRows
                .Row = intCntr
                .Col = 1
                If Val(.Text) = 1 Then
                    blnSelected = True
                    .Row = intCntr
                    .Col = 5
                    If Val(.Text) = 0 Then
                        MsgBox("Please Enter the Qty", MsgBoxStyle.Critical, Me.Text)
                        .SetActiveCell(5, intCntr)
                        .Focus()
                        Exit Function
                    End If
                    .Row = intCntr
                    .Col = 6
                    If Not IsDate(.Text) Then
                        MsgBox("InCorrect Delivery Date", MsgBoxStyle.Critical, Me.Text)
                        .SetActiveCell(6, intCntr)
                        .Focus()
                        Exit Function
                    End If
                End If
            Next
            If blnSelected = False Then
                MsgBox("Atleast One Detail Should be there to Add", MsgBoxStyle.Critical, Me.Text)
                .SetActiveCell(1, 1)
                .Focus()
                Exit Function
            End If
            For I = 1 To .MaxRows
                .Row = I
                .Col = 1
                If Val(.Text) = 1 Then
                    .Row = I : .Col = 2
                    lng = Val(.CellTag)
                    .Col = 3
                    strCountry = Trim(.Text)
                    .Col = 4
                    dblRate = Val(.Text)
                    .Col = 6
                    If IsDate(.Text) Then dtDate = .Text

                    ' Each ticked row is compared with every other row, ticked or not. Rows
                    ' without a valid date compare as Nothing.
                    For lngIntCounter = 1 To .MaxRows
                        If lngIntCounter <> I Then
                            .Row = lngIntCounter
                            .Col = 2
                            lngNCountry = Val(.CellTag)
                            .Col = 3
                            strCountrycheck = Trim(.Text)
                            .Col = 4
                            dblNRate = Val(.Text)
                            .Col = 6
                            If IsDate(.Text) Then dtNDate = .Text Else dtNDate = Nothing
                            If lng = lngNCountry And strCountry = strCountrycheck And dblRate = dblNRate And dtDate = dtNDate Then
                                MsgBox("Duplicates Found in (Country,Dest,Rate,Date),Can't Allowed", MsgBoxStyle.Information, Me.Text)
                                .SetActiveCell(2, lngIntCounter)
                                .Focus()
                                Exit Function
                            End If
                        End If
                    Next
                End If
            Next
            Valid_ToAdd = True
        End With
' Reached by GoTo when the quantity check fails, with the result still False.
EH:
    End Function

    ''' <summary>
    ''' Runs from the last index down so RemoveAt does not shift rows that have not been checked
    ''' yet. Any exception is swallowed, leaving the rows removed up to that point.
    ''' </summary>
    Private Sub DeleteTakaDet(ByVal lngOrderSLNo As Object)
        Dim drow As DataRow
        Try
            If DestDt.Rows.Count = 0 Then Exit Sub
            For I As Integer = (DestDt.Rows.Count - 1) To 0 Step -1
                If Val(DestDt.Rows(I)("OrderSLNO")) = Val(lngOrderSLNo) Then
                    drow = DestDt.Rows(I)
                    DestDt.Rows.RemoveAt(I)
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clears DestDt rows keyed by txtOrderNo.Tag and then adds the grid's split for the active
    ''' row. The row's column 6 gets the validated total, and its tag is set to 1.
    ''' </summary>
    Private Sub CmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAdd.Click
        If Valid_ToAdd = False Then Exit Sub
        DeleteTakaDet(Val(txtOrderNo.Tag))
        With fpDetail
            .Row = .ActiveRow
            .Col = 0
            AddRowsToDt(Val(.ActiveRow))
            PanCountry.Visible = False

            .Row = .ActiveRow
            .Col = 6
            .Text = Val(txtTotQty.Text)
            .CellTag = 1
            .SetActiveCell(6, .ActiveRow)
            .Focus()
        End With
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Dim I As Integer
        Dim flag As Boolean = False
        Dim strdest As String
        PanCountry.Visible = False
        With grddest
            For I = 1 To .MaxRows
                .Row = I
                .Col = 1
                If Val(.Text) = 1 Then
                    flag = True
                    Exit For
                End If
            Next
            If flag = True Then
                ' When any row is ticked, the summary in the order line comes from the first ticked
                ' row's destination, followed by "(+)".
                .Row = I : .Col = 3
                strdest = Trim(.Text)
                fpDetail.Row = fpDetail.ActiveRow
                fpDetail.Col = COLDESTINATION
                fpDetail.Text = Trim(strdest) & " " & "(+)" & " "
            End If
            fpDetail.SetActiveCell(6, fpDetail.ActiveRow)
            fpDetail.Focus()
        End With
    End Sub

    ''' <summary>
    ''' Both edit-mode changes and cell changes keep txtTotQty current for Valid_ToAdd.
    ''' </summary>
    Private Sub grddest_EditModeEvent(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_EditModeEvent) Handles grddest.EditModeEvent
        CalTotQTy()
    End Sub
    ''' <summary>
    ''' Adds column 5 of the rows whose column 1 is 1. For example, ticked rows with 200 and 300 and
    ''' an unticked row with 50 give 500.
    ''' </summary>
    Private Sub CalTotQTy()
        Dim dblqty As Double = 0
        Dim I As Integer
        With grddest
            For I = 1 To .MaxRows
                .Row = I
                .Col = 1
                If Val(.Text) = 1 Then
                    .Row = I : .Col = 5
                    dblqty = dblqty + Val(.Text)
                End If
            Next
            txtTotQty.Text = Val(dblqty)
        End With
    End Sub

    Private Sub grddest_Change(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_ChangeEvent) Handles grddest.Change
        CalTotQTy()
    End Sub

    Private Sub grddest_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles grddest.KeyDownEvent
        Dim objGlobalsearch As New clsGblSearch
        Dim N As clsGblSearch.CountryType
        Dim strSuppQtyHelp1 As String = ""
        Dim dblset As Double
        With grddest
            Select Case .ActiveCol
                Case 2
                    ' 113 is the F2 key code. The country search puts the name in the cell text
                    ' and the CountryId in its tag.
                    If e.keyCode = COLSHIPMODE Or e.keyCode = 113 Then
                        .Row = .ActiveRow
                        .Col = 2
                        N = objGlobalsearch.CountryMaster(strSuppQtyHelp1, "Country Master", Trim(.Text), 0)
                        If N.Ret = True Then
                            .Row = grddest.ActiveRow : .Col = 2
                            .Text = Trim(N.Country)
                            .CellTag = Val(N.CountryId)
                        End If
                        ' Column 8 of the active detail row is copied into grddest column 4 as the
                        ' rate, whether or not a country was chosen.
                        fpDetail.Row = fpDetail.ActiveRow
                        fpDetail.Col = 8
                        dblset = Val(fpDetail.Text)
                        grddest.Row = grddest.ActiveRow : grddest.Col = 4
                        grddest.Text = dblset
                        .Row = grddest.ActiveRow : .Col = COLDESTINATION
                        .Row = grddest.ActiveRow
                        .Focus()
                    End If
            End Select
        End With
    End Sub

    Private Sub cmdDestAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDestAdd.Click
        grddest.MaxRows = grddest.MaxRows + 1
    End Sub

    Private Sub CmdDestSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDestSub.Click
        With grddest
            Dim I As Integer
            I = .ActiveRow
            .Row = .ActiveRow
            .Col = 3
            ' Rows tagged "Y" in column 3 can be deleted only while OpType is "New".
            If Trim(.CellTag) = "Y" And OpType <> "New" Then
                MsgBox("Assortment has already done,Can't Delete", MsgBoxStyle.Critical, Me.Text)
                .Row = I
                .Col = 2
                .Focus()
                .Action = FPSpreadADO.ActionConstants.ActionActiveCell
            Else
                Delete_Row(grddest.ActiveRow, grddest, 1)
                grddest.MaxRows = grddest.MaxRows - 1
            End If
        End With
    End Sub

    Private Sub txtUser1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUser1.KeyDown
        If (e.KeyCode = Keys.Return) Or (e.KeyCode = Keys.F2) Then
            UsersHelp()
        End If
    End Sub

    Private Sub pnlTop_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlTop.Paint

    End Sub

    Private Sub grddest_Advance(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_AdvanceEvent) Handles grddest.Advance

    End Sub

    ''' <summary>
    ''' Runs each time the form becomes active, so the instructions panel is hidden and the IPO date
    ''' is locked again on every return to the form.
    ''' </summary>
    Private Sub frmBuyerOrder_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        PanInst.Visible = False
        DtIPODate.Enabled = False
    End Sub

    Private Sub cmdIClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIClose.Click
        PanInst.Visible = False
    End Sub

    ''' <summary>
    ''' Removes the active instruction row, then shrinks the row count to match.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Delete_Row(grdInst.ActiveRow, grdInst, 1)
        grdInst.MaxRows = grdInst.MaxRows - 1
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        grdInst.MaxRows = grdInst.MaxRows + 1
    End Sub

    Private Sub cmdPackInst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPackInst.Click
        PanInst.Visible = True
        PanInst.BringToFront()
    End Sub

    Private Sub txtLabel_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLabel.KeyDown
        If e.KeyCode = Keys.Return Then
            cboFType.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Maps a one-letter gender code to its label, and returns an empty string for any other code.
    ''' </summary>
    Public Function GetGendertype(ByVal StrGender As String) As String
        Select Case StrGender
            Case "M"
                GetGendertype = "Mens"
            Case "L"
                GetGendertype = "Ladies"
            Case "K"
                GetGendertype = "Kids"
            Case "G"
                GetGendertype = "GoKids"
            Case "I"
                GetGendertype = "Infent"
            Case "U"
                GetGendertype = "UniSex"
            Case "O"
                GetGendertype = "Others"
            Case Else
                GetGendertype = ""
        End Select
    End Function

    Private Sub CellChange()
    End Sub

    Private Sub fpDetail_KeyPressEvent(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyPressEvent) Handles fpDetail.KeyPressEvent
    End Sub

    Private Sub BtnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpen.Click
        OpenFile()
    End Sub

    ''' <summary>
    ''' strMessage is set before each risky step so the Catch can show a message for the step that
    ''' failed. It is cleared once the images are loaded, so later errors show the exception text.
    ''' </summary>
    Private Sub OpenFile()
        Dim strMessage As String
        Try
            With OFDImage
                If Directory.Exists(InitialDir) Then
                    .InitialDirectory = InitialDir
                Else
                    .InitialDirectory = "C:\"
                End If
                .Filter = "JPEGs|*.jpg|BMPs|*.Bmp|GIFs|*.gif"
                .FilterIndex = 0
            End With

            ' Cancelling the dialog exits without changing the photo.
            If OFDImage.ShowDialog <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            Else
                ' Save the directory we picked for the next time we open the dialog.
                Dim fi2 As New FileInfo(OFDImage.FileName)
                If LCase(Trim(fi2.Extension)) = ".bmp" Then
                    strMessage = "Unable to read the file from the specified location"
                    Dim bmpImg As Image = Image.FromFile(OFDImage.FileName)
                    strMessage = "Please make sure that " & Application.CommonAppDataPath & "is accessible"
                    ' Image.FromFile keeps its file locked until the image is disposed. An older
                    ' TempImg that is not on display is released so TempIMG.jpg can be deleted and
                    ' written again.
                    If TempImg IsNot Nothing AndAlso TempImg IsNot pbxPhoto.Image Then TempImg.Dispose()
                    If File.Exists(Application.CommonAppDataPath & "\TempIMG.jpg") Then File.Delete(Application.CommonAppDataPath & "\TempIMG.jpg")
                    ' A bitmap is re-encoded as JPEG and reloaded, so TempImg holds JPEG data
                    ' while pbxPhoto still shows the original file.
                    bmpImg.Save(Application.CommonAppDataPath & "\TempIMG.jpg", ImageFormat.Jpeg)
                    bmpImg.Dispose()
                    TempImg = Image.FromFile(Application.CommonAppDataPath & "\TempIMG.jpg")
                Else
                    strMessage = "Unable to read the file from the specified location"
                    TempImg = Image.FromFile(OFDImage.FileName)
                End If

                strMessage = ""
                pbxPhoto.Load(OFDImage.FileName)
                pbxPhoto.SizeMode = PictureBoxSizeMode.StretchImage
                BtnClearImg.Enabled = True
                lblnotfound.Visible = False
                ' The folder is remembered only after a successful load and is used as the
                ' dialog's starting folder next time.
                InitialDir = fi2.DirectoryName
            End If
        Catch ex As Exception
            lblnotfound.Visible = False
            If Trim(strMessage).Length > 0 Then
                MsgBox(strMessage, MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Scales the image to the picture box while keeping its aspect ratio. For example, 800x600
    ''' with a box width of 200 gives a scale of 1.333 and a height of 150, and 600x800 with a box
    ''' height of 200 gives a scale of 0.75 and a width of 150.
    ''' </summary>
    Private Sub Compress(ByVal img As Image)
        Dim intHeigth As Int32
        Dim intWidth As Int32
        Dim dblscale As Double
        If img.Width > img.Height Then
            intWidth = pbxPhoto.Width
            dblscale = img.Width / img.Height
            intHeigth = intWidth / dblscale
        Else
            intHeigth = pbxPhoto.Height
            dblscale = img.Width / img.Height
            intWidth = dblscale * intHeigth
        End If
        ' The thumbnail is shown, written to a file and reloaded as TempImg, so the bytes saved
        ' later come from the scaled image.
        pbxPhoto.Image = img.GetThumbnailImage(intWidth, intHeigth, Nothing, System.IntPtr.Zero)
        pbxPhoto.Image.Save("C:\jnew.jpg")
        Dim imgnew = Bitmap.FromFile("c:\jnew.jpg")
        TempImg = Image.FromFile("c:\jnew.jpg")
    End Sub

    ''' <summary>
    ''' Resetting Tag to "" makes Val(pbxPhoto.Tag) read 0 afterwards.
    ''' </summary>
    Private Sub ClearPhoto()
        pbxPhoto.Image = Nothing
        pbxPhoto.Tag = ""
        BtnClearImg.Enabled = True
        lblnotfound.Visible = True
    End Sub

    Private Sub BtnClearImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClearImg.Click
        Try
            ' Only a positive stored id is passed to DeleteImage. A photo that was never saved is
            ' just removed from the box.
            If Val(pbxPhoto.Tag) > 0 Then
                DeleteImage(Val(pbxPhoto.Tag))
            End If
            ClearPhoto()
        Catch ex As Exception
            MsgBox("Unable to clear image", MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces PicDs and PicDt with a one-row table: ImageId 0, URL from strWebRef and OpType
    ''' "Edit".
    ''' </summary>
    Private Sub CreateXMl()
        PicDs = New DataSet("ImageDS")
        PicDt = New DataTable("ImageDT")
        With PicDt
            .Columns.Add("ImageId", System.Type.GetType("System.Int64"))
            .Columns.Add("URL", System.Type.GetType("System.String"))
            .Columns.Add("OpType", System.Type.GetType("System.String"))
        End With
        PicDr = PicDt.NewRow()
        PicDr("ImageId") = 0
        PicDr("URL") = strWebRef
        PicDr("OpType") = "Edit"
        PicDt.Rows.Add(PicDr)
        PicDs.Tables.Add(PicDt)
    End Sub

    ''' <summary>
    ''' The bytes passed to SaveImage are those returned by Common.CompressImage(TempImg). The
    ''' returned id goes into pbxPhoto.Tag, and success is reported only when that id is positive.
    ''' </summary>
    Private Sub SaveAndGetImage()
        Try
            Dim ms As New System.IO.MemoryStream
            Dim bytarr() As Byte
            ' The check looks at the displayed image, while the data comes from TempImg, which
            ' OpenFile or Compress set.
            If pbxPhoto.Image Is Nothing Then
                ReDim bytarr(0)
                bytarr(0) = 0
                MsgBox("Image Updation Failed,bcas Invalid File Selection or Incorrect Data", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            Else
                TempImg.Save(ms, TempImg.RawFormat)
                ReDim bytarr(ms.GetBuffer.Length - 1)
                bytarr = ms.GetBuffer
                bytarr = Common.CompressImage(TempImg)
                ms.Close()
                pbxPhoto.Tag = Val(SaveImage(Val(pbxPhoto.Tag), bytarr))
                If Val(pbxPhoto.Tag) > 0 Then
                    MsgBox("Image SucessFully Updated", MsgBoxStyle.Information, Me.Text)
                End If
            End If
        Catch Ex As Exception
            ' Any failure while encoding or saving also clears the photo and its stored id.
            ClearPhoto()
            MsgBox("Image Updation Failed,bcas Invalid File Selection", MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

End Class
