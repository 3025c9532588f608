' Drives the header and fabric-lookup part of a fabric specification entry form. The header
' (buyer, IPO number) is filled first, and choosing an order through OrderIdHelp copies order,
' garment and buyer data into the form and loads its colors and sizes. For a new entry it also
' locks the header and unlocks the detail fields. Each lookup (buyer, order, fabric code, quality,
' content, weave) puts display text in a control's Text and a numeric id in its Tag, and the KeyUp
' handlers drop the Tag when the text is emptied. OpType, set by the toolbar, decides which orders
' the order lookup offers and what follows a selection.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports System.Data
Partial Public Class frmFabSpec
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the form to its idle state: detail locked, header open, company reset to the global
    ''' company, and OpType empty. With OpType empty, VendorHelp does nothing and OrderIdHelp offers
    ''' orders that already have a spec, then loads them through RetrieveEdit. Called on load, by
    ''' the Mode button and when the entry period has expired.
    ''' </summary>
    Private Sub Init()
        ClearText()
        Ena_Det(False)
        Ena_Head(True)
        txtCompany.Text = gblCompDet.Company
        txtCompany.Tag = gblCompDet.CompanyId
        ToolbarWhenLoad(tbrGeneral)
        ' Selecting index 0 replaces the "Meters" text that ClearText put in this box with the
        ' list's first entry.
        cboUnit.SelectedIndex = 0
        OpType = ""
    End Sub

    ''' <summary>
    ''' Switches the detail controls and their lookup labels on or off as one group.
    ''' </summary>
    Private Sub Ena_Det(ByVal Ena As Boolean)
        txtFabCode.Enabled = Ena
        txtQuality.Enabled = Ena
        txtContent.Enabled = Ena
        txtWeave.Enabled = Ena
        txtCounts.Enabled = Ena
        txtWidth.Enabled = Ena
        txtDesign.Enabled = Ena
        txtReference.Enabled = Ena
        cboWidthUnit.Enabled = Ena
        txtCons.Enabled = Ena
        txtPosition.Enabled = Ena
        lstColors.Enabled = Ena
        cboSpecType.Enabled = Ena
        chkProcess.Enabled = Ena
        chkEmb.Enabled = Ena
        chkPrint.Enabled = Ena
        chkBleach.Enabled = Ena
        ' The process, embroidery, print and bleach text boxes are disabled whatever Ena is, so
        ' passing True does not open them.
        txtProcessText.Enabled = False
        txtEmbText.Enabled = False
        txtPrintText.Enabled = False
        txtBleachText.Enabled = False
        txtNominated.Enabled = Ena
        txtRemarks.Enabled = Ena
        cboSource.Enabled = Ena
        cboUnit.Enabled = Ena
        ChkCreateItem.Enabled = Ena
        chkSameColor.Enabled = Ena
        btnInsert.Enabled = Ena
        grdDetails.Enabled = Ena
        lblItemCode.Enabled = Ena
        lblQuality.Enabled = Ena
        lblContent.Enabled = Ena
        lblWeave.Enabled = Ena
        lblCount.Enabled = Ena
        Label23.Enabled = Ena
        lblPos.Enabled = Ena
        txtAllow.Enabled = Ena
        lblReference.Enabled = Ena
        DtReqDt.Enabled = Ena
    End Sub

    ''' <summary>
    ''' Only buyer and IPO number count as header input; company is never switched here.
    ''' </summary>
    Private Sub Ena_Head(ByVal Ena As Boolean)
        txtBuyer.Enabled = Ena
        txtIpoNo.Enabled = Ena
    End Sub

    ''' <summary>
    ''' Empties every entry field and its id Tag and resets lists, checkboxes, grid and order state
    ''' so that nothing from the previous order stays behind.
    ''' </summary>
    Private Sub ClearText()

        txtBuyer.Text = ""
        txtBuyer.Tag = ""
        txtIpoNo.Text = ""
        txtOrderNo.Text = ""
        txtOrderNo.Tag = ""
        txtStyle.Text = ""
        txtOrderNo.Tag = ""
        txtGarment.Text = ""
        txtGarment.Tag = ""
        txtArtNo.Text = ""
        txtFabCode.Text = ""
        txtFabCode.Tag = ""
        txtQuality.Text = ""
        txtQuality.Tag = ""
        txtContent.Text = ""
        txtContent.Tag = ""
        txtWeave.Text = ""
        txtWeave.Tag = ""
        txtCounts.Text = ""
        txtCounts.Tag = ""
        txtWidth.Text = ""
        txtDesign.Text = ""
        txtReference.Text = ""
        txtCons.Text = ""
        ' Setting SelectedIndex to 0 throws on an empty ComboBox, so cboSpecType and cboSource
        ' must already hold items when this runs.
        cboSpecType.SelectedIndex = 0
        txtPosition.Text = "All Position"
        lstColors.Items.Clear()
        lstSize.Items.Clear()
        chkProcess.Checked = False
        chkEmb.Checked = False
        chkPrint.Checked = False
        chkBleach.Checked = False

        txtProcessText.Text = ""
        txtEmbText.Text = ""
        txtPrintText.Text = ""
        txtBleachText.Text = ""

        txtNominated.Text = ""
        txtNominated.Tag = ""
        cboUnit.Text = "Meters"
        cboSource.SelectedIndex = 0
        txtRemarks.Text = ""

        txtAllow.Text = ""
        txtQty.Text = ""
        txtRepeat.Text = ""
        txtRepeat.Tag = ""
        chkRep.Checked = False
        chkSameColor.Checked = False
        grdDetails.MaxRows = 0

        ' Resetting the work-order quantity keeps the Delete check from using the previous order's
        ' value.
        dblWoQty = 0
        DtReqDt.Text = Today
        OptOthers.Checked = True
    End Sub

    Private Sub frmFabSpec_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Show()
        Init()
    End Sub

    ''' <summary>
    ''' Sets the grid's header row (row 0) to bold for columns 0 through MaxCols inclusive, so the
    ''' row-header column is included.
    ''' </summary>
    Private Sub GridHeadFontBold()
        With grdDetails
            .Row = 0
            Dim i As Short
            For i = 0 To .MaxCols
                .Col = i
                .FontBold = True
            Next i
        End With
    End Sub

    ''' <summary>
    ''' Runs only while an operation is active. The lookup is limited to accounts whose AccType is
    ''' 'F', and the chosen account's name and id go into txtNominated.
    ''' </summary>
    Private Sub VendorHelp()
        If OpType = "" Then Return
        Dim SqlStr As String
        Dim Ret As clsGblSearch.GenMasterType
        Dim obj As New clsGblSearch
        Ret = New clsGblSearch.GenMasterType

        SqlStr += " And AccType in ('F')"

        Ret = obj.GeneralMaster(SqlStr, "Vendor Help", Trim(txtNominated.Text))
        If Ret.Ret <> True Then Return

        txtNominated.Text = Trim(Ret.AccName)
        txtNominated.Tag = Val(Ret.AccId)
    End Sub
    ''' <summary>
    ''' Does nothing once a buyer id sits in the Tag. The user must first empty the text (KeyUp) or
    ''' click the label to clear it. The buyer's short code is kept in lblBuyer.Tag.
    ''' </summary>
    Private Sub BuyerHelp()

        If Val(txtBuyer.Tag) <> 0 Then Return

        Dim obj As New clsGblSearch
        Dim Ret As clsGblSearch.BuyerType

        Ret = obj.BuyerHelp(Trim(txtBuyer.Text), True, 0)

        If Ret.Ret = True Then

            txtBuyer.Text = Trim(Ret.Buyer)
            txtBuyer.Tag = Val(Ret.BuyerId)
            lblBuyer.Tag = Trim(Ret.ShCode)
            If txtIpoNo.Enabled = True Then txtIpoNo.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Builds an extra search condition from company, buyer, assorted flag and spec status. For
    ''' example, company 3, buyer 12 and OpType "New" give " And CompanyID=3 And BuyerID=12 And
    ''' Assorted = 'Y' And FabSpec = 'N'". New entries thus see only orders without a spec, and
    ''' every other mode sees only orders that have one.
    ''' </summary>
    Private Sub OrderIdHelp()
        Dim SqlStr As String
        Dim IpoType As clsGblSearch.IPONO
        Dim lngMargin As Long
        Dim Msgstr As String

        ' An order already chosen blocks a second lookup until the IPO box is emptied.
        If Val(txtOrderNo.Tag) <> 0 Then Return
        Dim obj As New clsGblSearch
        IpoType = New clsGblSearch.IPONO

        SqlStr = ""
        If Val(txtCompany.Tag) <> 0 Then SqlStr = " And CompanyID=" & Val(txtCompany.Tag)
        If Val(txtBuyer.Tag) <> 0 Then SqlStr = SqlStr & " And BuyerID=" & Val(txtBuyer.Tag)
        SqlStr = SqlStr & " And Assorted = 'Y'"
        If OpType = "New" Then
            SqlStr = SqlStr & " And FabSpec = 'N'"
        Else
            SqlStr = SqlStr & " And FabSpec = 'Y'"
        End If

        IpoType = obj.IPOHelp(Trim(txtIpoNo.Text), SqlStr, True, True, True, 1)
        If IpoType.Ret = True Then
            txtIpoNo.Text = Val(IpoType.Ipono)
            txtCompany.Text = Trim(IpoType.Company)
            txtCompany.Tag = Trim(IpoType.CompanyID)
            txtOrderNo.Text = Trim(IpoType.OrderNo)
            txtOrderNo.Tag = Val(IpoType.Orderid)
            txtGarment.Text = Trim(IpoType.Garment)
            txtGarment.Tag = Val(IpoType.GarmentId)
            txtArtNo.Text = Trim(IpoType.Article)
            txtStyle.Text = Trim(IpoType.Style)
            txtBuyer.Text = Trim(IpoType.Buyer)
            txtBuyer.Tag = Val(IpoType.BuyerID)
            txtArtNo.Tag = Trim(IpoType.GarmentType)
            txtQty.Text = Val(IpoType.Qty)
            ' The work-order quantity is kept so the Delete button can refuse orders that already
            ' have a work order.
            dblWoQty = IpoType.WoQty

            ' Colors and sizes of the order are loaded, and every entry in both lists starts
            ' selected.
            Call RetrieveForColorSizeDet(Val(txtOrderNo.Tag))
            Call SelectAll(lstColors, True)
            Call SelectAll(lstSize, True)

            ' A new entry starts with an empty grid and fresh dataset columns, and then locks the
            ' header so the order cannot change under the detail being entered.
            If OpType = "New" Then
                grdDetails.MaxRows = 0
                AddColumnsToDs()
                Ena_Head(False)
                Ena_Det(True)
                ' The entry-period check is skipped for any user whose name contains
                ' "administrator" in any letter case, because LCase is applied before InStr.
                If InStr(LCase(gblUserName), "administrator") = 0 Then
                    ' FabLockDays is read for the order's company when one is known, otherwise for
                    ' the global company. A value of zero or less turns the check off.
                    lngMargin = Trim(gblParameterValue("FabLockDays", IIf(Val(txtCompany.Tag) > 0, Val(txtCompany.Tag), Val(gblCompDet.CompanyId))))
                    If lngMargin > 0 Then
                        ' The date "01/01/1900" is treated as "no lock date set", so such orders
                        ' are never blocked.
                        If IpoType.FLockDt <> "01/01/1900" Then
                            ' DateDiff counts days from the lock date to gDate. With a lock date
                            ' of the 10th and gDate of the 12th the result is 2, so entry is
                            ' refused. On the lock date itself the result is 0, so entry is still
                            ' allowed.
                            If DateDiff(DateInterval.Day, CDate(IpoType.FLockDt), CDate(gDate)) > 0 Then
                                Msgstr = "Sorry  " & gblUserName & " , this Specification Entry Period is Expired, Pls Contact Administrator" & vbCrLf & vbCrLf
                                Msgstr = Msgstr & "Order Recd Date           : " & Trim(IpoType.IPODt) & vbCrLf & vbCrLf
                                Msgstr = Msgstr & "Due Date For Spec Entry : " & Trim(IpoType.FLockDt) & vbCrLf & vbCrLf
                                Msgstr = Msgstr & "Today is                         : " & Trim(gDate) & vbCrLf & vbCrLf
                                MsgBox(Msgstr, MsgBoxStyle.Information, Text & " -  Entry Period Expired")
                                ' Init locks the detail again, and after that only the fabric code
                                ' box is re-enabled.
                                Init()
                                txtFabCode.Enabled = True
                            End If
                        End If
                    End If
                Else
                    txtFabCode.Focus()
                End If
            Else
                ' Outside New mode the existing specification of the order is loaded for viewing
                ' or editing.
                RetrieveEdit(Val(txtOrderNo.Tag))
                txtCompany.Focus()
            End If
        Else
            txtIpoNo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Emptying the text drops the buyer id, so the next Enter or F2 searches again instead of
    ''' being ignored.
    ''' </summary>
    Private Sub txtBuyer_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyUp
        If Len(Trim(txtBuyer.Text)) = 0 Then txtBuyer.Tag = ""

    End Sub

    Private Sub txtBuyer_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Or eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then
            Call BuyerHelp()
        End If
    End Sub
    ''' <summary>
    ''' The label works as a toggle: it clears a chosen buyer, and when no buyer is chosen it opens
    ''' the lookup.
    ''' </summary>
    Private Sub lblBuyer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblBuyer.Click
        If Val(txtBuyer.Tag) <> 0 Then
            txtBuyer.Text = ""
            txtBuyer.Tag = ""
        Else
            Call BuyerHelp()
        End If

    End Sub

    ''' <summary>
    ''' Focused lookup boxes get a highlight background. LostFocus restores white and calls
    ''' DisposeError.
    ''' </summary>
    Private Sub txtBuyer_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBuyer.GotFocus
        txtBuyer.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtBuyer_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBuyer.LostFocus
        txtBuyer.BackColor = System.Drawing.Color.White
        Call DisposeError()
    End Sub
    ''' <summary>
    ''' Emptying the IPO number also clears the order, article, style and garment fields. Clearing
    ''' txtOrderNo.Tag lets both this box's Enter/F2 and OrderIdHelp search again.
    ''' </summary>
    Private Sub txtIpoNo_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtIpoNo.KeyUp
        If Len(Trim(txtIpoNo.Text)) = 0 Then
            txtIpoNo.Text = ""
            txtIpoNo.Tag = ""
            txtOrderNo.Text = ""
            txtOrderNo.Tag = ""
            txtArtNo.Text = ""
            txtStyle.Text = ""
            txtGarment.Text = ""
            txtGarment.Tag = ""
        End If
    End Sub

    Private Sub txtIpoNo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtIpoNo.KeyDown
        ' Enter and F2 are ignored while an order id is present. The label click still calls
        ' OrderIdHelp, which then returns at once for the same reason.
        If Len(Trim(txtOrderNo.Tag)) <> 0 Then Exit Sub
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Or eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then
            Call OrderIdHelp()
        End If
    End Sub

    Private Sub lblIpoNo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblIpoNo.Click
        OrderIdHelp()
    End Sub

    Private Sub txtIpoNo_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIpoNo.GotFocus
        txtIpoNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtIpoNo_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIpoNo.LostFocus
        txtIpoNo.BackColor = System.Drawing.Color.White
        Call DisposeError()
    End Sub
    ''' <summary>
    ''' Toolbar actions are chosen by the button's Tag string, and each one sets OpType before the
    ''' lookups run.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Dim Button As System.Windows.Forms.ToolBarButton = eventArgs.Button
        Select Case Button.Tag
            ' The company is restored because a previous order lookup may have replaced it with
            ' that order's company, and ClearText does not touch it.
            Case "Add"
                ClearText()
                OpType = "New"
                txtCompany.Text = gblCompDet.Company
                txtCompany.Tag = gblCompDet.CompanyId
                txtIpoNo.Focus()
                OptOthers.Checked = True
                ToolbarWhenAdd(tbrGeneral)
            ' Edit fetches nothing here. It works on the order already loaded by an idle-mode
            ' order lookup, which ran RetrieveEdit.
            Case "Edit"
                OpType = "Edit"
                Ena_Head(False)
                Ena_Det(True)
                txtFabCode.Focus()
                ToolbarWhenAdd(tbrGeneral)

            Case "Delete"
                ' Deletion is refused once the loaded order has any work-order quantity.
                If dblWoQty > 0 Then
                    MsgBox("Work Order has been raised, Cannot be Deleted", MsgBoxStyle.Information, Me.Text)
                    Return
                End If
                OpType = "Delete"
                If MsgBox("Do U Want Delete? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Return
                Delete()
            Case "Exit" : Me.Close()
            Case "Save" : Save()
            ' Discards the current entry after confirmation and returns to the idle state.
            Case "Mode"
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Call Init()
                txtBuyer.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Passes the order id and the garment type that OrderIdHelp stored in txtArtNo.Tag to the
    ''' woven service.
    ''' </summary>
    Private Sub LoadColorSizeProcess(ByVal lngOrderId As Long)
        Dim objWS As New WovenServ.WovenService
        objWS.ToGetColorSizeDet(lngOrderId, Trim(txtArtNo.Tag))
    End Sub

    Private Sub txtFabCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtFabCode.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Or eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then
            Call ItemCodeHelp()
        End If
    End Sub

    ''' <summary>
    ''' An emptied fabric code loses its id so the next lookup starts fresh.
    ''' </summary>
    Private Sub txtFabCode_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtFabCode.KeyUp
        If Len(txtFabCode.Text) = 0 Then txtFabCode.Tag = ""
    End Sub

    Private Sub txtFabCode_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFabCode.GotFocus
        txtFabCode.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtFabCode_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFabCode.LostFocus
        txtFabCode.BackColor = System.Drawing.Color.White
        Call DisposeError()
    End Sub

    Private Sub lblItemCode_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblItemCode.Click
        Call ItemCodeHelp()
    End Sub

    Private Sub CostItemCode()

    End Sub
    Private Sub SampItemCode()

    End Sub

    ''' <summary>
    ''' Fills the fabric fields in two stages. First a search lookup runs, narrowed by any quality,
    ''' content, weave and count already chosen and by the scope option. Then the full fabric master
    ''' record for the chosen FabId comes from the woven service, and its first row overwrites code,
    ''' reference, weave, width and color.
    ''' </summary>
    Private Sub ItemCodeHelp()
        Dim SqlStr As String
        Dim ItemType As clsGblSearch.FabItemType
        Dim obj As New clsGblSearch
        Dim WS As New Target.WovenServ.WovenService
        Dim rowFM As DataRow
        Dim strFilePath As String

        Dim strMstFabric As String
        Dim errmsg As Exception
        Dim txmlAll As New Xml.XmlDocument
        Dim strScope As String
        Dim ds As New DataSet

        ' For example, quality id 5, weave id 7, Costing selected and order 40 give " And TypeID=
        ' 5 And WeavenID = 7 and O.OrderID= 40" with scope "C". Others adds no order condition and
        ' sends "O".
        If Val(txtQuality.Tag) <> 0 Then SqlStr = SqlStr & " And TypeID= " & Val(txtQuality.Tag)
        If Val(txtContent.Tag) <> 0 Then SqlStr = SqlStr & " And ContentID=" & Val(txtContent.Tag)
        If Val(txtWeave.Tag) <> 0 Then SqlStr = SqlStr & " And WeavenID = " & Val(txtWeave.Tag)
        If Val(txtCounts.Tag) <> 0 Then SqlStr = SqlStr & " And CountID=" & Val(txtCounts.Tag)
        If OptCosting.Checked = True Then
            SqlStr = SqlStr & " and O.OrderID= " & Val(txtOrderNo.Tag)
            strScope = "C"
        ElseIf OptSample.Checked = True Then
            SqlStr = SqlStr & " and O.OrderID=" & Val(txtOrderNo.Tag)
            strScope = "S"
        ElseIf OptOthers.Checked = True Then
            strScope = "O"
        End If
        ItemType = obj.FabITemCode(Trim(txtFabCode.Text), SqlStr, True, 0, Trim(strScope))

        If ItemType.Ret = True Then
            txtFabCode.Text = Trim(ItemType.ItemCode)
            txtFabCode.Tag = Val(ItemType.FabId)
            txtQuality.Text = Trim(ItemType.FabType)
            txtQuality.Tag = Val(ItemType.FabTypeID)
            txtContent.Text = Trim(ItemType.Content)
            txtContent.Tag = Val(ItemType.ContentId)
            txtCounts.Text = Trim(ItemType.CntCns)
            txtCounts.Tag = Val(ItemType.CountId)
            txtDesign.Text = Trim(ItemType.Color)
            cboWidthUnit.Text = Trim(ItemType.WidthUnit)

        Else
            ' A cancelled lookup leaves every fabric field as it was and skips the service call.
            Exit Sub
        End If


        obj = Nothing
        ItemType = Nothing

        ' The wait cursor covers the service call and the DataSet build, and it is reset on both
        ' the error path and the normal path.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' If the service fails, the message is shown and the method stops, leaving the values
            ' from the first stage in place.
            strMstFabric = WS.FabricMstRet(Val(txtFabCode.Tag)).OuterXml()
        Catch errmsg
            Me.Cursor = Cursors.Default
            MsgBox(errmsg.Message, MsgBoxStyle.Critical, Text)
            Exit Sub
        End Try
        ' GetDataSet turns the returned XML into a DataSet, using a file name made by
        ' CreateFileName.
        strFilePath = CreateFileName("FabricMstRet")
        ds = GetDataSet(strMstFabric, strFilePath)
        Me.Cursor = Cursors.Default

        ' When the DataSet has no tables, the first-stage values stand and focus still moves on to
        ' consumption.
        If ds.Tables.Count <> 0 Then
            With ds.Tables(0)

                If .Rows.Count = 0 Then
                    MsgBox("Fabric Details Not Found", MsgBoxStyle.Critical, Text)
                    txtFabCode.Focus()
                    Exit Sub

                End If

                rowFM = .Rows(0)

                ' CStr throws on a DBNull column, so ItemCode, Reference, ItemType, Width and
                ' Color must hold values in the returned row.
                txtFabCode.Text = Trim(CStr(rowFM("ItemCode")))
                txtFabCode.Tag = Val(rowFM("FabID"))
                txtReference.Text = Trim(CStr(rowFM("Reference")))
                txtWeave.Text = Trim(CStr(rowFM("ItemType")))
                txtWeave.Tag = Val(rowFM("WeavenID"))
                txtWidth.Text = Trim(CStr(rowFM("Width")))
                txtDesign.Text = Trim(CStr(rowFM("Color")))


                rowFM = Nothing

            End With
        End If
        If txtCons.Enabled = True Then txtCons.Focus()

    End Sub

    Private Sub lblContent_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblContent.Click
        ContentHelp()
    End Sub

    ''' <summary>
    ''' Searches the content master with type "F". Focus then moves to weave only when that box is
    ''' not ReadOnly.
    ''' </summary>
    Private Sub ContentHelp()
        Dim obj As New clsGblSearch
        Dim ret As clsGblSearch.ContentType

        ret = New clsGblSearch.ContentType()

        ret = obj.ContentMaster(Trim(txtContent.Text), True, "F", True)

        If ret.Ret = True Then
            txtContent.Text = Trim(ret.Content)
            txtContent.Tag = Val(ret.ContentId)
            If txtWeave.ReadOnly = False Then txtWeave.Focus()
        End If
    End Sub

    Private Sub txtContent_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtContent.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Or eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then
            ContentHelp()
        End If
    End Sub

    Private Sub txtContent_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtContent.KeyUp
        If Len(txtContent.Text) = 0 Then txtContent.Tag = ""
    End Sub

    Private Sub txtContent_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtContent.GotFocus
        txtContent.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtContent_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtContent.LostFocus
        txtContent.BackColor = System.Drawing.Color.White
        Call DisposeError()
    End Sub

    Private Sub txtQuality_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtQuality.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Or eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then
            QualityHelp()
        End If

    End Sub

    Private Sub txtQuality_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtQuality.KeyUp
        If Len(txtQuality.Text) = 0 Then txtQuality.Tag = ""
    End Sub

    Private Sub txtQuality_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtQuality.LostFocus
        txtQuality.BackColor = System.Drawing.Color.White
        Call DisposeError()
    End Sub

    Private Sub txtQuality_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtQuality.GotFocus
        txtQuality.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub lblQuality_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblQuality.Click
        Call QualityHelp()
    End Sub

    ''' <summary>
    ''' Searches the item type master with type "F" for quality. The chosen TypeId becomes the
    ''' TypeID filter that ItemCodeHelp uses.
    ''' </summary>
    Private Sub QualityHelp()
        Dim obj As New clsGblSearch
        Dim ret As clsGblSearch.ItemType

        ret = New clsGblSearch.ItemType()
        ret = obj.ItemTypeMaster(Trim(txtQuality.Text), True, "F", True)

        If ret.Ret = True Then
            txtQuality.Text = Trim(ret.ItemType)
            txtQuality.Tag = Val(ret.TypeId)
            If txtContent.ReadOnly = False Then txtContent.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Uses the same item type master as QualityHelp but with type "W". The id stored here is sent
    ''' as WeavenID by ItemCodeHelp.
    ''' </summary>
    Private Sub WeavenHelp()
        Dim obj As New clsGblSearch
        Dim ret As clsGblSearch.ItemType
        ret = New clsGblSearch.ItemType
        ret = obj.ItemTypeMaster(Trim(txtWeave.Text), True, "W", True)
        If ret.Ret = True Then
            txtWeave.Text = Trim(ret.ItemType)
            txtWeave.Tag = Val(ret.TypeId)
            If txtCounts.ReadOnly = False Then txtCounts.Focus()
        End If
    End Sub

    Private Sub txtWeave_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtWeave.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Or eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then Call WeavenHelp()
    End Sub

    Private Sub lblWeave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblWeave.Click
        WeavenHelp()
    End Sub

    ''' <summary>
    ''' An emptied weave box loses its id, so ItemCodeHelp stops filtering on it.
    ''' </summary>
    Private Sub txtWeave_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtWeave.KeyUp
        If Len(txtWeave.Text) = 0 Then txtWeave.Tag = ""
    End Sub

    Private Sub txtWeave_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWeave.GotFocus
        txtWeave.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

End Class
