' Loads, shows and deletes one buyer order, identified by the IPO number, and its sample photo,
' and sets which header and detail controls can be edited. Retrieve calls the WovenService web
' service and names each data table it returns. It fills the header controls, the fpDetail order
' grid and the grdInst instruction grid, then loads the photo and locks controls through Ena_Det
' and Ena_Head. Delete writes history, calls the service delete and then resets the form with
' Init. Form-level state ties these together: Retrieve sets blnAssorted, and Delete refuses to run
' while it is True.
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlDbType
Imports isstvb.CmnFnc
Imports System.Math
Imports System.IO

Partial Public Class frmBuyerOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the image bytes with the given id to the service and turns the reply string into a
    ''' number with Val. A non-numeric reply gives 0, and so does an exception, because lngImageId
    ''' keeps its default after the message box.
    ''' </summary>
    Private Function SaveImage(ByVal imageId As Integer, ByVal Image() As Byte) As Integer
        Dim StrErrMsg As String
        Dim obj As New WovenServ.WovenService
        Dim lngImageId As Integer
        Try
            StrErrMsg = obj.ImageIdSave(imageId, Image)
            lngImageId = Val(StrErrMsg)
        Catch ex As Exception
            obj = Nothing
            MsgBox(ex.Message)
        End Try
        Return lngImageId

    End Function
    Private Sub Delete()
        Dim obj As New WovenServ.WovenService
        Dim StrErrMsg As String
        ' Val gives 0 for empty or non-numeric text, so this stops the delete when no IPO number
        ' has been entered or loaded.
        If Val(txtIPONo.Text) = 0 Then
            MsgBox("Please Select the IpoNo", MsgBoxStyle.Critical, Text)
            Exit Sub
        End If
        ' blnAssorted is set by Retrieve when any detail row is marked assorted, so such an order
        ' is refused here.
        If blnAssorted Then
            MsgBox("Assortment already Made,Cannot be Deleted", MsgBoxStyle.Information, Text)
            Exit Sub
        End If
        Dim ans As MsgBoxResult
        ' DefaultButton2 makes No the default, so pressing Enter does not delete.
        ans = MsgBox("Are You sure to Delete this Order(Y/N)?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2)

        If ans = MsgBoxResult.No Then Exit Sub
        ' Asks again until the text is not empty. InputBox returns an empty string on Cancel, so
        ' Cancel cannot leave this loop.
        Do
            StrReason = InputBox("Enter Reason", "Reason")
            If StrReason = "" Then
                MsgBox("Reason Should be Enter !", MsgBoxStyle.Information, Text)
            End If
        Loop Until Not StrReason = ""
        Try
            Dim OrderNoStr As String
            Dim IRow As Integer
            ' Grid rows are 1-based. Non-blank column-1 order numbers are joined with "/", so rows
            ' "A1", "" and "B2" give "A1/B2" for the history text.
            For IRow = 1 To fpDetail.MaxRows
                With fpDetail
                    .Row = IRow
                    .Col = 1
                    If Not .Text.Trim = "" Then
                        If OrderNoStr = "" Then
                            OrderNoStr = .Text
                        Else
                            OrderNoStr = OrderNoStr & "/" & (.Text).Trim
                        End If
                    End If
                End With
            Next
            ' The history entry is written before the service delete runs, so it is recorded even
            ' if the delete then fails.
            DeleteHistory("Buyer Order", "IpoNo:" & txtIPONo.Text & " Buyer:" & txtBuyer.Text, "Ipo Dt:" & DtIPODate.Text & " OrderNo:" & OrderNoStr & " TotalQty:" & Val(txtQty.Text), StrReason)
            StrErrMsg = obj.tBuyerOrderDelete(Val(txtIPONo.Text))
            ' An empty reply means success. Any other reply is treated as an error message and
            ' shown.
            If StrErrMsg = "" Then
                HistorySave(StrReason)
                MsgBox("Records Deleted", MsgBoxStyle.Information, Text)
            Else
                MsgBox(StrErrMsg, MsgBoxStyle.Critical, Text)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, Me.Text)
        Finally
            obj = Nothing
        End Try
        ' Runs after success, after failure and after an exception, so the form is always cleared.
        Init()

    End Sub

    ''' <summary>
    ''' Fetches the photo for one order line, using the order id and the IPO number with the "BO"
    ''' and 1 arguments. It shows the first row's SampPic in pbxPhoto.
    ''' </summary>
    Private Sub RetriveImage(ByVal IntOrderId As Integer)
        Dim obj As New WovenServ.WovenService
        Dim DsInspect As New DataSet
        Dim dRow As DataRow
        ' This call is outside the Try, so a service failure reaches the caller. Errors inside the
        ' Try, such as a result with no rows, are swallowed silently.
        DsInspect = obj.KCritPathPhotoRetrieve(Val(IntOrderId), Val(txtIPONo.Text), "BO", 1)
        Try
            If DsInspect.Tables.Count > 0 Then
                ' Picture values of 10 bytes or fewer are skipped, and the current picture stays
                ' on screen.
                If Val(DsInspect.Tables(0).Rows(0).Item("SampPic").length) > 10 Then
                    dRow = DsInspect.Tables(0).Rows(0)
                    Dim Bytes() As Byte = CType(dRow.Item("SampPic"), Byte())
                    ' The MemoryStream is left open, because Image.FromStream needs its stream for
                    ' as long as the image is used.
                    Dim FStream As New MemoryStream(Bytes)
                    TempImg = System.Drawing.Image.FromStream(FStream)
                    pbxPhoto.Image = TempImg
                    pbxPhoto.SizeMode = PictureBoxSizeMode.StretchImage

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Loads the order with IPO number lngIpoNo into the form. When blnNew is True, the assorted,
    ''' cancelled and closed shading is skipped, the photo id tag is reset to 0, and RetInit runs
    ''' instead of the edit toolbar setup.
    ''' </summary>
    Private Sub Retrieve(ByVal lngIpoNo As Long, Optional ByVal blnNew As Boolean = False)
        Dim obj As New WovenServ.WovenService
        Dim dTable As DataTable
        Dim dTable2 As DataTable
        dsOrder = New DataSet
        Dim dsMain As New DataSet
        Dim doc As New System.Xml.XmlDocument
        Dim dRow As DataRow
        Dim ind As Integer
        Dim IRow As Integer
        Dim ICol As Integer
        Dim varVal As Object
        Dim i As Integer
        Dim tableName As String
        Dim strErrMsg As String
        Try
            dsMain = obj.tBuyerOrderRetrieve(lngIpoNo)
            ' The service returns tables in pairs: a data table at each even index, with its name
            ' in the first cell of the next table. For example, 6 returned tables become 3 named
            ' tables in dsOrder. An odd table count makes I + 1 go out of range.
            For I = 0 To dsMain.Tables.Count - 1 Step 2
                dsMain.Tables(I).TableName = dsMain.Tables(I + 1).Rows(0)(0)


                ' A copy is added because a DataTable can belong to only one DataSet.
                dsOrder.Tables.Add(dsMain.Tables(I).Copy)
            Next
            ' A missing table is ignored here. If TableName1 is missing, dTable stays Nothing and
            ' the next use of it fails into the outer Catch.
            Try
                dTable = dsOrder.Tables("Tablename1")
                dTable2 = dsOrder.Tables("TableName2")
                DestDt = New DataTable
                DestDt = dsOrder.Tables("TableName3")
                ' AcceptChanges marks the loaded rows of DestDt as unchanged, so later edits are
                ' tracked against the data as loaded.
                DestDt.AcceptChanges()
            Catch ex As Exception

            End Try
            dRow = dTable.Rows(0)
            IntBufferDays = Val(dRow("BufferDays"))
            txtCompany.Text = Trim(dRow("Company"))
            txtCompany.Tag = Val(dRow("CompanyId"))
            txtBuyer.Text = Trim(dRow("Buyer"))
            txtBuyer.Tag = Val(dRow("BuyerId"))
            DtIPODate.Text = CDate(dRow("IPODt"))
            DtPckDate.Text = CDate(dRow("PckDt"))
            txtUser1.Text = Trim(dRow("UserName"))
            txtUser1.Tag = Trim(dRow("UserId"))
            TextBoxComposition.Text = Trim(dRow("Composition"))
            TextBoxComposition.Tag = Val(dRow("Composition_Id"))
            ComboBoxDivision.Text = Trim(dRow("Division"))
            txtQty.Text = Val(dRow("TotalQty"))
            cboSampType.Text = Trim(dRow("Sample"))
            txtLabel.Text = Trim(dRow("label"))
            ' Only the exact code "Y" checks the box.
            chkLc.Checked = IIf(dRow("WithLc") = "Y", True, False)
            pbxPhoto.Tag = Val(dRow("F_ImageId"))
            txtSeason.Text = Trim(dRow("Season"))
            txtstyle.Text = Trim(dRow("StyleNo"))
            txtSeason.Tag = Val(dRow("SeasonId"))
            TxtGarment.Text = Trim(dRow("Garment"))
            TxtGarment.Tag = Trim(dRow("GarmentId"))
            TxtFabric.Text = Trim(dRow("Fabric"))
            txtSampleNo.Text = Val(dRow("Samplesno"))
            txtSampleNo.Tag = Val(dRow("SampNo"))
            txtCostNo.Text = dRow("Costsno").ToString
            txtCostNo.Tag = Val(dRow("F_Costno"))
            txtCostRate.Text = dRow("CostRate").ToString

            ' The sales country is filled only for an id above 0. Otherwise the box keeps its
            ' previous text and tag.
            If Val(dRow("SCountryId")) > 0 Then
                txtSalesCountry.Text = Trim(dRow("CountryName"))
                txtSalesCountry.Tag = Val(dRow("SCountryId"))
            End If
            ' Maps B, S and J to combo indices 0, 1 and 2. Any other code leaves the current
            ' selection unchanged.
            If dRow("OrderType") = "B" Then
                cboOrderType.SelectedIndex = 0
            ElseIf dRow("OrderType") = "S" Then
                cboOrderType.SelectedIndex = 1
            ElseIf dRow("OrderType") = "J" Then
                cboOrderType.SelectedIndex = 2
            End If

            ' This depends on the combo item texts matching these literals.
            If cboOrderType.Text = "Bulk" Or cboOrderType.Text = "Job Order" Then
                cboSampType.Enabled = False
            ElseIf cboOrderType.Text = "Sample" Then
                cboSampType.Enabled = True
            End If
            CboTerm1.Text = Trim(dRow("Term1"))
            cboTerm2.Text = Trim(dRow("Term2"))
            varVal = dRow("GarmentType")
            ' Maps K to index 1, W to 0 and L to 2. Any other code, including an empty one,
            ' selects index 3.
            If varVal = "K" Then
                cboFType.SelectedIndex = 1
            ElseIf varVal = "W" Then
                cboFType.SelectedIndex = 0
            ElseIf varVal = "L" Then
                cboFType.SelectedIndex = 2
            Else
                cboFType.SelectedIndex = 3
            End If
            dRow = Nothing
            With fpDetail
                ' One grid row per order line. Grid rows start at 1, so data row ind goes to grid
                ' row ind + 1.
                .MaxRows = dsOrder.Tables("TableName2").Rows.Count
                For ind = 0 To dsOrder.Tables("TableName2").Rows.Count - 1
                    .Row = ind + 1
                    .Col = 1
                    .Text = Trim(dsOrder.Tables("TableName2").Rows(ind).Item("OrderNo"))
                    .CellTag = Val(dsOrder.Tables("TableName2").Rows(ind).Item("OrderId"))
                    .Col = 2
                    .Text = ReturnDate(dsOrder.Tables("TableName2").Rows(ind).Item("OrderDt"))
                    ' While OpType is "New", the cell tags of columns 2 and 3 mark every line as
                    ' not assorted, whatever the stored flag says.
                    If OpType = "New" Then
                        .CellTag = "No"
                    Else
                        .CellTag = IIf(dsOrder.Tables("TableName2").Rows(ind).Item("Assorted") = "Y", "Yes", "No")
                    End If
                    .Col = 3
                    .Text = Trim(dsOrder.Tables("TableName2").Rows(ind).Item("ModelNo"))
                    If OpType = "New" Then
                        .CellTag = "N"
                    Else
                        .CellTag = Trim(dsOrder.Tables("TableName2").Rows(ind).Item("Assorted"))
                    End If
                    .Col = 4
                    .Text = Trim(dsOrder.Tables("TableName2").Rows(ind).Item("ArtNo"))
                    .Col = 5
                    .Text = Trim(dsOrder.Tables("TableName2").Rows(ind).Item("Stylish"))
                    .CellTag = Val(dsOrder.Tables("TableName2").Rows(ind).Item("StylishId"))
                    .Col = 6
                    .Text = Val(dsOrder.Tables("TableName2").Rows(ind).Item("Qty"))
                    .Col = 7
                    .Text = Trim(dsOrder.Tables("TableName2").Rows(ind).Item("Unit"))
                    .Col = 8
                    .CellType = COLSHIPMODE
                    ' The rate is shown with 4 decimal places and the exchange rate, below, with
                    ' 3.
                    .TypeNumberDecPlaces = 4
                    .Text = Val(dsOrder.Tables("TableName2").Rows(ind).Item("Rate"))
                    .Col = 9
                    .CellType = COLSHIPMODE
                    .TypeNumberDecPlaces = 3
                    .Text = Val(dsOrder.Tables("TableName2").Rows(ind).Item("Exchange_Rate"))

                    .Col = COLCURR
                    .Text = Trim(dsOrder.Tables("TableName2").Rows(ind).Item("Curr"))
                    .Col = COLCOUNTRY
                    .Text = Trim(dsOrder.Tables("TableName2").Rows(ind).Item("Country"))
                    .CellTag = Val(dsOrder.Tables("TableName2").Rows(ind).Item("CountryID"))

                    .Col = COLDESTINATION
                    .Text = Trim(dsOrder.Tables("TableName2").Rows(ind).Item("Dest"))
                    .Col = COLSHIPMODE
                    .Text = Trim(dsOrder.Tables("TableName2").Rows(ind).Item("ShipMode"))
                    .Col = COLSHIPDATE
                    .Text = ReturnDate(dsOrder.Tables("TableName2").Rows(ind).Item("ShipDt"))
                    .Col = COLDELDATE
                    ' The value "19000101" is treated as no delivery date and shown blank.
                    If Trim(dsOrder.Tables("TableName2").Rows(ind).Item("DelDt")) = "19000101" Then
                        .Text = ""
                    Else
                        .Text = Trim(dsOrder.Tables("TableName2").Rows(ind).Item("DelDt"))
                    End If
                    .Col = ColGarDesc
                    .Text = Trim(dsOrder.Tables("TableName2").Rows(ind).Item("GarmentDesc"))
                    .Col = 16
                    .Text = Trim(dsOrder.Tables("TableName2").Rows(ind).Item("CatCode"))


                    ' On an existing order, an assorted line is shaded gray across all columns. It
                    ' also sets blnAssorted, which blocks Delete.
                    If Trim(dsOrder.Tables("TableName2").Rows(ind).Item("Assorted")) = "Y" And blnNew = False Then
                        For ICol = 1 To .MaxCols
                            .Col = ICol
                            .BackColor = System.Drawing.Color.LightGray
                        Next
                        blnAssorted = True
                    End If
                    Dim BlnShiftDo As Boolean = False
                    ' A line that is cancelled, closed or both is shaded yellow, and its cells
                    ' become static text so they cannot be edited.
                    If dsOrder.Tables("TableName2").Rows(ind).Item("Cancelled") = "Y" Then
                        BlnShiftDo = True
                    End If
                    If dsOrder.Tables("TableName2").Rows(ind).Item("Closed") = "Y" Then
                        BlnShiftDo = True
                    End If
                    If BlnShiftDo = True And blnNew = False Then
                        For ICol = 1 To .MaxCols
                            .Col = ICol
                            .BackColor = System.Drawing.Color.LightYellow
                            .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                        Next
                    End If


                Next
            End With

            ' Fills the instruction grid from TableName4. Type "P" shows as Packing and any other
            ' type as Spl.Ins. Errors here, such as a missing table, are swallowed so that the
            ' rest of the load still runs.
            Try
                If dsOrder.Tables("TableName4").Rows.Count > 0 Then
                    For IRow = 0 To dsOrder.Tables("TableName4").Rows.Count - 1
                        grdInst.Row = IRow + 1
                        grdInst.Col = 1
                        grdInst.Text = IIf(Trim(dsOrder.Tables("TableName4").Rows(IRow).Item("InsType")) = "P", "Packing", "Spl.Ins")
                        grdInst.Col = 2
                        grdInst.Text = Trim(dsOrder.Tables("TableName4").Rows(IRow).Item("Ins"))

                    Next
                End If
            Catch ex As Exception

            End Try
            ' The photo is loaded only when the order has a nonzero image id. With blnNew, the id
            ' tag is then cleared to 0 while the picture stays on screen.
            If Val(pbxPhoto.Tag) <> 0 Then
                RetriveSampleImage(dsOrder)
                lblnotfound.Visible = False
                If blnNew = True Then
                    pbxPhoto.Tag = 0
                End If
            End If
            CellChange()
            LockCell(False)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' Adds COLCURR empty rows after the loaded ones.
        fpDetail.MaxRows = fpDetail.MaxRows + COLCURR
        ' An existing order opens read-only: the edit/delete toolbar is shown, button 9 is hidden,
        ' and the header and detail controls are disabled.
        If blnNew = False Then
            Call ToolbarWhenEditOrDelete(tbrGeneral)
            tbrGeneral.Buttons(9).Visible = False

            Ena_Det(False)
            Ena_Head(False)
        Else
            RetInit()
        End If
    End Sub
    ''' <summary>
    ''' Shows the first row of the tblImage table, if that table exists and its Image value is
    ''' longer than 10 bytes. Errors are rethrown, so Retrieve's outer Catch reports them.
    ''' </summary>
    Private Sub RetriveSampleImage(ByVal SampleDS As DataSet)
        Try
            If SampleDS.Tables.Contains("tblImage") Then
                If SampleDS.Tables("tblImage").Rows.Count = 0 Then
                Else
                    If Val(SampleDS.Tables("tblImage").Rows(0).Item("Image").length) > 10 Then
                        Dim ImgByte() As Byte
                        Dim Stream As MemoryStream
                        ImgByte = CType(SampleDS.Tables("tblImage").Rows(0).Item("Image"), Byte())
                        Stream = New MemoryStream(ImgByte)
                        TempImg = System.Drawing.Image.FromStream(Stream)
                        pbxPhoto.Image = TempImg
                        pbxPhoto.SizeMode = PictureBoxSizeMode.StretchImage
                        ' lblnotfound is shown only when no image ended up in the picture box.
                        If pbxPhoto.Image Is Nothing Then
                            lblnotfound.Visible = True
                        Else
                            lblnotfound.Visible = False
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Enables or disables the header fields that identify the order. Retrieve passes False for an
    ''' existing order.
    ''' </summary>
    Private Sub Ena_Head(ByVal Ena As Boolean)
        txtCompany.Enabled = Ena
        txtBuyer.Enabled = Ena
        txtIPONo.Enabled = Ena
        ChkStyle.Enabled = Ena
        TxtFabric.Enabled = Ena
        txtSeason.Enabled = Ena
        txtUser.Enabled = Ena
        txtSalesCountry.Enabled = Ena
        TextBoxComposition.Enabled = Ena
        ComboBoxDivision.Enabled = Ena

    End Sub

    Private Sub Ena_Det(ByVal Ena As Boolean)
        ' A user name containing "administrator", in any letter case, keeps both dates enabled. In
        ' Edit mode both are disabled. Otherwise only the pack date follows Ena, and the IPO date
        ' is left as it was.
        If InStr(LCase(gblUserName), "administrator") > 0 Then
            DtIPODate.Enabled = True
            DtPckDate.Enabled = True
        ElseIf OpType = "Edit" Then
            DtIPODate.Enabled = False
            DtPckDate.Enabled = False
        Else
            DtPckDate.Enabled = Ena
        End If
        ' The repeat IPO box stays read-only whatever Ena is.
        txtRepeatIPONO.ReadOnly = True
        txtQty.Enabled = Ena
        CboTerm1.Enabled = Ena
        cboTerm2.Enabled = Ena
        chkLc.Enabled = Ena
        chkAmend.Enabled = Ena
        cboFType.Enabled = Ena
        cboOrderType.Enabled = Ena
        ' Bulk always disables the sample type, and Sample follows Ena. Any other order type, such
        ' as Job Order, leaves its state unchanged.
        If cboOrderType.Text = "Bulk" Then
            cboSampType.Enabled = False
        ElseIf cboOrderType.Text = "Sample" Then
            cboSampType.Enabled = Ena
        End If
        txtLabel.Enabled = Ena
        fpDetail.Enabled = Ena
        txtUser.Enabled = Ena
        grdInst.Enabled = Ena
        BtnEnq.Enabled = Ena
        btnSample.Enabled = Ena
        btnCosting.Enabled = Ena
        btnProcess.Enabled = Ena
        cmdPackInst.Enabled = Ena
        btnAttachment.Enabled = Ena

    End Sub

End Class
