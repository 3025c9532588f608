' Header and toolbar logic for the trim specification form. The buyer and order number boxes open
' lookup dialogs on Enter or F2, and the chosen order fills the header. It also loads the order's
' size and colour lists and either opens empty detail entry (Optype "New") or loads saved trim
' lines into grdTrimDetails for editing. Toolbar clicks and function keys both go through
' tbrGeneral_ButtonClick, which sets Optype before the lookups read it. Form-level fields such as
' Ds, dblWoQty, lngMaxno, BlnMstAuto and DelTrimId carry state between these handlers, and
' ClearFrm resets them.
Option Explicit On

Imports System.Data
Imports System.Xml
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class FrmTrimSpec
    Inherits System.Windows.Forms.Form

#Region "Windows Code"

#Region "Upgrade Support "
    ''' <summary>
    ''' Returns one shared form instance and builds a new one when none exists or the last one was
    ''' disposed. m_InitializingDefInstance stays True only while the constructor runs. The setter
    ''' replaces the instance outright.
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
        Set(ByVal Value As FrmTrimSpec)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

#End Region

    Private Sub TxtBuyer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBuyer.TextChanged

    End Sub

    Private Sub TxtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyDown
        ' A non-zero Tag means a buyer is already chosen, so the lookup is skipped. TxtBuyer_KeyUp
        ' resets the Tag when the box is emptied, which turns the lookup back on.
        If Val(TxtBuyer.Tag) <> 0 Then Exit Sub
        Dim clsSearch As New clsGblSearch
        Dim grdRet As New clsGblSearch.BuyerType
        ' 13 is Enter and 113 is F2 in the Keys enumeration, so either key opens the lookup.
        If e.KeyCode = 13 Or e.KeyCode = 113 Then
            grdRet = clsSearch.BuyerHelp(Trim(TxtBuyer.Text), True, 0)
            If grdRet.Ret = True Then
                TxtBuyer.Text = Trim(grdRet.Buyer)
                ' The buyer id kept in Tag is later added to the order search filter in
                ' txtIpono_KeyDown.
                TxtBuyer.Tag = Val(grdRet.BuyerId)
                If txtIpono.Enabled = True Then
                    txtIpono.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub lblBuyer_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBuyer.DoubleClick
        ' Passes Keys.F2 so a double-click on the label runs the same lookup as pressing F2 in the
        ' box.
        TxtBuyer_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.F2))
    End Sub

    Private Sub txtIpono_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIpono.KeyDown
        ' A positive Tag holds the loaded order id, so a second lookup is blocked until
        ' txtIpono_KeyUp clears it.
        If Val(txtIpono.Tag) > 0 Then Exit Sub
        Dim clsSearch As New clsGblSearch
        ' The wait cursor is set before the key test, and the Default reset at the end of the
        ' method runs for any key.
        Cursor.Current = Cursors.WaitCursor
        If e.KeyCode = 13 Or e.KeyCode = 113 Then
            Dim clsRet As New clsGblSearch.IPONO
            ' The filter starts as "1=1" so every later part can begin with "and". For company 3,
            ' buyer 7 and Optype "New", the final string is " and 1=1 and CompanyId=3 and
            ' Buyerid=7 and  Assorted='Y' and TrimSpec='N' and Closed='N'".
            Dim StrSearch As String = "1=1"
            If Val(lblCompany.Tag) > 0 Then
                StrSearch = StrSearch & " and CompanyId=" & Val(lblCompany.Tag)
            End If
            If Val(TxtBuyer.Tag) > 0 Then
                StrSearch = StrSearch & " and Buyerid=" & Val(TxtBuyer.Tag)
            End If
            ' New entry looks only for orders without a trim spec (TrimSpec='N'). Edit or any
            ' other Optype looks for orders that already have one.
            If Optype = "New" Then
                If Len(StrSearch) > 0 Then
                    StrSearch = StrSearch & " and "
                End If
                StrSearch = StrSearch & " Assorted='Y' and TrimSpec='N'"
            Else
                If Len(StrSearch) > 0 Then
                    StrSearch = StrSearch & " and "
                End If
                StrSearch = StrSearch & " Assorted='Y' and TrimSpec='Y'"
            End If
            StrSearch = StrSearch & " and Closed='N'"

            ' StrSearch is never empty here, so the leading " and " is always added.
            If Len(StrSearch) > 0 Then
                StrSearch = " and " & StrSearch
            End If

            clsRet = clsSearch.IPOHelp(Trim(Me.txtIpono.Text), StrSearch, True, True, True, 1)
            Application.DoEvents()
            Cursor.Current = Cursors.WaitCursor
            If clsRet.Ret = True Then
                Me.lblCompany.Text = clsRet.Company
                Me.lblCompany.Tag = clsRet.CompanyID
                Me.TxtBuyer.Text = clsRet.Buyer
                Me.TxtBuyer.Tag = clsRet.BuyerID
                Me.txtGarment.Text = clsRet.Garment
                Me.txtGarment.Tag = clsRet.GarmentId
                Me.txtIpono.Text = clsRet.Ipono
                Me.txtIpono.Tag = clsRet.Orderid
                Me.TxtOrderno.Text = clsRet.OrderNo
                Me.txtStyle.Text = clsRet.Style & "/" & clsRet.Article
                ' dblWoQty is checked later by the Delete toolbar action, which refuses when it is
                ' above zero.
                dblWoQty = clsRet.WoQty
                Me.RdoCost.Tag = Val(clsRet.CostNo)
                ' Fills LstSize, LstDesign and TxtTotqty from the order. It also overwrites the
                ' shared Ds.
                RetColorSize(Val(clsRet.Orderid))
                If Optype = "New" Then
                    Ena_DisDtl(True)
                    If TxtItCode.Enabled = True Then
                        TxtItCode.Focus()
                    End If
                    ' A new spec starts its running insert number at zero. In edit mode it is
                    ' taken from the last grid row instead.
                    lngMaxno = 0

                    ' The entry-period lock applies only to users whose name does not contain
                    ' "administrator", matched case-insensitively.
                    If InStr(LCase(gblUserName), "administrator") = 0 Then
                        Dim DaysCount As Long = 0
                        ' TrimLockDays is read for the order's company when one is known, else for
                        ' the logged-in company. A value of zero or less turns the check off.
                        DaysCount = Trim(modCommon.gblParameterValue("TrimLockDays", IIf(Val(lblCompany.Tag) > 0, Val(lblCompany.Tag), Val(gblCompDet.CompanyId))))
                        If DaysCount > 0 Then

                            ' "01/01/1900" marks an order with no lock date, so no expiry is
                            ' checked.
                            If clsRet.TLockDt <> "01/01/1900" Then
                                ' Expired only when gDate is at least one whole day past the lock
                                ' date. With lock 10/03 and today 11/03 DateDiff is 1, so the
                                ' order is expired; on 10/03 it is 0, so it is still allowed.
                                Dim difference As Boolean = (DateDiff(DateInterval.Day, CDate(clsRet.TLockDt), CDate(gDate))) > 0
                                If difference = True Then
                                    Dim StrMessage As String = "Sorry  " & gblUserName & " , this Specification Entry Period is Expired, Pls Contact Administrator" & vbCrLf & vbCrLf
                                    StrMessage = StrMessage & "Order EntryDate           : " & Trim(clsRet.IPODt) & vbCrLf & vbCrLf
                                    StrMessage = StrMessage & "Due Date For Spec Entry : " & Trim(clsRet.TLockDt) & vbCrLf & vbCrLf
                                    StrMessage = StrMessage & "Today is                         : " & Trim(gDate) & vbCrLf & vbCrLf
                                    MsgBox(StrMessage, MsgBoxStyle.Information, Me.Text & " -  Entry Period Expired")
                                    ' After the message, the form clicks toolbar button index 5
                                    ' through the normal handler, but only if that button is
                                    ' visible. F5 runs the same button.
                                    Dim MEArg As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
                                    If tbrGeneral.Buttons(5).Visible = True Then
                                        tbrGeneral_ButtonClick((sender), MEArg)
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else
                    Dim clsface As New WovenServ.WovenService
                    Dim XmlDoc As New XmlDocument
                    ' Edit path: the saved trim lines for the order id come from the web service
                    ' as XML and are turned into a DataSet for the grid.
                    XmlDoc.LoadXml(clsface.bTrimSpecRet(Val(txtIpono.Tag)).OuterXml)
                    Ds = New DataSet
                    Ds = cnvtToDs(XmlDoc)
                    If LoadGrid(Ds, grdTrimDetails, "") = True Then
                        Ena_DisHdr(False)
                        ToolbarWhenEditOrDelete(tbrGeneral)
                        ' The last grid row's insert id becomes lngMaxno, so this assumes rows
                        ' arrive in insert order.
                        grdTrimDetails.Row = grdTrimDetails.MaxRows
                        grdTrimDetails.Col = ColInsertid
                        lngMaxno = Val(grdTrimDetails.Text)
                        ' Runs only after the grid loaded, so the row locks apply to the rows just
                        ' shown.
                        LockOrdered()
                    End If
                End If
                ' Runs for both new and edit, after Tag has been set to the chosen order id.
                GetColorSize(Val(txtIpono.Tag))
                ' Making both keys read-only fixes the header to this order until ClearFrm makes
                ' them editable again.
                TxtBuyer.ReadOnly = True
                txtIpono.ReadOnly = True

                ' BlnMstAuto is True only when the TAutoT parameter for the company is exactly
                ' "Y". It decides what the item label clicks below do.
                BlnMstAuto = IIf(Trim(gblParameterValue("TAutoT", IIf(Val(lblCompany.Tag) > 0, Val(lblCompany.Tag), Val(gblCompDet.CompanyId)))) = "Y", True, False)
                MasterLock(BlnMstAuto)
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblIpono_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblIpono.Click
        txtIpono_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.F2))
    End Sub

    Public Sub LockOrdered()
        ' The grid is unblocked while cell types change and blocked again at the end, so these two
        ' calls must stay paired.
        BlockGrid(grdTrimDetails, False)
        With grdTrimDetails
            ' Spread rows and columns are 1-based, so the loop runs from 1 to MaxRows.
            For lngRowcount As Integer = 1 To .MaxRows
                .Row = lngRowcount
                .Col = ColReqrcd
                ' Rows flagged "Y" in ColReqrcd get columns 5, 6, 8 and COlItStyle turned into
                ' grey read-only text. The row's other cells stay editable.
                If Trim(.Text) = "Y" Then
                    .Col = 5 ' ColItsupdesc
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .BackColor = Color.LightGray
                    .Col = 6 ' ColColor
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .BackColor = Color.LightGray
                    .Col = 8 ' ColSize
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .BackColor = Color.LightGray
                    .Col = COlItStyle
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .BackColor = Color.LightGray
                End If
                .Row = lngRowcount
                .Col = ColPostatus
                ' A row with a positive ColPostatus has every column turned into static text.
                ' Column 1 is set to "A" and the row is painted GhostWhite.
                If Val(.Text) > 0 Then
                    For co As Integer = 1 To .MaxCols
                        If co = 1 Then
                            ' Row is set again on each pass because setting Col alone does not
                            ' choose a row.
                            .Row = lngRowcount
                            .Col = co
                            .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                            .Text = "A"
                            .BackColor = Color.GhostWhite
                        Else
                            .Row = lngRowcount
                            .Col = co
                            .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                            .BackColor = Color.GhostWhite
                        End If
                    Next
                End If
            Next

        End With
        BlockGrid(grdTrimDetails, True)
    End Sub

    ''' <summary>
    ''' Returns the form to its empty state. It clears Optype, the pending deletions (DelStr,
    ''' DelTrimId), dblWoQty and BlnMstAuto so no state from the last order carries over.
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
        TxtItCode.Text = ""
        TxtItCode.Tag = ""
        txtITColor.Text = ""
        txtITColor.Tag = ""
        txtItem.Text = ""
        txtItem.Tag = ""
        txtItdesc.Text = ""
        txtItSize.Text = ""
        txtItSize.Tag = ""
        txtItStyle.Text = ""
        txtItStyle.Tag = ""
        txtContent.Text = ""
        txtContent.Tag = ""
        TxtOrderno.Text = ""
        TxtOrderno.Tag = ""
        TxtRepeatno.Text = ""
        TxtRepeatno.Tag = ""
        txtStyle.Text = ""
        txtStyle.Tag = ""
        txtSupplier.Text = ""
        txtSupplier.Tag = ""
        TxtTotqty.Text = ""
        LstDesign.Items.Clear()
        ChkProcess.Checked = False
        TxtProcess.Text = ""
        TxtProcess.Enabled = False
        LstSize.Items.Clear()
        ChkInsert.Checked = False
        chkVaries.Checked = False
        RdoNoOpt.Checked = True
        ' This assumes CboSource already holds at least one item, since index 0 is selected.
        CboSource.SelectedIndex = 0
        grdTrimDetails.MaxRows = 0
        grdTrimDetails.LeftCol = 1
        TxtBuyer.ReadOnly = False
        txtIpono.ReadOnly = False
        Optype = ""
        ColSizeDs = New DataSet
        DelStr = ""
        DelTrimId = ""
        dblWoQty = 0
        chkSameSize.Checked = False
        chkSameSize.Enabled = False
        ChkSameColor.Checked = False
        ChkSameColor.Enabled = False
        DtReqDt.Text = Today
        BlnMstAuto = False
        gblSearhby = ""
        ChkClear.Checked = True
        ' gblSearhby was just emptied, so this applies the default search mode.
        SearchBysel(gblSearhby)
    End Sub

    Private Sub FrmTrimSpec_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
        ToolbarWhenLoad(tbrGeneral)
        UnitsAdd()
        ' GuIdentity and SelectType are form-level values set once at load, after Init and the
        ' toolbar setup.
        GuIdentity = "T"
        SelectType = ""
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' Actions are chosen by the button's Tag string, so a button whose Tag matches no case
        ' does nothing.
        Select Case e.Button.Tag
            Case "Add"
                ToolbarWhenAdd(tbrGeneral)
                ' Init runs before Optype is set to "New", so the new value is not wiped by it.
                Init()
                Optype = "New"
                Ena_DisHdr(True)
            Case "Edit"
                ' Optype is set first because the order lookup and Save read it to choose their
                ' path.
                Optype = "Edit"
                GenrForTblr(e, tbrGeneral, Me)
                Ena_DisHdr(False)
                Ena_DisDtl(True)
                If TxtItCode.Enabled = True Then
                    TxtItCode.Focus()
                End If
            Case "Delete"
                ' dblWoQty comes from the last order lookup. Any quantity above zero blocks
                ' deletion.
                If dblWoQty > 0 Then
                    MsgBox("Work Order has been raised, Cannot be Deleted", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
                Optype = "Delete"
                Delete(Val(txtIpono.Tag))
            Case "Exit"
                Me.Close()
            Case "Mode"
                If MsgBox("Do You want to Cancel?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Exit Sub
                Else
                    ' In cancel, trim items listed in DelTrimId are deleted only when master auto
                    ' mode is on, before the form is reset.
                    If Len(DelTrimId) > 0 And BlnMstAuto = True Then
                        DeleteTrimItems(DelTrimId)
                    End If
                    GenrForTblr(e, tbrGeneral, Me)
                    Init()
                End If
            Case "Save"
                Save()
        End Select
    End Sub

    Private Sub Ena_DisHdr(ByVal ena As Boolean)
        GrpHeader.Enabled = ena
    End Sub

    ''' <summary>
    ''' Turns the detail groups on or off together and blocks the grid the opposite way. The grid is
    ''' therefore locked whenever detail entry is off.
    ''' </summary>
    Private Sub Ena_DisDtl(ByVal ena As Boolean)
        GrpItem.Enabled = ena
        GrpOrder.Enabled = ena
        GrpCons.Enabled = ena
        ChkInsert.Enabled = ena
        GrpSize.Enabled = ena
        BlockGrid(grdTrimDetails, Not ena)
        If ena = True Then
            ' Enabling detail entry also ends any block selection left in the grid.
            grdTrimDetails.BlockMode = False
        End If
    End Sub

    ''' <summary>
    ''' Two web service calls, for sizes and then colours, fill the lists and hold each entry's
    ''' serial number as item data. If no table comes back, nothing is filled. If the size table has
    ''' no rows, a message is shown and colours are not loaded.
    ''' </summary>
    Private Sub RetColorSize(ByVal lngOrderid As Long)
        Dim clsface As New WovenServ.WovenService
        Dim XmlDoc As New XmlDocument

        'Size Ds

        XmlDoc.LoadXml(clsface.ColorSizeRet(lngOrderid, "Size", "").OuterXml)
        Ds = New DataSet
        Ds = cnvtToDs(XmlDoc)

        If Not Ds.Tables.Count = 0 Then
            If Ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records not Found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            LstSize.Items.Clear()
            Dim DBLTOTORDQTY As Double = 0
            Dim LngSizeRowCount As Integer
            Dim LngColorRowcount As Integer
            ' Sizes are stored upper-cased, and their order quantities are summed. Rows with 100
            ' and 250 give a total of 350 in TxtTotqty's Text and Tag.
            For LngSizeRowCount = 0 To Ds.Tables(0).Rows.Count - 1
                With Ds.Tables(0).Rows(LngSizeRowCount)
                    LstSize.Items.Add(UCase(Trim(.Item("ASize"))))
                    VB6.SetItemData(LstSize, LstSize.Items.Count - 1, .Item("SizeSlno"))
                    DBLTOTORDQTY = DBLTOTORDQTY + Val(.Item("OrdQty"))
                End With
            Next
            TxtTotqty.Text = DBLTOTORDQTY
            TxtTotqty.Tag = DBLTOTORDQTY

            'color Ds
            XmlDoc = New XmlDocument
            XmlDoc.LoadXml(clsface.ColorSizeRet(lngOrderid, "Color", "").OuterXml)
            ' The shared Ds now holds the colour table, so nothing after this call can still read
            ' the size rows from it.
            Ds = New DataSet
            Ds = cnvtToDs(XmlDoc)
            If Not Ds.Tables.Count = 0 Then
                If Ds.Tables(0).Rows.Count = 0 Then
                    MsgBox("Records not Found", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
                LstDesign.Items.Clear()
                For LngColorRowcount = 0 To Ds.Tables(0).Rows.Count - 1
                    With Ds.Tables(0).Rows(LngColorRowcount)
                        LstDesign.Items.Add(Trim(.Item("Color")))
                        VB6.SetItemData(LstDesign, LstDesign.Items.Count - 1, .Item("ColorSlno"))
                    End With
                Next
            End If
        End If
    End Sub

    Private Sub Label10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label10.Click
        ' The label click runs the same item code lookup as pressing F2.
        TxtItCode_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.F2))
    End Sub

    Private Sub TxtItCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtItCode.KeyDown
        Dim grdRet As New DataSet
        If e.KeyCode = 13 Or e.KeyCode = 113 Then
            TrimHelp(Trim(TxtItCode.Text), 0)
        End If
    End Sub

    Private Sub FrmTrimSpec_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+Z reapplies the current search mode held in gblSearhby.
        If e.Control = True And e.KeyCode = Keys.Z Then
            SearchBysel(gblSearhby)
        End If
        ' Each function key presses a fixed toolbar button index through the normal handler, and
        ' only when that button is visible. F1 uses 0, F3 uses 1, F5 uses 5, F6 uses 2, F8 uses 7,
        ' F9 uses 4 and F2 uses 8.
        If e.KeyCode = Keys.F1 Then
            Dim Add As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(0))
            If Me.tbrGeneral.Buttons(0).Visible = True Then
                tbrGeneral_ButtonClick(sender, Add)
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            Dim Edit As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(1))
            If Me.tbrGeneral.Buttons(1).Visible = True Then
                tbrGeneral_ButtonClick(sender, Edit)
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            Dim Exit1 As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(5))
            If Me.tbrGeneral.Buttons(5).Visible = True Then
                tbrGeneral_ButtonClick(sender, Exit1)
            End If
        ElseIf e.KeyCode = Keys.F6 Then
            Dim Delete As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(2))
            If Me.tbrGeneral.Buttons(2).Visible = True Then
                tbrGeneral_ButtonClick(sender, Delete)
            End If
        ElseIf e.KeyCode = Keys.F8 Then
            Dim Cancel As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(7))
            If Me.tbrGeneral.Buttons(7).Visible = True Then
                tbrGeneral_ButtonClick(sender, Cancel)
            End If
        ElseIf e.KeyCode = Keys.F9 Then
            Dim Mode As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(4))
            If Me.tbrGeneral.Buttons(4).Visible = True Then
                tbrGeneral_ButtonClick(sender, Mode)
            End If
        ElseIf e.KeyCode = Keys.F2 Then
            Dim Save As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(8))
            If Me.tbrGeneral.Buttons(8).Visible = True Then
                tbrGeneral_ButtonClick(sender, Save)
            End If
        End If
        ' Enter is turned into Tab to move focus to the next control. This is checked apart from
        ' the function keys.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub TxtItCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtItCode.KeyUp
        ' Emptying the code box clears the linked description, colour, size and style, so no stale
        ' item detail stays behind.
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
        If Len(Trim(TxtBuyer.Text)) = 0 Then
            TxtBuyer.Tag = ""
        End If
    End Sub

    Private Sub txtIpono_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIpono.KeyUp
        ' Text is not trimmed here, so a box holding only spaces keeps its order id Tag.
        If Len(txtIpono.Text) = 0 Then
            txtIpono.Tag = ""
        End If
    End Sub

    Private Sub txtItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItem.KeyDown
        ' A positive Tag means an item type is already chosen. txtItem_KeyUp clears it once the
        ' box is emptied.
        If Val(txtItem.Tag) > 0 Then Exit Sub
        If e.KeyCode = 13 Or e.KeyCode = 113 Then
            Dim itmrtn As New clsGblSearch.ItemType
            ' The search result is written back whether or not the lookup returned a match.
            ' txtItStyle.Tag is given the returned Type.
            itmrtn = clsObj.ItemTypeMaster(Trim(txtItem.Text), True, "T', 'P", True)
            txtItem.Text = Trim(itmrtn.ItemType)
            txtItem.Tag = Val(itmrtn.TypeId)
            txtItStyle.Tag = Trim(itmrtn.Type)
            itmrtn = New clsGblSearch.ItemType
        End If

    End Sub

    Private Sub Label9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label9.Click
        txtItem_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.F2))
    End Sub

    Private Sub txtItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItem.KeyUp
        ' Clearing the item type also clears every dependent item field and Tag, because they
        ' belong to the old type.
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
        ' Without master auto mode, clicking the label switches the search mode to "CODE". With it
        ' on, the click opens the description lookup as F2 would.
        If BlnMstAuto = False Then
            SearchBysel("CODE")
        ElseIf BlnMstAuto = True Then
            txtItdesc_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.F2))
        End If
    End Sub

    Private Sub lblItSize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblItSize.Click
        ' Without master auto mode this label sets the search mode to "COLOR". With it on, it
        ' opens the size lookup.
        If BlnMstAuto = False Then
            SearchBysel("COLOR")
        ElseIf BlnMstAuto = True Then
            txtItSize_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.F2))
        End If
    End Sub

    Private Sub lblItColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblItColor.Click
        ' Without master auto mode this label sets the search mode to "STYLE". With it on, it
        ' opens the colour lookup.
        If BlnMstAuto = False Then
            SearchBysel("STYLE")
        ElseIf BlnMstAuto = True Then
            txtITColor_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.F2))
        End If
    End Sub

End Class
