' Drives the order-lookup half of the trim specification screen. Picking a buyer and then an order
' stores their ids in control Tags, and those Tags feed the filters and service calls that follow.
' In New mode the order's sizes and colours are loaded and detail entry is opened. An expiry lock
' date may be enforced. In other modes the saved rows come back from the web service into the
' grid, and ordered or required rows are locked there. Toolbar clicks, function keys and label
' clicks all funnel into a few handlers, and those handlers share form state such as Optype,
' BlnMstAuto, dblWoQty and lngMaxno.
Imports System.Data.OleDb
Imports System.Xml
Imports Excel = Microsoft.Office.Interop.Excel
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports Target.WovenServ
Partial Public Class FrmUnitConversion

    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Lazily builds a single cached form and rebuilds it after disposal, so a closed form is
    ''' replaced on the next Get. The initialising flag is true only while the constructor runs.
    ''' </summary>
    Public Shared Property DefInstance() As FrmTrimSpec
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New FrmTrimSpec()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As FrmTrimSpec)
            ' Assigning Nothing here makes the next Get construct a fresh instance.
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region
    

    Private Sub TxtBuyer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBuyer.TextChanged

    End Sub

    Private Sub TxtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyDown
        ' Once a buyer is picked its id sits in the Tag, and Val of a non-zero id is treated as
        ' True, so no further lookup opens. An empty Tag gives Val 0, so the lookup runs;
        ' TxtBuyer_KeyUp empties the Tag when the text is cleared.
        If Val(TxtBuyer.Tag) Then Exit Sub

        Dim TYP As New clsGblSearch
        Dim RetStr As New clsGblSearch.BuyerType
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            ' Only Enter or F2 opens the buyer help, seeded with the trimmed text typed so far.
            RetStr = TYP.BuyerHelp(Trim(TxtBuyer.Text), True, 0)
            If RetStr.Ret = True Then
                TxtBuyer.Text = Trim(RetStr.Buyer)
                ' The Tag carries the buyer id that txtIpono_KeyDown adds to its order filter.
                TxtBuyer.Tag = Val(RetStr.BuyerId)
                If txtIpono.Enabled = True Then txtIpono.Focus()
            End If
        End If
    End Sub

    Private Sub lblBuyer_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBuyer.DoubleClick
        ' Fakes an F2 press so a double-click runs the same buyer lookup as the keyboard.
        Dim eventArg As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Call TxtBuyer_KeyDown(sender, eventArg)
    End Sub

    Private Sub txtIpono_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIpono.KeyDown
        ' An order already chosen blocks a new lookup. txtIpono_KeyUp or ClearFrm must empty the
        ' Tag first.
        If Val(txtIpono.Tag) > 0 Then Exit Sub
        Dim Typ As New clsGblSearch
        Dim TmpStr As String
        Dim Configval As Long
        Dim ShortMsg As String
        Dim ToolbarButtonClickEventArgs As System.Windows.Forms.ToolBarButtonClickEventArgs
        ' The wait cursor is set before the key test, so every key press passes through it; it is
        ' restored at the end of the handler.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            ' For company 3, buyer 7 and Optype New, the filter becomes " and 1=1 and CompanyId=3
            ' and Buyerid=7 and  Assorted='Y' and TrimSpec='N' and Closed='N'". The seed 1=1 means
            ' the Len tests below are always true.
            TmpStr = "1=1"
            If Val(lblCompany.Tag) > 0 Then TmpStr = TmpStr & " and CompanyId=" & Val(lblCompany.Tag)
            If Val(TxtBuyer.Tag) > 0 Then TmpStr = TmpStr & " and Buyerid=" & Val(TxtBuyer.Tag)
            ' New lists only open orders without a spec (TrimSpec='N'). Edit, Delete or a cleared
            ' Optype list orders that already have one.
            If Optype = "New" Then
                If Len(TmpStr) > 0 Then TmpStr = TmpStr & " and "
                TmpStr = TmpStr & " Assorted='Y' and TrimSpec='N'"
            Else
                If Len(TmpStr) > 0 Then TmpStr = TmpStr & " and "
                TmpStr = TmpStr & " Assorted='Y' and TrimSpec='Y'"
            End If
            TmpStr = TmpStr & " and Closed='N'"
            ' The leading " and " makes the whole string a continuation of a condition rather than
            ' a standalone one.
            If Len(TmpStr) > 0 Then TmpStr = " and " & TmpStr
            Dim DsetIpo As New clsGblSearch.IPONO
            DsetIpo = Typ.IPOHelp(Trim(txtIpono.Text), TmpStr, True, True, True, 1)
            ' The help dialog may have reset the cursor, so pending messages are pumped and the
            ' wait cursor is set again.
            Application.DoEvents()
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' Nothing on the form changes unless the help reports a selection.
            If DsetIpo.Ret = True Then
                lblCompany.Text = DsetIpo.Company
                lblCompany.Tag = DsetIpo.CompanyID
                TxtBuyer.Text = DsetIpo.Buyer
                TxtBuyer.Tag = DsetIpo.BuyerID
                txtGarment.Text = DsetIpo.Garment
                txtGarment.Tag = DsetIpo.GarmentId
                txtIpono.Text = DsetIpo.Ipono
                ' The order id kept in this Tag is what the grid load, GetColorSize and the Delete
                ' button later read.
                txtIpono.Tag = DsetIpo.Orderid
                TxtOrderno.Text = DsetIpo.OrderNo
                txtStyle.Text = DsetIpo.Style & "/" & DsetIpo.Article
                ' A positive work-order quantity later makes the Delete button refuse.
                dblWoQty = DsetIpo.WoQty
                RdoCost.Tag = Val(DsetIpo.CostNo)
                ' Fills the size and colour lists and the total quantity before either mode
                ' continues.
                Call RetColorSize(Val(DsetIpo.Orderid))
                If Optype = "New" Then
                    Call Ena_DisDtl(True)
                    If TxtItCode.Enabled = True Then TxtItCode.Focus()
                    ' A new spec starts numbering from zero, while Edit takes lngMaxno from the
                    ' grid's last row instead.
                    lngMaxno = 0
                    ' Any user whose lower-cased name contains "administrator" bypasses the
                    ' entry-period lock.
                    If InStr(LCase(gblUserName), "administrator") = 0 Then
                        ' The lock-days parameter is read for the chosen company, or for the
                        ' global company when none is chosen; zero or less disables the check.
                        Configval = Trim(gblParameterValue("TrimLockDays", IIf(Val(lblCompany.Tag) > 0, Val(lblCompany.Tag), Val(gblCompDet.CompanyId))))
                        If Configval > 0 Then
                            ' A lock date of "01/01/1900" is treated as having no lock date.
                            If DsetIpo.TLockDt <> "01/01/1900" Then
                                ' The difference is counted in days from the lock date to gDate. A
                                ' lock date two days earlier gives 2 and expires the entry; the
                                ' same day gives 0 and still allows it.
                                If DateDiff(DateInterval.Day, CDate(DsetIpo.TLockDt), CDate(gDate)) > 0 Then
                                    ShortMsg = "Sorry  " & gblUserName & " , this Specification Entry Period is Expired, Pls Contact Administrator" & vbNewLine & vbNewLine
                                    ShortMsg = ShortMsg & "Order EntryDate           : " & Trim(DsetIpo.IPODt) & vbNewLine & vbNewLine
                                    ShortMsg = ShortMsg & "Due Date For Spec Entry : " & Trim(DsetIpo.TLockDt) & vbNewLine & vbNewLine
                                    ShortMsg = ShortMsg & "Today is                         : " & Trim(gDate) & vbNewLine & vbNewLine
                                    MsgBox(ShortMsg, MsgBoxStyle.Information, Me.Text & " -  Entry Period Expired")
                                    ' Presses the same toolbar button that F5 maps to, and only
                                    ' when that button is visible.
                                    ToolbarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
                                    If tbrGeneral.Buttons(5).Visible Then Call tbrGeneral_ButtonClick(sender, ToolbarButtonClickEventArgs)
                                End If
                            End If
                        End If
                    End If
                Else
                    Dim Serv As New WovenService
                    Dim Xmldoc As New XmlDocument
                    ' The service returns the saved spec rows as XML, which is turned into a
                    ' DataSet for the grid.
                    Xmldoc.LoadXml(Serv.bTrimSpecRetNew(Val(txtIpono.Tag), "Ret").OuterXml)
                    Ds = New DataSet
                    Ds = cnvtToDs(Xmldoc)
                    ' Only a successful grid load locks the header, switches the toolbar to
                    ' edit/delete mode and protects rows.
                    If LoadGrid(Ds, grdTrimDetails, "") = True Then
                        Call Ena_DisHdr(False)
                        Call ToolbarWhenEditOrDelete(tbrGeneral)
                        grdTrimDetails.Row = grdTrimDetails.MaxRows
                        grdTrimDetails.Col = ColInsertid
                        ' The insert id in the last grid row becomes the running maximum for rows
                        ' added afterwards.
                        lngMaxno = Val(grdTrimDetails.Text)
                        Call LockOrdered()
                    End If
                End If
                ' Runs in both modes and takes the order id from the Tag set above.
                Call GetColorSize(Val(txtIpono.Tag))
                ' Buyer and order are frozen for the rest of the entry; ClearFrm makes them
                ' writable again.
                TxtBuyer.ReadOnly = True
                txtIpono.ReadOnly = True
                ' The per-company "TAutoT" parameter equal to "Y" turns BlnMstAuto on. That flag
                ' decides whether the item label clicks open lookups or switch the search mode.
                BlnMstAuto = IIf(Trim(gblParameterValue("TAutoT", IIf(Val(lblCompany.Tag) > 0, Val(lblCompany.Tag), Val(gblCompDet.CompanyId)))) = "Y", True, False)
                Call MasterLock(BlnMstAuto)
            End If
        End If
        ' Restores the cursor on every path, including keys other than Enter and F2.
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblIpono_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblIpono.Click
        Dim eventArg As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Call txtIpono_KeyDown(sender, eventArg)
    End Sub

    ''' <summary>
    ''' Protects grid rows from editing. The grid is unblocked so cell types can change and is
    ''' blocked again at the end. Rows whose required flag is "Y" get only columns 5, 6, 8 and the
    ''' item-style column greyed. Rows with a positive PO status have every column made static, and
    ''' column 1 is marked "A".
    ''' </summary>
    Public Sub LockOrdered()
        Dim i, intBal As Integer
        Call BlockGrid(grdTrimDetails, False)
        With grdTrimDetails
            For intBal = 1 To .MaxRows
                .Row = intBal
                .Col = ColReqrcd
                If Trim(.Text) = "Y" Then
                    .Col = 5
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .BackColor = System.Drawing.Color.LightGray
                    .Col = 6
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .BackColor = System.Drawing.Color.LightGray
                    .Col = 8
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .BackColor = System.Drawing.Color.LightGray
                    .Col = COlItStyle
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .BackColor = System.Drawing.Color.LightGray
                End If
                ' The row is set again because the column switches above leave the current cell on
                ' another column.
                .Row = intBal
                .Col = ColPostatus
                ' Val turns an empty or non-numeric status into 0, so such rows stay editable.
                If Val(.Text) > 0 Then
                    For i = 1 To .MaxCols
                        If i = 1 Then
                            .Row = intBal
                            .Col = i
                            .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                            .Text = "A"
                            .BackColor = System.Drawing.Color.GhostWhite
                        Else
                            .Row = intBal
                            .Col = i
                            .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                            .BackColor = System.Drawing.Color.GhostWhite
                        End If
                    Next
                End If
            Next
        End With
        Call BlockGrid(grdTrimDetails, True)
    End Sub

    ''' <summary>
    ''' Returns the form to its empty state. Optype becomes "", so a later order lookup falls into
    ''' the TrimSpec='Y' branch. Emptied Tags let the lookup guards run again.
    ''' </summary>
    Public Sub ClearFrm()
        Me.RdoCost.Tag = 0
        Me.RdoMaster.Checked = True
        Me.TxtBuyer.Clear()
        Me.TxtBuyer.Tag = ""
        Me.txtAllow.Text = ""
        Me.txtCons.Text = ""
        Me.txtGarment.Text = ""
        Me.txtGarment.Tag = ""
        Me.txtIpono.Text = ""
        Me.txtIpono.Tag = ""
        Me.TxtItCode.Text = ""
        Me.TxtItCode.Tag = ""
        Me.txtITColor.Text = ""
        Me.txtITColor.Tag = ""
        Me.txtItem.Text = ""
        Me.txtItem.Tag = ""
        Me.txtItdesc.Text = ""
        Me.txtItSize.Text = ""
        Me.txtItSize.Tag = ""
        Me.txtItStyle.Text = ""
        Me.txtItStyle.Tag = ""
        Me.txtContent.Text = ""
        Me.txtContent.Tag = ""
        Me.TxtOrderno.Text = ""
        Me.TxtOrderno.Tag = ""
        Me.TxtRepeatno.Text = ""
        Me.TxtRepeatno.Tag = ""
        Me.txtStyle.Text = ""
        Me.txtStyle.Tag = ""
        Me.txtSupplier.Text = ""
        Me.txtSupplier.Tag = ""
        Me.TxtTotqty.Text = ""
        Me.LstDesign.Items.Clear()
        Me.ChkProcess.Checked = False
        Me.TxtProcess.Text = ""
        Me.TxtProcess.Enabled = False
        Me.LstSize.Items.Clear()
        Me.ChkInsert.Checked = False
        Me.chkVaries.Checked = False
        Me.RdoNoOpt.Checked = True
        ' Setting SelectedIndex to 0 throws if CboSource has no items.
        Me.CboSource.SelectedIndex = 0
        Me.grdTrimDetails.MaxRows = 0
        Me.grdTrimDetails.LeftCol = 1
        Me.TxtBuyer.ReadOnly = False
        Me.txtIpono.ReadOnly = False
        Optype = ""
        ColSizeDs = New DataSet
        DelStr = ""
        dblWoQty = 0
        chkSameSize.Checked = False
        chkSameSize.Enabled = False
        ChkSameColor.Checked = False
        ChkSameColor.Enabled = False
        ' Today is converted to its date text for the picker.
        DtReqDt.Text = Today
        BlnMstAuto = False
        gblSearhby = ""
        ChkClear.Checked = True
        ' The search mode was just emptied, so the empty mode is what gets applied.
        Call SearchBysel(gblSearhby)
    End Sub

    ''' <summary>
    ''' Init and the toolbar's load state come first. The unit list, GuIdentity "T" and an empty
    ''' SelectType then prepare the form.
    ''' </summary>
    Private Sub FrmTrimSpec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Init()
        ToolbarWhenLoad(tbrGeneral)
        Call UnitsAdd()
        GuIdentity = "T"
        SelectType = ""
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' Dispatches on the button's Tag string, and a Tag not listed does nothing. Keyboard
        ' shortcuts and the lock-expiry path call this same handler.
        Select Case e.Button.Tag
            Case "Add"
                ToolbarWhenAdd(tbrGeneral)
                Call Init()
                ' Optype is set after Init, so the order filter built later sees "New".
                Optype = "New"
                Call Ena_DisHdr(True)
            Case "Edit"
                Optype = "Edit"
                Call GenrForTblr(e, tbrGeneral, Me)
                ' Edit keeps the header closed and opens the detail groups, which also unblocks
                ' the grid.
                Call Ena_DisHdr(False)
                Call Ena_DisDtl(True)
                If TxtItCode.Enabled = True Then TxtItCode.Focus()
            Case "Delete"
                ' Deletion is refused once a work order quantity exists for the loaded order.
                If dblWoQty > 0 Then
                    MsgBox("Work Order has been raised, Cannot be Deleted", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If

                Optype = "Delete"
                ' Deletes by the order id held in the order number's Tag.
                Call Delete(Val(txtIpono.Tag))
            Case "Exit"
                Me.Close()
            Case "Mode"
                ' Cancelling asks first; answering No leaves everything as it was.
                If MsgBox("Do You want to Cancel?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Call GenrForTblr(e, tbrGeneral, Me)
                Call Init()
            Case "Save"
                Call Save()
        End Select
    End Sub

    Private Sub Ena_DisHdr(ByVal ena As Boolean)
        GrpHeader.Enabled = ena
    End Sub

    Private Sub Ena_DisDtl(ByVal ena As Boolean)
        GrpItem.Enabled = ena
        GrpOrder.Enabled = ena
        GrpCons.Enabled = ena
        ChkInsert.Enabled = ena
        GrpSize.Enabled = ena
        ' The grid is blocked exactly when the detail groups are disabled, and unblocked when they
        ' are enabled.
        BlockGrid(grdTrimDetails, Not ena)
    End Sub

    ''' <summary>
    ''' Makes two service calls for the order, sizes first and then colours. Sizes fill LstSize with
    ''' their serial numbers as item data and sum the ordered quantity. Colours are fetched only
    ''' when sizes exist. A missing table exits silently; an empty table shows "Records not Found"
    ''' and stops.
    ''' </summary>
    Private Sub RetColorSize(ByVal lngOrderid As Long)
        Dim i As Integer
        Dim Rptr As DataRow
        Dim dblOrdQty As Double
        Dim Serv As New WovenService
        Dim Xmldoc As New XmlDocument
        Xmldoc.LoadXml((Serv.ColorSizeRet(lngOrderid, "Size", "")).OuterXml)
        Ds = New DataSet
        Ds = cnvtToDs(Xmldoc)
        If Ds.Tables.Count <> 0 Then
            If Ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records not Found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            Else
                LstSize.Items.Clear()
                dblOrdQty = 0
                For i = 0 To Ds.Tables(0).Rows.Count - 1
                    Rptr = Ds.Tables(0).Rows(i)
                    ' Sizes are stored upper-cased while colours are only trimmed.
                    LstSize.Items.Add(UCase(Trim(Rptr.Item("ASize"))))
                    SetItemData(LstSize, LstSize.Items.Count - 1, Rptr.Item("SizeSlno"))
                    ' Quantities add as numbers through Val, so rows of 100 and 250 give 350, and
                    ' a blank quantity adds 0.
                    dblOrdQty = dblOrdQty + Val(Rptr.Item("OrdQty"))
                    Rptr = Nothing
                Next
                TxtTotqty.Text = dblOrdQty
                ' The same total goes into the Tag as well as the text.
                TxtTotqty.Tag = dblOrdQty
                Xmldoc = New XmlDocument
                Xmldoc.LoadXml((Serv.ColorSizeRet(lngOrderid, "Color", "")).OuterXml)
                Ds = New DataSet
                Ds = cnvtToDs(Xmldoc)
                If Ds.Tables.Count <> 0 Then
                    If Ds.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records not Found", MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    Else
                        LstDesign.Items.Clear()
                        For i = 0 To Ds.Tables(0).Rows.Count - 1
                            Rptr = Ds.Tables(0).Rows(i)
                            LstDesign.Items.Add(Trim(Rptr.Item("Color")))
                            SetItemData(LstDesign, LstDesign.Items.Count - 1, Rptr.Item("ColorSlno"))
                            Rptr = Nothing
                        Next
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Label10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label10.Click
        Dim eventArg As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Call TxtItCode_KeyDown(sender, eventArg)
    End Sub

    ''' <summary>
    ''' Enter or F2 opens the trim item help, seeded with the trimmed code text.
    ''' </summary>
    Private Sub TxtItCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtItCode.KeyDown
        Dim TmpStr As String
        Dim Ds As New DataSet
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then Call TrimHelp(Trim(TxtItCode.Text), 0)
    End Sub

    ''' <summary>
    ''' Form-level shortcuts. Ctrl+Z reapplies the current search mode. Each function key presses
    ''' one toolbar button by index, and only when that button is visible: F1 uses 0, F3 uses 1, F5
    ''' uses 5, F6 uses 2, F8 uses 7, F9 uses 4 and F2 uses 8.
    ''' </summary>
    Private Sub FrmTrimSpec_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim ToolbarButtonClickEventArgs As System.Windows.Forms.ToolBarButtonClickEventArgs
        If e.Control And e.KeyCode = Keys.Z Then Call SearchBysel(gblSearhby)
        If e.KeyCode = Keys.F1 Then
            ToolbarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible Then Call tbrGeneral_ButtonClick(sender, ToolbarButtonClickEventArgs)
        End If
        If e.KeyCode = Keys.F3 Then
            ToolbarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible Then Call tbrGeneral_ButtonClick(sender, ToolbarButtonClickEventArgs)
        End If
        If e.KeyCode = Keys.F5 Then
            ToolbarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible Then Call tbrGeneral_ButtonClick(sender, ToolbarButtonClickEventArgs)
        End If
        If e.KeyCode = Keys.F6 Then
            ToolbarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible Then Call tbrGeneral_ButtonClick(sender, ToolbarButtonClickEventArgs)
        End If
        If e.KeyCode = Keys.F8 Then
            ToolbarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible Then Call tbrGeneral_ButtonClick(sender, ToolbarButtonClickEventArgs)
        End If
        If e.KeyCode = Keys.F9 Then
            ToolbarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible Then Call tbrGeneral_ButtonClick(sender, ToolbarButtonClickEventArgs)
        End If
        If e.KeyCode = Keys.F2 Then
            ToolbarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible Then Call tbrGeneral_ButtonClick(sender, ToolbarButtonClickEventArgs)
        End If
        ' Enter is turned into a Tab so focus moves on to the next control.
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{tab}")
    End Sub

    Private Sub TxtItCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtItCode.KeyUp
        ' Emptying the code clears the dependent description, colour, size and style fields so no
        ' stale ids remain.
        If Len(Trim(TxtItCode.Text)) = 0 Then
            TxtItCode.Tag = ""
            txtItdesc.Text = ""
            txtItdesc.Tag = ""
            txtITColor.Text = ""
            txtITColor.Tag = ""
            txtItSize.Text = ""
            txtItSize.Tag = ""
            txtItStyle.Text = ""
        End If
    End Sub

    Private Sub TxtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyUp
        If Len(Trim(TxtBuyer.Text)) = 0 Then TxtBuyer.Tag = ""
    End Sub

    Private Sub txtIpono_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIpono.KeyUp
        ' The text is not trimmed here, so an order number of spaces keeps its Tag and its lookup
        ' guard.
        If Len(txtIpono.Text) = 0 Then txtIpono.Tag = ""
    End Sub

    Private Sub txtItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItem.KeyDown
        ' A chosen item type blocks a new lookup until txtItem_KeyUp clears its Tag.
        If Val(txtItem.Tag) > 0 Then Exit Sub
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Dim retval As New clsGblSearch.ItemType
            ' The filter argument is passed as written. The returned values are written back
            ' without checking a result flag.
            retval = clsObj.ItemTypeMaster(Trim(txtItem.Text), True, "T', 'P", True)
            txtItem.Text = Trim(retval.ItemType)
            txtItem.Tag = Val(retval.TypeId)
            ' The item style's Tag keeps the type code returned with the item type.
            txtItStyle.Tag = Trim(retval.Type)
            retval = Nothing
        End If
    End Sub

    Private Sub Label9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label9.Click
        Dim eventArg As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Call txtItem_KeyDown(sender, eventArg)
    End Sub

    Private Sub txtItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItem.KeyUp
        ' Clearing the item type cascades to every item field below it, text and Tag alike.
        If Len(Trim(txtItem.Text)) = 0 Then
            txtItem.Tag = ""
            txtItStyle.Tag = ""
            txtContent.Tag = ""
            txtContent.Text = ""
            txtItdesc.Text = ""
            txtItdesc.Tag = ""
            TxtItCode.Text = ""
            TxtItCode.Tag = ""
            txtItSize.Text = ""
            txtItSize.Tag = ""
            txtITColor.Text = ""
            txtITColor.Tag = ""
            txtItStyle.Text = ""
            txtItStyle.Tag = ""
        End If
    End Sub

    Private Sub Label12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label12.Click
        ' Without auto master entry the click switches the search mode to "CODE"; with it the
        ' click runs the description lookup through a fake F2.
        If BlnMstAuto = False Then
            Call SearchBysel("CODE")
        Else
            Dim eventArg As New System.Windows.Forms.KeyEventArgs(Keys.F2)
            Call txtItdesc_KeyDown(sender, eventArg)
        End If
    End Sub

    Private Sub lblItSize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblItSize.Click
        ' Without auto master entry the size label sets the "COLOR" search mode; otherwise it runs
        ' the size lookup.
        If BlnMstAuto = False Then
            Call SearchBysel("COLOR")
        Else
            Dim eventArg As New System.Windows.Forms.KeyEventArgs(Keys.F2)
            Call txtItSize_KeyDown(sender, eventArg)
        End If
    End Sub

    Private Sub lblItColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblItColor.Click
        ' Without auto master entry the colour label sets the "STYLE" search mode; otherwise it
        ' runs the colour lookup.
        If BlnMstAuto = False Then
            Call SearchBysel("STYLE")
        Else
            Dim eventArg As New System.Windows.Forms.KeyEventArgs(Keys.F2)
            Call txtITColor_KeyDown(sender, eventArg)
        End If
    End Sub

End Class
