' Code-behind for the buyer order form that resets the form, builds the working tables and opens
' lookup dialogs for the header and detail grid. Clear and Init reset the controls and rebuild
' gblDs and DestDt; RetInit rebuilds only the tables. The help routines ask clsGblSearch or
' WovenServ.WovenService for a value and write the picked text into a control or cell, with the id
' in its Tag or CellTag. Key and grid event handlers move focus, route function keys to toolbar
' buttons, open lookups and derive quantities and dates.
Imports System.Data.SqlClient
Imports System.Xml
Imports IsstControls

Partial Public Class frmBuyerOrder
    Inherits System.Windows.Forms.Form

#Region "Form Variable"

    ''' <summary>
    ''' Resets every header field, both grids and the mode flags to a blank entry, and replaces
    ''' dsOrder with an empty DataSet named BuyerOrder. Fabric type goes back to index 1 and order
    ''' type to index 0.
    ''' </summary>
    Private Sub Clear()
        txtBuyer.Text = ""
        txtBuyer.Tag = ""
        txtIPONo.Text = ""
        txtIPONo.Tag = ""
        txtLabel.Text = ""
        txtQty.Text = ""
        chkLc.Checked = False
        chkAmend.Checked = False
        CboTerm1.Text = ""
        cboTerm2.Text = ""
        cboFType.SelectedIndex = 1
        cboOrderType.SelectedIndex = 0
        txtRepeatIPONO.Text = ""
        txtRepeatIPONO.Tag = ""
        DtIPODate.Value = Today
        DtPckDate.Value = Today
        ' Setting MaxRows to zero first throws away all existing rows and cell contents. The next
        ' line then sets the row count anew.
        fpDetail.MaxRows = 0
        fpDetail.MaxRows = COLDESTINATION
        grdInst.MaxRows = 0
        grdInst.MaxRows = COLDELDATE
        txtIPONo.BackColor = Color.White
        txtBuyer.BackColor = Color.White
        txtRepeatIPONO.BackColor = Color.White
        OpType = ""
        ChkStyle.Checked = False
        ChkAuto.Checked = False
        blnSpec = False
        blnWo = False
        ' The user fields are refilled with the logged-in user's name and id, so they are never
        ' left blank after a reset.
        txtUser1.Text = gblUserName
        txtUser1.Tag = gblUserId
        txtAmendReason.Text = ""
        txtAmendReason.ReadOnly = True
        blnAssorted = False
        IntBufferDays = COLCURR
        txtSeason.Text = ""
        txtSeason.Tag = ""
        TxtFabric.Text = ""
        TxtGarment.Text = ""
        TxtGarment.Tag = ""
        txtstyle.Text = ""
        txtCostNo.Text = ""
        txtCostNo.Tag = ""
        txtSampleNo.Text = ""
        txtSampleNo.Tag = ""
        txtCostRate.Text = ""
        txtEnqNo.Text = ""
        txtEnqNo.Tag = ""
        pbxPhoto.Tag = ""
        TextBoxComposition.Text = ""
        TextBoxComposition.Tag = ""
        txtSalesCountry.Text = ""
        txtSalesCountry.Tag = ""
        chkAmend.Text = "Reason For Amendment"
        dsOrder = New DataSet("BuyerOrder")
        LoadDivision()
        ' Any error from ClearPhoto is caught and dropped, so a failed photo reset never stops the
        ' rest of the reset.
        Try
            ClearPhoto()
        Catch ex As Exception
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Full reset for a new entry: clears the controls, builds a fresh deleted-order table and
    ''' destination table, and leaves the header enabled and the detail disabled.
    ''' </summary>
    Private Sub Init()
        Clear()
        LabelTrackChanges.Tag = ""
        gblDs = New DataTable("DeleteOrderId")
        AddColumns()
        ' AcceptChanges on the new, empty table means that only rows added after this point count
        ' as changes.
        gblDs.AcceptChanges()
        Ena_Head(True)
        Ena_Det(False)
        DestDt = Nothing
        AddDestColumns()
        ToolbarWhenLoad(tbrGeneral)
        PanCountry.Visible = False
        txtIPONo.Focus()
        GridLock_Column_Against_Costing()
    End Sub
    ''' <summary>
    ''' Rebuilds only the deleted-order and destination tables and leaves every control as it is.
    ''' </summary>
    Private Sub RetInit()
        gblDs = New DataTable("DeleteOrderId")
        AddColumns()
        gblDs.AcceptChanges()
        DestDt = Nothing
        AddDestColumns()
    End Sub
    ''' <summary>
    ''' Gives DestDt a new empty schema of twelve typed columns: quantity and ids are Int32, the
    ''' rate is Double, and the delivery date is kept as a String.
    ''' </summary>
    Private Sub AddDestColumns()
        DestDt = New DataTable
        With DestDt
            .Columns.Add("IPONO", GetType(System.Int32))
            .Columns.Add("Country", GetType(System.String))
            .Columns.Add("CountryID", GetType(System.Int32))
            .Columns.Add("Dest", GetType(System.String))
            .Columns.Add("Rate", GetType(System.Double))
            .Columns.Add("nQty", GetType(System.Int32))
            .Columns.Add("OrderSlNo", GetType(System.Int32))
            .Columns.Add("ConSLNo", GetType(System.Int32))
            .Columns.Add("OpType", GetType(System.String))
            .Columns.Add("Assorted", GetType(System.String))
            .Columns.Add("DelDt", GetType(System.String))
            .Columns.Add("Remarks", GetType(System.String))
        End With
    End Sub
    ''' <summary>
    ''' No type is given for the OrderId column, so it holds strings.
    ''' </summary>
    Private Sub AddColumns()
        gblDs.Columns.Add("OrderId")
    End Sub
    ''' <summary>
    ''' Walks fpDetail from row 1 and reads the CellTag of column 2. It stops at the first row whose
    ''' tag is blank and locks every column of each row tagged "Yes". For example, tags "Yes", "No",
    ''' "" lock row 1, skip row 2 and stop at row 3.
    ''' </summary>
    Private Sub LockGrid()
        Dim intCtr As Int16
        Dim i As Int16 = 1
        With fpDetail
            Do While True
                .Row = i
                .Col = 2
                If Len(Trim(.CellTag)) < 1 Then
                    Exit Do
                ElseIf .CellTag = "Yes" Then
                    For intCtr = 1 To .MaxCols
                        .Col = intCtr
                        .Lock = True
                    Next
                End If
                i += 1
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Paints one grddest row light gray across columns 0 to MaxCols. Only the back color changes;
    ''' the Lock property is not set.
    ''' </summary>
    Private Sub LockRow(ByVal intActRow As Integer)
        Dim intCtr As Integer
        With grddest
            For intCtr = 0 To .MaxCols
                .Row = intActRow
                .Col = intCtr
                .BackColor = Color.LightGray
            Next
        End With
    End Sub
    ''' <summary>
    ''' Changes cell types on every fpDetail row whose column 1 is not blank. In amend mode, columns
    ''' 6, 8 and COLSHIPDATE get editable types, and column 8 shows 4 decimals. Otherwise, rows
    ''' whose column 2 tag is "Yes" get CellType 5 in columns 6, COLSHIPDATE and 8.
    ''' fpDetail_DblClick relies on that type to block rate help.
    ''' </summary>
    Private Sub LockCell(Optional ByVal blnAmend As Boolean = False)
        Dim intCtr As Int32
        With fpDetail
            For intCtr = 1 To .MaxRows
                .Row = intCtr
                .Col = 1
                If Trim(.Text) <> "" Then
                    If blnAmend Then
                        .Col = 6
                        .CellType = 3
                        .Col = 8
                        .CellType = COLSHIPMODE
                        .TypeNumberDecPlaces = 4
                        .Col = COLSHIPDATE
                        .CellType = 0
                    Else
                        .Col = 2
                        If Trim(.CellTag) = "Yes" Then
                            .Col = 6
                            .CellType = 5
                            .TypeHAlign = 1
                            .Col = COLSHIPDATE
                            .CellType = 5
                            .TypeHAlign = 1
                            .Col = 8
                            .CellType = 5
                            .TypeHAlign = 1
                        End If
                    End If
                End If
            Next
        End With
    End Sub
    ''' <summary>
    ''' Cuts the input to COLCURR characters. It then builds a year/month/day string, adding a
    ''' leading zero when the month or day is below COLCURR. The string is converted to DateTime on
    ''' return.
    ''' </summary>
    Private Function ReturnDate(ByVal inputDate) As DateTime
        If Len(inputDate) > COLCURR Then inputDate = Microsoft.VisualBasic.Left(inputDate, COLCURR)
        ReturnDate = Year(inputDate) & "/" & IIf(Month(inputDate) < COLCURR, "0" & Month(inputDate), Month(inputDate)) & "/" & IIf(Day(inputDate) < COLCURR, "0" & Day(inputDate), Day(inputDate))
    End Function
#End Region

#Region "Global Help"

    ''' <summary>
    ''' Opens the lookup for one detail-grid cell and writes the choice back into that row. Column
    ''' 11 opens country help, column 10 currency help and column 5 the Stylish lookup. Any other
    ''' column, such as 8, matches no case, so only CellChange runs. CellChange runs after every
    ''' lookup, whether a value was picked or not.
    ''' </summary>
    Private Sub GridHelp(ByVal intActRow As Integer, ByVal intActCol As Integer)
        Dim objCommon As New clsGblSearch
        Dim StrReturnValue As String
        Dim StrWhere As String
        Dim ObjCountry As clsGblSearch.CountryType
        Dim objfabsearch As clsGblSearch.FabItemType
        Dim STyle As clsGblSearch.StylishType
        With fpDetail
            .Row = intActRow
            Select Case intActCol
                Case 11
                    .Row = intActRow
                    .Col = COLCURR
                    ' The length is used as a Boolean, so any non-blank currency limits the
                    ' country list to that currency. Embedded quotes are doubled before the text
                    ' goes into the SQL filter.
                    If Len(Trim(.Text)) Then
                        StrWhere = " Where Curr = '" & Replace(Trim(.Text), "'", "''") & " '"
                    End If
                    .Col = COLCOUNTRY
                    ' When the currency cell is blank, StrWhere is never assigned, so the country
                    ' lookup gets no filter. The country cell's current text is the default search
                    ' text.
                    ObjCountry = objCommon.CountryMaster(StrWhere, "Country Master", Trim(.Text), 0)
                    If ObjCountry.Ret Then
                        .Row = intActRow
                        .Col = COLCOUNTRY
                        .Text = Trim(ObjCountry.Country)
                        ' The chosen country's id is stored in CellTag. fpDetail_KeyUpEvent clears
                        ' that tag when the cell text is erased.
                        .CellTag = Val(ObjCountry.CountryId)
                        .Col = COLCURR
                        .Text = Trim(ObjCountry.Currency)
                    End If
                    .Row = intActRow
                    .Col = COLDESTINATION
                    .Row = intActRow
                    .Focus()
                Case 10
                    fpDetail.Col = COLCURR
                    ObjCountry = objCommon.CountryMaster("", "Currency Help", Trim(.Text), 2)
                    If ObjCountry.Ret Then
                        .Row = intActRow
                        .Col = COLCURR
                        .Text = Trim(ObjCountry.Currency)
                    End If
                    .Row = intActRow
                    .Col = COLDESTINATION
                    .Focus()
                Case 5
                    fpDetail.Col = 5
                    STyle = objCommon.StylishMaster(Trim(.Text))
                    If STyle.Ret Then
                        .Row = intActRow
                        .Col = 5
                        .Text = Trim(STyle.StylishDesc)
                        .CellTag = Val(STyle.StylishId)
                    End If
                    .Row = intActRow
                    .Col = 6
                    .Focus()
            End Select
            CellChange()
            objCommon = Nothing
        End With
    End Sub

    ''' <summary>
    ''' Offers only garments whose type matches the fabric type combo: index 0 gives W, 1 gives K, 2
    ''' gives L, and any other index, including no selection, gives O.
    ''' </summary>
    Private Sub GarmentHelp()
        Dim objcommon As New clsGblSearch
        Dim ObjGarment As clsGblSearch.GarmentType
        Dim StrWhere As String
        Dim Havetosuppressother As String
        ObjGarment = New clsGblSearch.GarmentType
        StrWhere = ""
        Havetosuppressother = ""
        If cboFType.SelectedIndex = 0 Then
            StrWhere = StrWhere & " And T.Type='W'"
        ElseIf cboFType.SelectedIndex = 1 Then
            StrWhere = StrWhere & " And T.Type='K'"
        ElseIf cboFType.SelectedIndex = 2 Then
            StrWhere = StrWhere & " And T.Type='L'"
        Else
            StrWhere = StrWhere & " And T.Type='O'"
        End If

        ' The filter starts with " And", so it is joined onto whatever condition the garment
        ' search already applies.
        ObjGarment = objcommon.GarmentMaster("", False, StrWhere, "")
        If ObjGarment.Ret Then
            TxtGarment.Text = Trim(ObjGarment.Garment)
            TxtGarment.Tag = Val(ObjGarment.GarmentId)
            If TxtFabric.Enabled Then TxtFabric.Focus()
        End If
    End Sub
    Sub SeasonHelp(ByVal StrDeftext As String)
        Dim objCommon As New clsGblSearch
        Dim ObjSeason As clsGblSearch.SeasonType
        ObjSeason = objCommon.SeasonMaster(Trim(StrDeftext))
        If ObjSeason.Ret Then
            txtSeason.Text = Trim(ObjSeason.Season)
            txtSeason.Tag = Val(ObjSeason.SeasonId)
        End If
    End Sub

    ''' <summary>
    ''' Runs only when no costing has been picked yet, that is, when txtCostNo.Tag is zero. A buyer
    ''' must be chosen first. Only approved (AppFlag 'Y') costings of that buyer and the current
    ''' company are offered. On a pick it fills the cost number, rate, garment, season, style,
    ''' division and fabric, and then loads the costing image and process names.
    ''' </summary>
    Private Sub CostingHelp()
        Dim StrWhere As String
        Dim ObjCostType As clsGblSearch.Costtype
        Dim ObjCommon As clsGblSearch
        Dim ObjVal() As Object
        If Val(txtCostNo.Tag) <> 0 Then
        Else
            ObjCommon = New clsGblSearch
            ObjCostType = New clsGblSearch.Costtype
            If Val(txtBuyer.Tag) > 0 Then
                StrWhere = " And Buyerid = " & Val(txtBuyer.Tag)
            Else
                MsgBox("Please Select Buyer", MsgBoxStyle.Information, Me.Text)
                txtBuyer.Focus()
                Exit Sub
            End If
            StrWhere = StrWhere & " And CompanyId=" & Val(gblCompDet.CompanyId)
            StrWhere = StrWhere & " And AppFlag = 'Y'"
            ObjCostType = ObjCommon.preCostingHelp(Trim(txtCostNo.Text), StrWhere, True)
            If ObjCostType.Ret Then
                txtCostNo.Text = Val(ObjCostType.CostsNo)
                txtCostNo.Tag = Val(ObjCostType.CostNo)
                txtCostRate.Text = Val(ObjCostType.CostRate)
                ReDim ObjVal(0)
                ' GetColumnValue returns "Y" in element 0 when a row was found. Elements 1 to 9
                ' hold the selected columns in order, so 1 is OrderType, 2 GarmentId, 3 Garment
                ' and so on up to 9 Division.
                ObjVal = GetColumnValue("Select OrderType,GarmentId,Garment,Season,SeasonId,Orderno as Packing,Fabric,style,Division from PreCosthdr Where CostNo=" & Val(txtCostNo.Tag) & "")
                If ObjVal(0) = "Y" Then
                    ' The costing's OrderType "S" selects the order type Sample (1), anything else Bulk (0).
                    cboOrderType.SelectedIndex = IIf(ObjVal(1) = "S", 1, 0)
                    TxtGarment.Text = ObjVal(3)
                    TxtGarment.Tag = ObjVal(2)
                    txtSeason.Tag = ObjVal(5)
                    txtSeason.Text = ObjVal(4)
                    txtLabel.Text = ObjVal(6)
                    TxtFabric.Text = ObjVal(7)
                    txtstyle.Text = ObjVal(8)
                    ComboBoxDivision.Text = Trim(ObjVal(9))
                End If
                ReDim ObjVal(0)
                ' Replaces the fabric text with the costing's main fabric in its configured group,
                ' formatted as ItemType/Content/GSM, for example "Twill/Cotton/200".
                ObjVal = GetColumnValue("Select RTrim(ItemType)+'/'+RTrim(Content)+'/'+RTrim(Convert(Varchar(10),GSM)) as Fabric from tblpreCostHdr as H,tblpreCostFabricDtl as P,FabricMst as F  where H.CostNo=P.CostNo and MainFabric='Y' and P.FabId=F.Fabid and P.GroupList='Group'+H.CnfGroup  and H.CostNo = " & Val(txtCostNo.Tag) & "")
                If ObjVal(0) = "Y" Then
                    TxtFabric.Text = ObjVal(1)
                End If
                RetriveImageFromCostHdr(Val(ObjCostType.ImageId))
                RetrieveProcessName(txtCostNo.Tag)
                txtSeason.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Replaces dsOrder with a new DataSet built from the service's reply. The reply holds tables
    ''' in pairs: table i holds the data and the first cell of table i+1 holds its name.
    ''' </summary>
    Private Sub RetrieveProcessName(ByVal lngCostNo As Long, Optional ByVal blnNew As Boolean = False)
        Dim objWOGenNo As WovenServ.WovenService

        objWOGenNo = New WovenServ.WovenService

        dsOrder = New DataSet()

        Dim objDs As DataSet
        objDs = New DataSet
        Dim objXmlDoc = New XmlDocument
        Try
            objDs = objWOGenNo.RetrieveProcessName(lngCostNo)
            Dim i As Integer

            ' Steps by two through the pairs. Each data table is renamed and then copied, so
            ' dsOrder gets its own copy of each table. An odd table count or an empty name table
            ' raises an error. That error is shown as a message, and only the tables copied before
            ' it stay in dsOrder.
            For i = 0 To objDs.Tables.Count - 1 Step +2
                objDs.Tables(i).TableName = objDs.Tables(i + 1).Rows(0)(0)
                dsOrder.Tables.Add(objDs.Tables(i).Copy)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)

        End Try


    End Sub
    ''' <summary>
    ''' Puts the costing rate into column 8 of every row whose rate is blank or zero. Rates already
    ''' entered are kept, and nothing happens when the costing rate itself is zero.
    ''' </summary>
    Private Sub LoadCostRate()
        Dim row As Int32
        With fpDetail
            For row = 1 To fpDetail.MaxRows
                .Row = row
                .Col = 8
                If Val(.Text) = 0 Then
                    If Val(txtCostRate.Text) <> 0 Then
                        .Text = Val(txtCostRate.Text)
                    End If
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' An image id of zero means there is no image, so the picture box stays as it is. Otherwise
    ''' the first row's Imagedata bytes become the photo, stretched to fit. The not-found label is
    ''' shown only when no image results.
    ''' </summary>
    Private Function RetriveImageFromCostHdr(ByVal intImageId As Integer)
        If intImageId = 0 Then
            Exit Function
        End If
        Dim ObjImage As WovenServ.WovenService
        Dim objDs As DataSet
        Dim imageData As Byte()
        Dim mStream As System.IO.MemoryStream

        ObjImage = New WovenServ.WovenService
        objDs = New DataSet
        objDs = ObjImage.ImageRetrive(intImageId)
        With objDs
            If .Tables.Count > 0 Then
                If .Tables(0).Rows.Count > 0 Then
                    imageData = objDs.Tables(0).Rows(0).Item("Imagedata")
                    mStream = New System.IO.MemoryStream(imageData)
                    TempImg = Image.FromStream(mStream)
                    pbxPhoto.Image = TempImg
                    pbxPhoto.SizeMode = PictureBoxSizeMode.StretchImage
                    If Not pbxPhoto.Image Is Nothing Then
                        lblnotfound.Visible = False
                    Else
                        lblnotfound.Visible = True
                    End If
                    ' Sets the photo's Tag to 0 once an image has been loaded from the costing.
                    pbxPhoto.Tag = 0
                End If
            End If
        End With
    End Function
    ''' <summary>
    ''' Sample lookup is limited to the chosen buyer and the entered style. Both must be present, or
    ''' the user is sent back to the missing field. The sample's id goes into txtSampleNo.Tag and
    ''' its serial number into the text.
    ''' </summary>
    Sub SampleHelp(ByVal StrDefText As String)
        Dim objcommon As New clsGblSearch
        Dim StrWhere As String
        Dim objsample As clsGblSearch.SampleType
        objsample = New clsGblSearch.SampleType
        If Val(txtBuyer.Tag) <> 0 Then
            StrWhere = StrWhere & " And S.BuyerID=" & Val(txtBuyer.Tag)
        Else
            MsgBox("Please Select The Buyer", MsgBoxStyle.Information, Me.Text)
            txtBuyer.Focus()
            Exit Sub
        End If
        If Len(txtstyle.Text) > 0 Then
            StrWhere = StrWhere & " And S.Style='" & Replace(Trim(txtstyle.Text), "'", "''") & "'"
        Else
            MsgBox("Please Enter The Style", MsgBoxStyle.Information, Me.Text)
            txtstyle.Focus()
            Exit Sub
        End If

        objsample = objcommon.SampleHelp(Trim(StrDefText), StrWhere)
        If objsample.Ret Then
            txtSampleNo.Tag = Val(objsample.SampNo)
            txtSampleNo.Text = Val(objsample.SampSNo)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' CheckNumber decides, from the current text and caret position, whether the typed key is
    ''' rejected.
    ''' </summary>
    Private Sub txtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        e.Handled = CheckNumber(txtQty.Text, 0, e, txtQty.SelectionStart)
    End Sub

    ''' <summary>
    ''' Enter or F2 goes to the first detail cell when a new order is being entered. Otherwise it
    ''' goes to the amend checkbox, if that checkbox is enabled.
    ''' </summary>
    Private Sub txtQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            If OpType = "New" Then
                fpDetail.SetActiveCell(1, 1)
            ElseIf chkAmend.Enabled Then
                chkAmend.Focus()
            End If
        End If
    End Sub

    Private Sub txtQty_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty.LostFocus
        DisposeError()
    End Sub

    Private Sub DtPckDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtPckDate.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then txtLabel.Focus()
    End Sub

    Private Sub DtPckDate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtPckDate.LostFocus
        DisposeError()
    End Sub

    Private Sub DtIPODate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtIPODate.KeyDown
        ' The nested If means Enter moves on only when the packing date is enabled.
        If e.KeyCode = Keys.Enter Then If DtPckDate.Enabled = True Then DtPckDate.Focus()
    End Sub

    Private Sub DtIPODate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtIPODate.LostFocus
        DisposeError()
    End Sub

    ''' <summary>
    ''' Maps function keys to toolbar buttons by index: F1 to 0, F3 to 1, F5 to 5, F6 to 2, F8 to 7,
    ''' F9 to 4 and F10 to 8. It builds a click event and calls the toolbar handler only when the
    ''' button is visible, so a hidden action cannot be started from the keyboard.
    ''' </summary>
    Private Sub frmBuyerOrder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            Dim e1 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible Then tbrGeneral_ButtonClick(sender, e1)
        End If
        If e.KeyCode = Keys.F3 Then
            Dim e2 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible Then tbrGeneral_ButtonClick(sender, e2)
        End If
        If e.KeyCode = Keys.F5 Then
            Dim e3 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible Then tbrGeneral_ButtonClick(sender, e3)
        End If
        If e.KeyCode = Keys.F6 Then
            Dim e4 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible Then tbrGeneral_ButtonClick(sender, e4)
        End If
        If e.KeyCode = Keys.F8 Then
            Dim e5 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible Then tbrGeneral_ButtonClick(sender, e5)
        End If
        If e.KeyCode = Keys.F9 Then
            Dim e6 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible Then tbrGeneral_ButtonClick(sender, e6)
        End If
        If e.KeyCode = Keys.F10 Then
            Dim e7 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible Then tbrGeneral_ButtonClick(sender, e7)
        End If

    End Sub

    Private Sub fpDetail_DblClick(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_DblClickEvent) Handles fpDetail.DblClick
        ' Double-clicks on the header row (row 0) are ignored.
        If fpDetail.ActiveRow = 0 Then
            Exit Sub
        End If
        Select Case fpDetail.ActiveCol
            Case 10, 11
                GridHelp(fpDetail.ActiveRow, fpDetail.ActiveCol)
            Case 8

                ' LockCell gives CellType 5 to the rate column of rows tagged "Yes", so those rows
                ' skip help here. GridHelp has no branch for column 8, so for other rows the call
                ' only runs CellChange.
                If fpDetail.CellType = 5 Then
                    Exit Sub
                End If

                GridHelp(fpDetail.ActiveRow, fpDetail.ActiveCol)
        End Select
    End Sub

    ''' <summary>
    ''' After each key in the detail grid: erasing a lookup column's text also clears its stored id.
    ''' A quantity change refreshes the header total when auto-total is on. A change in column 14
    ''' recomputes the delivery date. CellChange then runs in every case.
    ''' </summary>
    Private Sub fpDetail_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyUpEvent) Handles fpDetail.KeyUpEvent
        With fpDetail
            Dim ShipD As Date
            Select Case .ActiveCol
                Case 5, 11
                    .Row = .ActiveRow
                    .Col = .ActiveCol
                    ' Without this, a cleared country or style cell would keep the id picked
                    ' earlier.
                    If Len(.Text) = 0 Then .CellTag = ""
                Case 6
                    If ChkAuto.Checked Then
                        txtQty.Text = Val(CalCTotQty())
                    End If
                Case 14
                    .Row = .ActiveRow
                    .Col = COLSHIPDATE
                    If IsDate(Trim(.Text)) Then
                        ShipD = Trim(.Text)
                        .Row = .ActiveRow
                        .Col = COLDELDATE
                        ' The delivery date is the ship date minus IntBufferDays. For example, a
                        ' ship date of 20 March with a buffer of 5 gives 15 March. Nothing is
                        ' written when the ship date is not a valid date.
                        .Text = DateAdd(DateInterval.Day, -IntBufferDays, ShipD)
                    End If
            End Select
            CellChange()
        End With
    End Sub


End Class
