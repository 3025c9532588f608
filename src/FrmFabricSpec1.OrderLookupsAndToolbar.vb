' Handles the order and fabric lookups and the toolbar on a fabric specification form. Choosing a
' buyer stores its id in TxtBuyer.Tag, and that id narrows the order (IPO) lookup. A successful
' IPO lookup fills the header, calls RetColorSize to fill the order, size and color lists, and
' then either enables detail entry for a new spec or loads the saved spec into grdFabricDetails.
' The shared Optype field is set by the toolbar handler and must be set before the IPO lookup,
' because it picks both the lookup filter and the branch taken afterwards. Control Tag values hold
' the chosen ids and also act as "already chosen" flags; the KeyUp handlers clear them when a box
' is emptied, and ClearFrm resets all of this state.
Imports Microsoft.Office.Interop
Imports System.Math
Imports ADODB
Imports System.Xml
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class FrmFabricSpec1
    Inherits System.Windows.Forms.Form

    Private Const COLALLOW As Integer = 14
    ''' <summary>
    ''' Grid column whose CellTag on the last row gives lngMaxno after a saved spec is loaded in
    ''' txtIpono_KeyDown.
    ''' </summary>
    Private Const COLREMARKS As Integer = 24

    ''' <summary>
    ''' Lazily builds the shared form instance, and builds it again once the previous one has been
    ''' disposed. m_InitializingDefInstance is True only while the constructor call runs.
    ''' </summary>
    Public Shared Property DefInstance() As FrmFabricSpec1
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New FrmFabricSpec1()
                m_InitializingDefInstance = False
            End If
            ' Assigning to the property name sets the Get result.
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As FrmFabricSpec1)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Private Sub TxtBuyer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBuyer.TextChanged
    End Sub

    ''' <summary>
    ''' A nonzero Tag means a buyer is already chosen, so the lookup is skipped until TxtBuyer_KeyUp
    ''' clears the Tag. Val("") is 0, so a cleared Tag lets the lookup run again. Only Enter or F2
    ''' opens the search. On success the buyer id goes into the Tag and focus moves on to the IPO
    ''' box.
    ''' </summary>
    Private Sub TxtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyDown
        If Val(TxtBuyer.Tag) <> 0 Then Exit Sub
        Dim clsObj As New clsGblSearch
        Dim str As New clsGblSearch.BuyerType
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            str = clsObj.BuyerHelp(Trim(TxtBuyer.Text), True, 0)
            If str.Ret = True Then
                TxtBuyer.Text = Trim(str.Buyer)
                TxtBuyer.Tag = Val(str.BuyerId)
                If txtIpono.Enabled = True Then txtIpono.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking the label acts like pressing F2 in the buyer box.
    ''' </summary>
    Private Sub lblBuyer_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyer.DoubleClick
        Dim evtArgs As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TxtBuyer_KeyDown(sender, evtArgs)
    End Sub

    Private Sub txtIpono_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIpono.KeyDown
        Dim strSqlcmd As String, i As Integer

        ' A positive Tag means an order is already loaded. After a load the box is also made
        ' read-only, so only ClearFrm reopens it.
        If Val(txtIpono.Tag) > 0 Then Exit Sub
        Dim clsObj As New clsGblSearch
        Dim str As New clsGblSearch.IPOsOnly
        ' The wait cursor is set before the key test and is reset at the end of the sub, even for
        ' keys other than Enter or F2.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            ' The filter is seeded with "1=1" so every later clause can start with " and "; the
            ' Len checks are therefore always true. For example, with company 3, buyer 7 and
            ' Optype "New" it becomes " and 1=1 and C.CompanyId=3 and B.Buyerid=7 and
            ' Assorted='Y' and M.S_FabSpec='N' and O.Closed='N'".
            strSqlcmd = "1=1"
            If Val(lblCompany.Tag) > 0 Then strSqlcmd = strSqlcmd + " and C.CompanyId=" & Val(lblCompany.Tag)
            If Val(TxtBuyer.Tag) > 0 Then strSqlcmd = strSqlcmd + " and B.Buyerid=" & Val(TxtBuyer.Tag)
            ' In New mode only assorted orders that have no fabric spec yet (S_FabSpec='N') are
            ' listed. In every other mode only orders that already have one are listed. Closed
            ' orders are always excluded.
            If Optype = "New" Then
                If Len(strSqlcmd) > 0 Then strSqlcmd = strSqlcmd + " and "
                strSqlcmd = strSqlcmd + " Assorted='Y' and M.S_FabSpec='N'"
            Else
                If Len(strSqlcmd) > 0 Then strSqlcmd = strSqlcmd + " and "
                strSqlcmd = strSqlcmd + " Assorted='Y' and M.S_FabSpec='Y'"
            End If
            strSqlcmd += " and O.Closed='N'"
            If Len(strSqlcmd) > 0 Then strSqlcmd = " and " + strSqlcmd
            str = clsObj.IPONOHelpOnly(Trim(txtIpono.Text), strSqlcmd, True, True, True, 0)
            System.Windows.Forms.Application.DoEvents()
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            If str.Ret = True Then
                ' TxtOrderno is emptied here because RetColorSize appends each order number to it.
                With str
                    lblCompany.Text = .Company
                    lblCompany.Tag = .CompanyID
                    TxtBuyer.Text = .Buyer
                    TxtBuyer.Tag = .BuyerId
                    txtGarment.Text = .Garment
                    txtGarment.Tag = .GarmentID
                    txtIpono.Text = .IPONO
                    txtIpono.Tag = .OrderId
                    TxtOrderno.Text = ""
                    txtStyle.Text = .StyleNo
                    txtseason.Text = Trim(.Season)
                    txtseason.Tag = Val(.SeasonID)
                    txtfabric.Text = Trim(.Fabric)
                End With

                dblWoQty = 0
                ' RdoCost.Tag is reset to 0 so the cost option can be set up afresh for this
                ' order.
                RdoCost.Tag = 0 'for defaulting

                ' The lists are loaded by the IPO number, not by the OrderId that was just stored
                ' in the Tag.
                Call RetColorSize(Val(str.IPONO))
                If Optype = "New" Then

                    ' Detail entry is enabled only when the order has at least one color. lngMaxno
                    ' starts at 0 for a new spec.
                    If LstDesign.Items.Count > 0 Then
                        Call Ena_DisDtl(True)
                        If TxtItCode.Enabled = True Then TxtItCode.Focus()
                        lngMaxno = 0
                    End If

                Else
                    ' For Edit and other modes the saved spec is fetched by the IPO number text,
                    ' converted from XML into a DataSet and loaded into the grid. The rest of this
                    ' block runs only if LoadGrid reports success.
                    Dim objser As New WovenServ.WovenService
                    Dim xmlSpecDoc As New XmlDocument
                    xmlSpecDoc.LoadXml(objser.bFabSpecRet(Val(txtIpono.Text)).OuterXml)
                    Dim Ds As New DataSet
                    Ds = cnvtToDs(xmlSpecDoc)
                    If LoadGrid(Ds, grdFabricDetails, "") Then
                        Call Ena_DisHdr(False)
                        Call ToolbarWhenEditOrDelete(tbrGeneral)
                        ' Button 7 is also the F8 target in FrmTrimSpec_KeyDown, and that handler
                        ' checks Visible, so hiding the button also disables F8.
                        tbrGeneral.Buttons(7).Visible = False
                        ' The last grid row's COLREMARKS cell tag supplies lngMaxno for the saved
                        ' spec. Val gives 0 if the tag is empty.
                        grdFabricDetails.Row = grdFabricDetails.MaxRows
                        grdFabricDetails.Col = COLREMARKS
                        lngMaxno = Val(grdFabricDetails.CellTag)
                    End If
                End If
                ' Buyer and IPO stay locked after a successful load until ClearFrm unlocks them.
                TxtBuyer.ReadOnly = True
                txtIpono.ReadOnly = True

                txtCostNo.Text = Val(str.CostSno)
                txtCostNo.Tag = Val(str.CostNo)
                ' The cost option is checked only when the order carries a positive cost id.
                If Val(txtCostNo.Tag) > 0 Then RdoCost.Checked = True
                txtSampleNo.Text = Val(str.SamplesNo)
                txtSampleNo.Tag = Val(str.SampleNo)
            End If
        End If
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblIpono_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblIpono.Click
        Dim evtArgs As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        txtIpono_KeyDown(sender, evtArgs)
    End Sub

    ''' <summary>
    ''' The grid column that is current when this is called is the test column, so the caller must
    ''' set .Col first. Every row with a positive value in that column has all its cells turned into
    ''' grey static text, and column 1 is set to "A". Row and Col are set again for each cell
    ''' because the spread works on the current cell. The grid is blocked around the loop and
    ''' released afterwards.
    ''' </summary>
    Public Sub LockOrdered()
        Dim i As Integer, j As Integer, intCol As Integer
        Call BlockGrid(grdFabricDetails, False)
        With grdFabricDetails
            intCol = .Col
            For i = 1 To .MaxRows
            .Row = i
            .Col = intCol
            If Val(.Text) > 0 Then
                For j = 1 To .MaxCols
                    If j = 1 Then
                        .Row = i
                        .Col = j
                        .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                        .Text = "A"
                        .BackColor = Color.GhostWhite
                    Else
                        .Row = i
                        .Col = j
                        .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                        .BackColor = Color.GhostWhite
                    End If
                Next
            End If
            Next
        End With
        Call BlockGrid(grdFabricDetails, True)
    End Sub

    ''' <summary>
    ''' Returns the form to its empty state. Tags are reset to "" or 0, and both read as 0 through
    ''' Val, so every lookup guard is reopened. CboSource and cmbsuppliedby must each hold at least
    ''' one item for SelectedIndex 0.
    ''' </summary>
    Public Sub ClearFrm()
        RdoCost.Tag = 0
        RdoMaster.Checked = True
        TxtBuyer.Clear()
        TxtBuyer.Tag = ""
        txtAllow.Text = ""
        txtCons.Text = ""
        txtGarment.Text = ""
        txtGarment.Tag = ""
        txtIpono.Text = ""
        txtIpono.Tag = ""
        txtfabric.Text = ""
        txtseason.Text = ""
        TxtItCode.Text = ""
        TxtItCode.Tag = ""
        txtGSM.Text = ""
        txtGSM.Tag = ""
        txtItem.Text = ""
        txtItem.Tag = ""
        txtcolor.Text = ""
        txtcomposition.Text = ""
        txtcomposition.Tag = ""
        txtrate.Text = ""
        txtrate.Tag = ""
        txtcurrency.Text = ""
        txtcurrency.Tag = ""
        TxtOrderno.Text = ""
        TxtOrderno.Tag = ""
        TxtRepeatno.Text = ""
        TxtRepeatno.Tag = ""
        txtStyle.Text = ""
        txtStyle.Tag = ""
        txtSupplier.Text = ""
        txtSupplier.Tag = ""
        TxtTotqty.Text = ""
        txtCostNo.Text = ""
        txtCostNo.Tag = 0
        txtSampleNo.Text = ""
        txtSampleNo.Tag = 0
        LstDesign.Items.Clear()
        LstSize.Items.Clear()
        LstOrderNo.Items.Clear()
        RdoNoOpt.Checked = True
        CboSource.SelectedIndex = 0
        grdFabricDetails.MaxRows = 0
        grdFabricDetails.LeftCol = 1
        TxtBuyer.ReadOnly = False
        txtIpono.ReadOnly = False
        Optype = ""
        ColSizeDs = New DataSet
        DelStr = ""
        dblWoQty = 0
        ChkSameColor.Checked = False
        ChkSameColor.Enabled = False
        DtReqDt.Text = Today
        BlnMstAuto = False
        gblSearhby = ""
        ChkClear.Checked = True
        cmbsuppliedby.SelectedIndex = 0
        rdoStylewise.Checked = True
        ' gblSearhby was emptied above, so SearchBysel is called with an empty selection.
        Call SearchBysel(gblSearhby)
    End Sub

    ''' <summary>
    ''' Init runs before the toolbar is put into its load state.
    ''' </summary>
    Private Sub FrmTrimSpec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Init()
        Call modCommon.ToolbarWhenLoad(tbrGeneral)
        GuIdentity = "T"
        SelectType = ""
    End Sub

    ''' <summary>
    ''' Dispatches on the clicked button's Tag string. Add and Edit set Optype, which later decides
    ''' the IPO filter and branch. Delete and Mode (cancel) both ask for Yes/No confirmation first,
    ''' and a No answer leaves everything unchanged.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                Call modCommon.ToolbarWhenAdd(tbrGeneral)
                Call Init()
                Optype = "New"
                Call Ena_DisHdr(True)
            Case "Edit"
                Optype = "Edit"
                ' In Edit mode the header stays locked and the detail groups and grid are opened
                ' for changes.
                Call GenrForTblr(e, tbrGeneral, Me)
                Call Ena_DisHdr(False)
                Call Ena_DisDtl(True)

                If TxtItCode.Enabled = True Then TxtItCode.Focus()
            Case "Delete"
                If MsgBox("Do You want to Delete?", MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then Exit Sub
                Optype = "Delete"
                Call Delete()
            Case "Exit"
                Me.Close()
            Case "Mode"
                If MsgBox("Do You want to Cancel?", MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then Exit Sub
                Call GenrForTblr(e, tbrGeneral, Me)
                Call Init()
            Case "Save"
                Call Save()
        End Select
    End Sub

    Private Sub Ena_DisHdr(ByVal ena As Boolean)
        GrpHeader.Enabled = ena
    End Sub

    ''' <summary>
    ''' Enabling details also unblocks the grid, because BlockGrid gets the opposite flag; BlockMode
    ''' is then switched off so later cell changes apply to single cells.
    ''' </summary>
    Private Sub Ena_DisDtl(ByVal ena As Boolean)
        GrpItem.Enabled = ena
        GrpOrder.Enabled = ena
        GrpCons.Enabled = ena
        GrpSize.Enabled = ena
        BlockGrid(grdFabricDetails, Not ena)
        If ena = True Then grdFabricDetails.BlockMode = False
    End Sub


    ''' <summary>
    ''' The service is expected to return exactly 14 tables, read as 7 pairs in which each even
    ''' table's first cell names the table that follows it. For example, if table 0 holds
    ''' "OrderList", table 1 is renamed OrderList. The result is kept in the form-level Ds. If the
    ''' count differs, a message is shown and the lists are left unchanged.
    ''' </summary>
    Private Sub RetColorSize(ByVal lngIpono As Long)
        Dim RowCnt As Integer, i As Integer, dblTotQty As Double
        Dim objser As New WovenServ.WovenService
        Dim xmlSpecDoc As New XmlDocument
        xmlSpecDoc.LoadXml(objser.bSpecOrderColorSizeRet(lngIpono, "").OuterXml)
        Ds = New DataSet()
        Ds = cnvtToDs(xmlSpecDoc)
        If Ds.Tables.Count <> 14 Then
            MsgBox("Records not Found", MsgBoxStyle.Information, Text)
            Exit Sub
        End If

        ' Each even-numbered table must have at least one row, because its Rows(0) supplies the
        ' name.
        For i = 0 To Ds.Tables.Count - 1 Step 2
            Ds.Tables(i + 1).TableName = Ds.Tables(i).Rows(0).Item(0).ToString
        Next

        With LstOrderNo
            Dim dr As DataRow
            LstOrderNo.Items.Clear()
            dblTotQty = 0
            ' Each order adds its upper-cased number to the list, with its OrderId as ItemData.
            ' Order numbers A1 and B2 with quantities 100 and 250 give TxtOrderno "A1,B2," and a
            ' total of 350.
            For RowCnt = 0 To Ds.Tables("OrderList").Rows.Count - 1
                dr = Ds.Tables("OrderList").Rows(RowCnt)
                .Items.Add(UCase(Trim(dr("OrderNo"))))
                VB6.SetItemData(LstOrderNo, (.Items.Count - 1), dr("OrderId"))
                dblTotQty = dblTotQty + Val(dr("OrdQty"))
                TxtOrderno.Text &= UCase(Trim(dr("OrderNo"))) & ","
                dr = Nothing
            Next
        End With
        TxtTotqty.Text = dblTotQty
        ' The Tag keeps the same numeric total that is shown in the box.
        TxtTotqty.Tag = dblTotQty
        LstSize.Items.Clear()
        With LstSize
            Dim dr As DataRow

            ' The size and color lists keep the ids as ItemData. Colors are shown as "CODE-NAME"
            ' in upper case.
            For RowCnt = 0 To Ds.Tables("StyleSize").Rows.Count - 1
                dr = Ds.Tables("StyleSize").Rows(RowCnt)
                .Items.Add(UCase(Trim(dr("Sizes"))))
                VB6.SetItemData(LstSize, .Items.Count - 1, dr("SizeId"))
                dr = Nothing
            Next
        End With
        LstDesign.Items.Clear()
        With LstDesign
            Dim dr As DataRow
            For RowCnt = 0 To Ds.Tables("StyleColor").Rows.Count - 1
                dr = Ds.Tables("StyleColor").Rows(RowCnt)
                .Items.Add(UCase(Trim(dr("ColorCode"))) & "-" & UCase(Trim(dr("Color"))))
                VB6.SetItemData(LstDesign, .Items.Count - 1, dr("ColorId"))
                dr = Nothing
            Next
        End With

    End Sub

    ''' <summary>
    ''' Clicking the label acts like pressing F2 in the item code box.
    ''' </summary>
    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click
        Dim evtArgs As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TxtItCode_KeyDown(sender, evtArgs)
    End Sub

    ''' <summary>
    ''' Unlike the buyer and item boxes there is no Tag guard here, so Enter or F2 always calls
    ''' FabricHelp with the trimmed code.
    ''' </summary>
    Private Sub TxtItCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtItCode.KeyDown
        Dim str As String, ds As New DataSet

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Call FabricHelp(Trim(TxtItCode.Text))
        End If
    End Sub

    ''' <summary>
    ''' Maps keys to toolbar buttons: F1 to 0, F3 to 1, F5 to 5, F6 to 2, F8 to 7, F9 to 4 and F2 to
    ''' 8. A button's action runs only if that button is visible. Ctrl+Z runs SearchBysel again, and
    ''' Enter moves to the next control by sending Tab.
    ''' </summary>
    Private Sub FrmTrimSpec_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control And e.KeyCode = Keys.Z Then Call SearchBysel(gblSearhby)
        If e.KeyCode = Keys.F1 Then
            Dim Evt As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then Call tbrGeneral_ButtonClick(sender, Evt)
        End If
        If e.KeyCode = Keys.F3 Then
            Dim Evt As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then Call tbrGeneral_ButtonClick(sender, Evt)

        End If
        If e.KeyCode = Keys.F5 Then
            Dim Evt As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then Call tbrGeneral_ButtonClick(sender, Evt)

        End If
        If e.KeyCode = Keys.F6 Then
            Dim Evt As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible = True Then Call tbrGeneral_ButtonClick(sender, Evt)
        End If
        If e.KeyCode = Keys.F8 Then
            Dim Evt As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible = True Then Call tbrGeneral_ButtonClick(sender, Evt)
        End If
        If e.KeyCode = Keys.F9 Then
            Dim Evt As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible = True Then Call tbrGeneral_ButtonClick(sender, Evt)
        End If
        If e.KeyCode = Keys.F2 Then
            Dim Evt As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible = True Then Call tbrGeneral_ButtonClick(sender, Evt)
        End If
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{tab}")
    End Sub

    ''' <summary>
    ''' Emptying the item code clears every field that was filled from the chosen item, so stale ids
    ''' are not kept.
    ''' </summary>
    Private Sub TxtItCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtItCode.KeyUp
        If Len(Trim(TxtItCode.Text)) = 0 Then
            TxtItCode.Tag = ""
            txtItem.Text = ""
            txtItem.Tag = ""
            txtcomposition.Text = ""
            txtcomposition.Tag = ""
            txtcolor.Text = ""
            txtcolor.Tag = ""
            txtGSM.Text = ""
            txtGSM.Tag = ""
            txtreference.Text = ""
            txtrate.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Clearing the Tag lets TxtBuyer_KeyDown run the lookup again.
    ''' </summary>
    Private Sub TxtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyUp
        If Len(Trim(TxtBuyer.Text)) = 0 Then TxtBuyer.Tag = ""
    End Sub

    ''' <summary>
    ''' The text is not trimmed here, unlike TxtBuyer_KeyUp, so a box holding only spaces keeps its
    ''' Tag.
    ''' </summary>
    Private Sub txtIpono_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIpono.KeyUp
        If Len(txtIpono.Text) = 0 Then txtIpono.Tag = ""
    End Sub

    ''' <summary>
    ''' A positive Tag blocks the lookup until txtItem_KeyUp clears it. Unlike the other lookups,
    ''' this one uses the form-level clsObj, and it copies the results without checking a Ret flag.
    ''' txtUOMRate receives UOMCode and txtUOMQTY receives RateUOMCode.
    ''' </summary>
    Private Sub txtItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItem.KeyDown
        If Val(txtItem.Tag) > 0 Then Exit Sub
        Dim CIT As New clsGblSearch.ItemCodeType
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            CIT = clsObj.ItemCodeRet(Trim(txtItem.Text), "", True, 1, "O")
            txtItem.Text = Trim(CIT.Fabric)
            txtItem.Tag = Val(CIT.FabId)
            TxtItCode.Text = Trim(CIT.ItemCode)
            txtGSM.Text = Trim(CIT.GSM)
            txtUOMRate.Text = CIT.UOMCode
            txtUOMRate.Tag = Val(CIT.UOMID)
            txtUOMQTY.Text = CIT.RateUOMCode
            txtUOMQTY.Tag = Val(CIT.RateUOMId)
            txtcomposition.Text = CIT.Composition
            CIT = Nothing
        End If

    End Sub

    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click
        Dim evtArgs As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        txtItem_KeyDown(sender, evtArgs)
    End Sub

    ''' <summary>
    ''' Emptying the item name clears the item code, rate, currency, color, composition and GSM
    ''' fields along with it.
    ''' </summary>
    Private Sub txtItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItem.KeyUp
        If Len(Trim(txtItem.Text)) = 0 Then
            txtItem.Tag = ""
            txtrate.Tag = ""
            txtcurrency.Tag = ""
            txtcurrency.Text = ""
            txtcolor.Text = ""
            txtcolor.Tag = ""
            TxtItCode.Text = ""
            TxtItCode.Tag = ""
            txtcomposition.Text = ""
            txtcomposition.Tag = ""
            txtGSM.Text = ""
            txtGSM.Tag = ""
            txtrate.Text = ""
            txtrate.Tag = ""
        End If
    End Sub
End Class
