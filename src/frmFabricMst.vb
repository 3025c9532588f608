' Maintains one fabric master record through a Windows form. Lookup dialogs from clsGblSearch put
' a display value in each text box's Text and the matching id in its Tag, and validation and
' saving read those Tags. The module-level Optype string tracks the mode: toolbar clicks and
' function keys set it, Retrieve and the color lookup check it, and FabricSave sends it to the
' WovenService web service inside a one-row DataTable. A successful save records history and then
' resets the form. The print paths write an HTML table to Report.html under the common application
' data folder and open it in frmReports.
Option Strict Off
Option Explicit On
Imports System.IO
Public Class frmFabricMst
    ''' <summary>
    ''' Current mode: "" after Init, "New" from NewMode or the Add button, "Edit" from the Edit
    ''' button, and "Delete" just before a delete save. Retrieve refuses to run in New or Edit, the
    ''' item code lookup key is ignored in New, and colorHelp works only in New or Edit. FabricSave
    ''' writes the value into the row's Optype column and HistorySave uses it as the transaction
    ''' type.
    ''' </summary>
    Dim Optype As String
    ''' <summary>
    ''' Read only by RepPrintNew, which returns before building any query when this is True.
    ''' </summary>
    Dim Cancel As Boolean

    ''' <summary>
    ''' Returns the form to its idle browse state: no mode, blank fields and track-changes note,
    ''' header boxes enabled, combos and the active check box disabled, and the load-state toolbar
    ''' with Buttons(9) shown. It runs after a delete, on Exit and Mode, and when the user declines
    ''' to stay in New mode after a save.
    ''' </summary>
    Private Sub Init()
        Optype = ""
        ' Clearing the Tag drops any note typed through LabelTrackChanges, so it is not attached
        ' to the next HistorySave.
        LabelTrackChanges.Tag = ""
        ClearControl()
        Ena_Head(True)
        Ena_Det(True)
        Ena_CBO(False)
        txtITCode.ReadOnly = False
        txtUserCode.ReadOnly = False
        ChangeColor()
        If txtITCode.ReadOnly = False Then txtITCode.Focus()
        ToolbarWhenLoad(tbrGeneral)
        ' Buttons(9) is the button that F7 clicks in the form's KeyDown handler, and that shortcut
        ' only fires while the button is visible.
        tbrGeneral.Buttons.Item(9).Visible = True
    End Sub
    ''' <summary>
    ''' Puts the five lookup boxes back to white, undoing the pale highlight their GotFocus handlers
    ''' apply, in case focus left without a Leave or LostFocus repaint.
    ''' </summary>
    Private Sub ChangeColor()
        txtFabricType.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
        txtContent.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
        txtITCode.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
        txtUserCode.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
        txtFabricName.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub
    ''' <summary>
    ''' Blanks every entry box and every Tag that holds a lookup id. Validation reads Val of each
    ''' Tag, and Val of an empty string is 0, so a cleared form fails valid_Tosave until the lookups
    ''' are made again. The width unit combo is the one control given a value, "Inch".
    ''' </summary>
    Private Sub ClearControl()
        txtCntcns.Tag = ""
        txtFabricType.Text = ""
        txtFabricType.Tag = ""
        txtFabricName.Text = ""
        txtFabricName.Tag = ""
        txtContent.Text = ""
        txtContent.Tag = ""
        txtITCode.Text = ""
        txtITCode.Tag = ""
        txtUserCode.Text = ""
        txtUserCode.Tag = ""
        txtColor.Text = ""
        txtRate.Text = ""
        txtOpStock.Text = ""
        TxtGradeA.Text = ""
        TxtGradeB.Text = ""
        txtStockQty.Text = ""
        txtCntcns.Text = ""
        txtCntcns.Tag = ""
        txtWidth.Text = ""
        txtReference.Text = ""
        cboWidthUnit.Text = Trim("Inch")
        txtGSM.Text = ""
        txtRateUOM.Text = ""
        txtRateUOM.Tag = ""
        txtUOM.Text = ""
        txtUOM.Tag = ""
    End Sub
    ''' <summary>
    ''' Turns the main entry boxes on or off together. Retrieve passes False so that a loaded record
    ''' is view-only; Add, Edit, Mode, NewMode and Init pass True. The last line makes txtRate
    ''' writable whatever the argument is.
    ''' </summary>
    Private Sub Ena_Head(ByVal Ena As Boolean)
        txtFabricType.Enabled = Ena
        txtContent.Enabled = Ena
        txtFabricName.Enabled = Ena
        txtCntcns.Enabled = Ena
        txtITCode.Enabled = Ena
        txtUserCode.Enabled = Ena
        txtGSM.Enabled = Ena
        txtRateUOM.Enabled = Ena
        txtRate.Enabled = Ena
        txtUOM.Enabled = Ena
        txtOpStock.Enabled = Ena
        txtRate.ReadOnly = False
    End Sub
    Private Sub Ena_Det(ByVal Ena As Boolean)
    End Sub
    ''' <summary>
    ''' The unit combos and the active check box are enabled only by Add, Edit and NewMode, and
    ''' disabled by Init, Mode and Retrieve, so they can be changed only while a record is being
    ''' entered or edited.
    ''' </summary>
    Private Sub Ena_CBO(ByVal Ena As Boolean)
        cboWidthUnit.Enabled = Ena
        chkActive.Enabled = Ena
        cboPrimaryUnit.Enabled = Ena
        cboSecondaryUnit.Enabled = Ena
    End Sub

    ''' <summary>
    ''' Dispatches on the clicked button's Tag string, so the action follows the Tag and not the
    ''' button's position; the form's KeyDown handler reaches this code by building click arguments
    ''' for a button index. Add and Edit only set the mode and enable controls. Nothing goes to the
    ''' service until Save or Delete calls FabricSave with the current Optype.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        With e.Button
            Select Case .Tag
                Case "Add"
                    Optype = "New"
                    Ena_Head(True)
                    Ena_Det(True)
                    Ena_CBO(True)
                    If txtFabricType.ReadOnly = False Then txtFabricType.Focus()
                    ' The item code is returned by the service on save, so its box is disabled
                    ' while adding or editing.
                    txtITCode.Enabled = False
                    chkActive.Checked = True
                    ToolbarWhenAdd(tbrGeneral)
                Case "Edit"
                    Optype = "Edit"
                    Ena_Head(True)
                    Ena_Det(True)
                    Ena_CBO(True)
                    txtITCode.Enabled = False
                    ToolbarWhenAdd(tbrGeneral)
                    txtFabricType.Focus()
                Case "Delete"
                    ' Answering No leaves Optype and the form untouched.
                    If MsgBox("Are You sure to Delete (Y/N)?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    ' Optype must be "Delete" before FabricSave runs, because the same save call
                    ' sends the mode in the row. FabricSave still calls valid_Tosave first, so the
                    ' type, composition and UOM ids that Retrieve loaded must still be in their
                    ' Tags.
                    Optype = "Delete"
                    FabricSave()
                    ' Init runs after FabricSave whichever way it ended, so the form is reset
                    ' whether or not the service accepted the delete.
                    Init()
                Case "Exit"
                    ' Init clears the mode and fields before the form closes.
                    Init()
                    Me.Close()
                Case "Save"
                    FabricSave()
                Case "Mode"
                    ' Confirms throwing away whatever has been typed. Init below clears all entry
                    ' boxes, and no save is made.
                    If MsgBox("Do You Want to Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    ' After Init, the same mode, toolbar, Buttons(9) and enable calls that Init
                    ' makes are repeated, so the form ends in the idle state either way.
                    Init()
                    Optype = ""
                    ToolbarWhenLoad(tbrGeneral)
                    tbrGeneral.Buttons.Item(9).Visible = True
                    Ena_Head(True)
                    Ena_Det(True)
                    Ena_CBO(False)
                Case "Help"
                    ' Help runs Retrieve, which returns at once while the form is in New or Edit
                    ' mode.
                    Retrieve()
                Case "Print"
                    ' txtITCode.Tag holds a fabric id only after Retrieve, or after a save where
                    ' the user chose to stay in New mode; ClearControl and the KeyUp handler empty
                    ' it. Without an id, MasterPrint would have no record to filter on.
                    If Val(txtITCode.Tag) = 0 Then
                        Exit Sub
                    End If
                    If MsgBox("Do You Want To Print? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    MasterPrint()
            End Select
        End With
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' The form opens straight into New mode. The order matters: NewMode makes Buttons(9) visible,
    ''' and the last line of this handler hides it again.
    ''' </summary>
    Private Sub frmFabricMst_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NewMode()

        GroupBox2.Visible = False
        txtOpStock.Enabled = False
        ' Opening stock can be typed at load only when the global user name equals
        ' "ADMINISTRATOR".
        If gblUserName = "ADMINISTRATOR" Then
            txtOpStock.Enabled = True
        End If
        ' Hiding Buttons(9) after NewMode also disables its F7 shortcut until Init or the Mode
        ' button shows it again.
        tbrGeneral.Buttons.Item(9).Visible = False
    End Sub
    ''' <summary>
    ''' Switches to adding without clearing any fields. When the user stays in New mode after a
    ''' save, the previous entries stay in place apart from the user code suffix, which FabricSave
    ''' removes.
    ''' </summary>
    Private Sub NewMode()
        Optype = "New"
        ToolbarWhenAdd(tbrGeneral)
        tbrGeneral.Buttons.Item(9).Visible = True
        Ena_Head(True)
        Ena_Det(True)
        Ena_CBO(True)
        txtITCode.Enabled = False
        chkActive.Checked = True
        txtFabricType.Focus()
    End Sub

    Private Sub txtFabricType_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFabricType.Leave
        txtFabricType.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub


    Private Sub txtContent_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtContent.TextChanged

    End Sub


    Private Sub txtContent_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtContent.Leave
        txtContent.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))

    End Sub
    Private Sub txtITCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtITCode.Leave
        txtITCode.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))

    End Sub
    Private Sub txtUserCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserCode.Leave

    End Sub
    Private Sub txtcntCns_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtcntCns.Leave
        txtCntcns.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    ''' <summary>
    ''' Enter or F2 opens the fabric type lookup, seeded with whatever is typed in the box.
    ''' </summary>
    Private Sub txtFabricType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFabricType.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            FabricTypeHelp()
        End If
    End Sub
    ''' <summary>
    ''' Calls ItemTypeMaster with the trimmed text and "F". On a confirmed pick it stores the type
    ''' name in Text and its id in Tag, which Retrieve, valid_Tosave and FabricSave read. On cancel
    ''' nothing changes, so any earlier id stays in Tag. Focus then moves to the composition box, or
    ''' to item code when composition is read-only.
    ''' </summary>
    Private Sub FabricTypeHelp()
        Dim clsGblSrch As New clsGblSearch
        Dim RetType As New clsGblSearch.ItemType
        RetType = clsGblSrch.ItemTypeMaster(Trim(txtFabricType.Text), True, "F", True)
        If RetType.Ret = True Then
            txtFabricType.Text = Trim(RetType.ItemType)
            txtFabricType.Tag = Val(RetType.TypeId)
            If txtContent.ReadOnly = False Then
                txtContent.Focus()
            Else
                txtITCode.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shared by both UOM boxes. Str equal to "F" sends the pick to txtUOM and then moves focus to
    ''' the toolbar; any other value (the rate UOM box passes "T") fills txtRateUOM and moves on to
    ''' txtUOM. Str is also passed through to UOMMaster.
    ''' </summary>
    Private Sub UOMHelp(ByVal Deflttxt As String, ByVal Str As String)
        Dim clsGblSrch As New clsGblSearch
        Dim RetType As New clsGblSearch.UOMCode
        RetType = clsGblSrch.UOMMaster(Trim(Deflttxt), True, Str, True)
        If RetType.Ret = True Then
            If Str = "F" Then
                txtUOM.Text = Trim(RetType.UOMCode)
                txtUOM.Tag = Val(RetType.UOMId)
                tbrGeneral.Focus()
            Else
                txtRateUOM.Text = Trim(RetType.UOMCode)
                txtRateUOM.Tag = Val(RetType.UOMId)
                txtUOM.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Composition lookup. After a pick, focus goes to item code if it is enabled and otherwise to
    ''' rate; Add and Edit disable item code, so while entering a record the jump is to rate.
    ''' </summary>
    Private Sub ContentHelp()
        Dim clsGblSrch As New clsGblSearch
        Dim RetType As New clsGblSearch.ContentType
        RetType = clsGblSrch.ContentMaster(Trim(txtContent.Text), True, "F", True)
        If RetType.Ret = True Then
            txtContent.Text = Trim(RetType.Content)
            txtContent.Tag = Val(RetType.ContentId)
            If txtITCode.Enabled = True Then
                txtITCode.Focus()
            Else
                txtRate.Focus()
            End If

        End If
    End Sub
    Private Sub txtContent_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtContent.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            ContentHelp()
        End If
    End Sub
    ''' <summary>
    ''' Count lookup that stores the count id in txtCntcns.Tag. RepPrintNew reads that id as a
    ''' filter, while FabricSave sends CountID as 0 whatever is chosen.
    ''' </summary>
    Private Sub CntcnsHelp()
        Dim clsGblSrch As New clsGblSearch
        Dim RetType As New clsGblSearch.CountType
        RetType = clsGblSrch.CountMaster(Trim(txtCntcns.Text), True)
        If RetType.Ret = True Then
            txtCntcns.Text = Trim(RetType.CntCns)
            txtCntcns.Tag = Val(RetType.CountId)
            txtUserCode.Focus()
        End If
    End Sub
    Private Sub txtcntCns_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcntCns.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            CntcnsHelp()
        End If
    End Sub
    ''' <summary>
    ''' Buyer lookup through BuyerHelp. A pick fills the box with the short code and stores the
    ''' buyer id in Tag, then moves focus to the reference box.
    ''' </summary>
    Private Sub UserCodeHelp()
        Dim clsGblSrch As New clsGblSearch
        Dim RetType As New clsGblSearch.BuyerType
        RetType = clsGblSrch.BuyerHelp(Trim(txtUserCode.Text), False, 0)
        If RetType.Ret = True Then

            txtUserCode.Text = Trim(RetType.ShCode)
            txtUserCode.Tag = Val(RetType.BuyerId)
            txtReference.Focus()
        End If
    End Sub
    Private Sub txtUserCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserCode.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            UserCodeHelp()
        End If
    End Sub
    ''' <summary>
    ''' The item code lookup runs only outside New mode. In Edit mode the box is disabled, so in
    ''' practice this fires from the idle state.
    ''' </summary>
    Private Sub txtITCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtITCode.KeyDown
        If Optype <> "New" Then
            If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
                Retrieve()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads an existing fabric into the form through ItemCodeRet. If a fabric type or composition
    ''' is already chosen, its id narrows the lookup. For example, type id 4 and content id 7 give "
    ''' And T.TypeID= 4 And C.ContentID=7", which refers to the T and C table aliases.
    ''' </summary>
    Private Sub Retrieve()
        ' Retrieve is refused in New and Edit, so a lookup cannot replace a record that is being
        ' entered.
        If Optype = "New" Or Optype = "Edit" Then
            Exit Sub
        End If
        Dim sStr As String
        Dim sBuyStr As String
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim objRecv As New WovenServ.WovenService
        Dim DsHead As New DataSet
        Dim clsGblSrch As New clsGblSearch
        Dim RetType As New clsGblSearch.ItemCodeType
        Dim sXsl As String
        ' sStr starts as Nothing, which VB string concatenation treats as empty, so with neither
        ' id chosen ItemCodeRet receives no extra filter.
        If Val(txtFabricType.Tag) <> 0 Then
            sStr = sStr & " And T.TypeID= " & Val(txtFabricType.Tag)
        End If
        If Val(txtContent.Tag) <> 0 Then
            sStr = sStr & " And C.ContentID=" & Val(txtContent.Tag)
        End If

        RetType = clsGblSrch.ItemCodeRet(Trim(txtITCode.Text), sStr, True, 5, "O")
        If RetType.Ret = True Then
            txtITCode.Text = Trim(RetType.ItemCode)
            txtITCode.Tag = Val(RetType.FabId)
            txtFabricType.Text = Trim(RetType.Fabric)
            txtFabricType.Tag = Val(RetType.TypeId)
            ' The content id is stored as trimmed text here, not through Val. Later reads pass it
            ' through Val, so the stored form does not matter.
            txtContent.Tag = Trim(RetType.Contentid)
            txtContent.Text = Trim(RetType.Composition)
            ' Numbers are reformatted for display. A rate of 12.5 shows as "12.500" and an opening
            ' stock of 12.5 as "12.50". Val turns a missing value into 0, which shows as "0.000".
            txtRate.Text = Format(Val(RetType.Rate), "#0.000")
            txtOpStock.Text = Format(Val(RetType.OpStock), "#0.00")
            txtGSM.Text = Format(Val(RetType.GSM), "#0.000")
            txtRateUOM.Text = Trim(RetType.RateUOMCode)
            txtRateUOM.Tag = Val(RetType.RateUOMId)
            txtUOM.Text = Trim(RetType.UOMCode)
            txtUOM.Tag = Val(RetType.UOMID)
            ' The toolbar switches to its edit/delete layout. If ChkDel reports a match for this
            ' fabric in tblFabspec, Buttons(2) is hidden, which also blocks F6 in the KeyDown
            ' handler because that shortcut checks visibility.
            ToolbarWhenEditOrDelete(tbrGeneral)
            If ChkDel() = True Then
                tbrGeneral.Buttons.Item(2).Visible = False
            End If
            ' Every box is disabled after a load, so a change requires the Edit button, which
            ' calls Ena_Head, Ena_Det and Ena_CBO with True again.
            Ena_Head(False)
            Ena_Det(False)
            Ena_CBO(False)
            txtITCode.ReadOnly = False
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Handles New, Edit and Delete the same way. It validates, builds a one-row table tblFabricMst
    ''' inside a DataSet named FabricMst, serializes it with GetXMLDoc and passes it to
    ''' FabricMstSave, which receives the mode in the row's Optype column. History is written only
    ''' after the reply is accepted; then the form is reset, or kept in New mode if the user asks.
    ''' </summary>
    Private Sub FabricSave()
        Dim I As Integer
        Dim sStr As String
        Dim sBuyStr As String
        Dim Id As Long
        Dim dtMst As DataTable
        Dim dtHst As DataTable
        Dim dtRw As DataRow
        Dim ds As DataSet
        Dim dsIns As DataSet
        Dim Xsl As String
        Dim objSave As WovenServ.WovenService
        Dim ItemCode As String
        Dim Dt As String
        Dim SaveStr As String
        Dim SaveString As String
        Dim XmlDoc As System.Xml.XmlDocument
        Dim sUserCode As String
        ' A validation failure returns before the wait cursor is set or any service object is
        ' created.
        If valid_Tosave() = False Then
            Exit Sub
        End If
        ' In New mode, the FabCode parameter for the current company is appended to the typed user
        ' code. For example, "AB" with the parameter "X1" becomes "ABX1". sUserCode keeps the
        ' suffix so it can be cut off again at the end.
        If Optype = "New" Then
            sUserCode = Trim(gblParameterValue("FabCode", Val(gblCompDet.CompanyId)))
            txtUserCode.Text = Trim(txtUserCode.Text) & Trim(sUserCode)
        End If

        ds = New DataSet("FabricMst")
        objSave = New WovenServ.WovenService()
        Me.Cursor = Cursors.WaitCursor
        dtMst = New DataTable("tblFabricMst")
        ' These column names and types are what FabricMstSave receives in the XML, so renaming or
        ' retyping a column changes the data the service reads.
        With dtMst
            .Columns.Add("FabID", Type.GetType("System.Int32"))
            .Columns.Add("TypeID", Type.GetType("System.Int32"))
            .Columns.Add("ContentID", Type.GetType("System.Int32"))
            .Columns.Add("Width", Type.GetType("System.String"))
            .Columns.Add("CountID", Type.GetType("System.Int32"))
            .Columns.Add("WeavenID", Type.GetType("System.Int32"))
            .Columns.Add("Color", Type.GetType("System.String"))
            .Columns.Add("Rate", Type.GetType("System.Double"))
            .Columns.Add("OpStock", Type.GetType("System.Double"))
            .Columns.Add("OpStockA", Type.GetType("System.Double"))
            .Columns.Add("OpStockB", Type.GetType("System.Double"))
            .Columns.Add("StockQty", Type.GetType("System.Double"))
            .Columns.Add("Active", Type.GetType("System.String"))
            .Columns.Add("Unit", Type.GetType("System.String"))
            .Columns.Add("SecUnit", Type.GetType("System.String"))
            .Columns.Add("ItemCode", Type.GetType("System.String"))
            .Columns.Add("UserCode", Type.GetType("System.String"))
            .Columns.Add("WidthUnit", Type.GetType("System.String"))
            .Columns.Add("LstUpdtOn", Type.GetType("System.String"))
            .Columns.Add("Reference", Type.GetType("System.String"))
            .Columns.Add("GSM", Type.GetType("System.Double"))
            .Columns.Add("RateUOMID", Type.GetType("System.Int32"))
            .Columns.Add("UOMID", Type.GetType("System.Int32"))
            .Columns.Add("Optype", Type.GetType("System.String"))

        End With

        dtRw = dtMst.NewRow()
        ' FabID comes from txtITCode.Tag. It is 0 for a fresh record, because ClearControl empties
        ' the Tag, and it is the retrieved id for Edit and Delete.
        dtRw("FabID") = Val(txtITCode.Tag)
        dtRw("TypeID") = Val(txtFabricType.Tag)
        dtRw("ContentID") = Val(txtContent.Tag)
        ' The rate is rounded to three places as text, and the Double column converts it back.
        ' "12.3456" gives "12.346". A zero rate formats as ".000", which converts to 0.
        dtRw("Rate") = Format(Val(txtRate.Text), "#.000")
        dtRw("OpStock") = Format(Val(txtOpStock.Text), "#0.00")
        dtRw("ItemCode") = Trim(txtITCode.Text)
        ' These fields belong to the group box hidden at load. Apart from Active, which follows
        ' chkActive, they are sent as fixed blanks and zeros whatever their controls hold.
        dtRw("Width") = ""
        dtRw("CountID") = 0
        dtRw("WeavenID") = 0
        dtRw("Color") = ""
        dtRw("OpStockA") = 0
        dtRw("OpStockB") = 0
        dtRw("StockQty") = 0
        dtRw("Active") = IIf(chkActive.Checked, "Y", "N")
        dtRw("Unit") = ""
        dtRw("SecUnit") = ""
        dtRw("UserCode") = ""
        dtRw("WidthUnit") = ""
        ' Builds a date stamp by padding a month or day below 10 with a leading zero. A month of 3
        ' and a day of 7 become "03" and "07", so the stamp is the four-digit year followed by
        ' "0307".
        Dt = Year(Today) & IIf(Month(Today) < 10, "0" & CType(Month(Today), String), Month(Today)) & IIf(Day(Today) < 10, "0" & CType(Day(Today), String), Day(Today))
        ' DataRow lookup by column name ignores case, so "LstUpDtOn" here and "OpType" below reach
        ' the columns declared as "LstUpdtOn" and "Optype".
        dtRw("LstUpDtOn") = Dt
        dtRw("Reference") = ""
        dtRw("GSM") = Val(txtGSM.Text)
        dtRw("RateUOMID") = Val(txtRateUOM.Tag)
        dtRw("UOMID") = Val(txtUOM.Tag)
        dtRw("OpType") = Optype

        dtMst.Rows.Add(dtRw)

        ds.Tables.Add(dtMst)

        SaveStr = CreateFileName("FabricMstSave")

        objSave = New WovenServ.WovenService
        Try
            ' Any exception from the call restores the cursor, shows the message and abandons the
            ' save before history is written or the form is reset.
            SaveString = objSave.FabricMstSave(GetXMLDoc(ds), SaveStr)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default
        ' A reply with a numeric value, such as "105", is taken as the item code and shown in
        ' txtITCode. A non-blank reply whose Val is 0, such as text starting with a letter, is
        ' shown as an error and stops the save before history. A blank reply goes on as a success
        ' with no code shown.
        If Val(SaveString) <> 0 Then
            txtITCode.Text = Val(SaveString)
        End If
        If Trim(SaveString) <> "" And Val(SaveString) = 0 Then
            MsgBox(SaveString, MsgBoxStyle.Critical, Me.Text)
            Exit Sub

        End If
        ' HistorySave reads Optype, the fabric type text and the track-changes note, so it must
        ' run before Init clears them.
        HistorySave()
        If Optype <> "Delete" Then
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
            ' After a delete, Init wipes the form and the method returns without the New-mode
            ' prompt.
            Init()
            Exit Sub
        End If
        If Optype = "New" Then

            If MsgBox("Do U Want to Continue in Same Mode ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                ' Removes the suffix added before saving by cutting Len(sUserCode) characters from
                ' the end. "ABX1" with the suffix "X1" becomes "AB", so the next record starts
                ' from the typed part again.
                txtUserCode.Text = Microsoft.VisualBasic.Left(txtUserCode.Text, Len(txtUserCode.Text) - Len(sUserCode))
                NewMode()
                ' NewMode leaves field contents alone, and this line keeps the id returned by the
                ' service in txtITCode.Tag, which is the value the Print button checks.
                txtITCode.Tag = Val(SaveString)
            Else
                Init()
            End If
        Else
            Init()
        End If
        objSave.Dispose()
    End Sub
    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, each showing a message box and
    ''' marking the box with ShowError. The order is fabric type id, composition id, rate UOM id
    ''' (only when the rate is positive), then UOM id. A blank rate or "0" needs no rate UOM, but
    ''' "1.5" with no rate UOM fails. Every test reads the Tag id, not the visible text.
    ''' </summary>
    Private Function valid_Tosave() As Boolean
        valid_Tosave = False
        Dim Str As String
        If Val(txtFabricType.Tag) = 0 Then
            MsgBox("Please Select the FabricType ", MsgBoxStyle.Critical, "Fabric Master")
            Str = "Please Select the FabricType "
            ShowError(txtFabricType, Str)
            Exit Function
        End If
        If Val(txtContent.Tag) = 0 Then
            MsgBox("Please Select the Composition", MsgBoxStyle.Critical, "Fabric Master")
            Str = "Please Select the Content "
            ShowError(txtContent, Str)
            ' Focus is moved only when the box can take it; calling Focus on a disabled control
            ' has no effect.
            If txtContent.Enabled = True Then
                txtContent.Focus()
            End If
            Exit Function
        End If
        ' Val of a blank rate is 0, so the rate UOM becomes required only once a positive rate has
        ' been typed.
        If Val(txtRate.Text) > 0 Then
            If Val(txtRateUOM.Tag) = 0 Then
                MsgBox("Please Select the RateUOM", MsgBoxStyle.Critical, "Fabric Master")
                Str = "Please Select the RateUOM "
                ShowError(txtRateUOM, Str)
                If txtRateUOM.Enabled = True Then
                    txtRateUOM.Focus()
                End If
                Exit Function
            End If
        End If


        If Val(txtUOM.Tag) = 0 Then
            MsgBox("Please Select the UOM", MsgBoxStyle.Critical, "Fabric Master")
            Str = "Please Select the UOM "
            ShowError(txtUOM, Str)
            If txtUOM.Enabled = True Then
                txtUOM.Focus()
            End If
            Exit Function
        End If


        valid_Tosave = True
    End Function
    ''' <summary>
    ''' Weave lookup: ItemTypeMaster with "W" fills txtFabricName and stores the type id in its Tag.
    ''' That id is read only as a filter by RepPrintNew, because FabricSave sends WeavenID as 0.
    ''' </summary>
    Private Sub WeavenHelp()
        Dim clsGblSrch As New clsGblSearch
        Dim RetType As New clsGblSearch.ItemType
        RetType = clsGblSrch.ItemTypeMaster(Trim(txtFabricName.Text), True, "W", True)
        If RetType.Ret = True Then
            txtFabricName.Text = Trim(RetType.ItemType)
            txtFabricName.Tag = Val(RetType.TypeId)
            If txtCntcns.ReadOnly = False Then
                txtCntcns.Focus()
            End If

        End If
    End Sub
    Private Sub txtFabricName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFabricName.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            WeavenHelp()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves through width, rate, opening stock, GSM and rate UOM, where Enter opens the
    ''' lookup instead of moving on.
    ''' </summary>
    Private Sub txtWidth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWidth.KeyDown
        If e.KeyCode = Keys.Return Then
            txtRate.Focus()
        End If
    End Sub
    Private Sub txtRate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRate.KeyDown
        If e.KeyCode = Keys.Return Then
            txtOpStock.Focus()

        End If
    End Sub


    ''' <summary>
    ''' Rate keystrokes go through CheckNumber with 3, the same number of decimals the rate is
    ''' formatted to; returning True in Handled drops the key. Opening stock below passes 2,
    ''' matching its "#0.00" format.
    ''' </summary>
    Private Sub txtRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRate.KeyPress
        Dim FramNO As Long
        Dim clsGblSrch As New clsGblSearch
        e.Handled = clsGblSrch.CheckNumber(txtRate.Text, 3, e)
    End Sub
    Private Sub txtOpStock_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOpStock.KeyPress
        Dim FramNO As Long
        Dim clsGblSrch As New clsGblSearch
        e.Handled = clsGblSrch.CheckNumber(txtOpStock.Text, 2, e)
    End Sub

    ''' <summary>
    ''' When a lookup box is emptied by typing, its Tag id is cleared as well, so validation and the
    ''' report filters stop using the old selection. Otherwise the Tag changes only when a lookup
    ''' pick is made.
    ''' </summary>
    Private Sub txtcntCns_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcntCns.KeyUp
        If Len(txtCntcns.Text) = 0 Then
            txtCntcns.Tag = ""
        End If
    End Sub

    Private Sub txtFabricType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFabricType.KeyUp
        If Len(txtFabricType.Text) = 0 Then
            txtFabricType.Tag = ""
        End If
    End Sub
    Private Sub txtContent_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtContent.KeyUp
        If Len(txtContent.Text) = 0 Then
            txtContent.Tag = ""
        End If

    End Sub
    Private Sub txtITCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtITCode.KeyUp
        If Len(txtITCode.Text) = 0 Then
            txtITCode.Tag = ""
        End If
    End Sub
    Private Sub txtFabricName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFabricName.KeyUp
        If Len(txtFabricName.Text) = 0 Then
            txtFabricName.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Focused lookup boxes get a pale highlight, and their Leave or LostFocus handlers set them
    ''' back to white.
    ''' </summary>
    Private Sub txtFabricType_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFabricType.GotFocus
        Dim RGBVal As Integer
        RGBVal = RGB(247, 254, 214)
        txtFabricType.BackColor = System.Drawing.ColorTranslator.FromOle(RGBVal)
    End Sub
    Private Sub txtCntcns_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCntcns.GotFocus
        txtCntcns.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub
    Private Sub txtContent_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtContent.GotFocus
        txtContent.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub
    Private Sub txtFabricName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFabricName.GotFocus
        txtFabricName.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    ''' <summary>
    ''' Besides restoring white, losing focus calls DisposeError, the same call made by the other
    ''' lookup boxes' LostFocus handlers.
    ''' </summary>
    Private Sub txtFabricName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFabricName.LostFocus
        txtFabricName.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
        DisposeError()
    End Sub

    Private Sub txtITCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtITCode.GotFocus
        txtITCode.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub
    Private Sub txtUserCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserCode.GotFocus
        txtUserCode.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    ''' <summary>
    ''' Trims the text and strips minus signs so a width cannot be typed as negative. Assigning Text
    ''' raises TextChanged again, but the second pass finds nothing left to change.
    ''' </summary>
    Private Sub txtWidth_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWidth.TextChanged
        Dim Str As String
        Str = Trim(txtWidth.Text)
        txtWidth.Text = Str.Replace("-", "")
    End Sub

    Private Sub txtITCode_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtITCode.HandleCreated

    End Sub

    ''' <summary>
    ''' Function-key shortcuts build click arguments for a fixed toolbar index and call the toolbar
    ''' handler only if that button is visible. The Toolbar helpers and ChkDel therefore also decide
    ''' which keys work, and the Tag of the button at each index decides the action. F10 does
    ''' nothing.
    ''' </summary>
    Private Sub frmFabricMst_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then
            Dim e1 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then tbrGeneral_ButtonClick(sender, e1)
        End If
        If e.KeyCode = Keys.F3 Then
            Dim e1 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then tbrGeneral_ButtonClick(sender, e1)
        End If
        If e.KeyCode = Keys.F5 Then
            Dim e1 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then tbrGeneral_ButtonClick(sender, e1)
        End If
        If e.KeyCode = Keys.F6 Then
            Dim e1 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible = True Then tbrGeneral_ButtonClick(sender, e1)
        End If
        If e.KeyCode = Keys.F7 Then
            Dim e1 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9))
            If tbrGeneral.Buttons(9).Visible = True Then tbrGeneral_ButtonClick(sender, e1)
        End If
        If e.KeyCode = Keys.F8 Then
            Dim e1 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible = True Then tbrGeneral_ButtonClick(sender, e1)
        End If
        If e.KeyCode = Keys.F9 Then
            Dim e1 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible = True Then tbrGeneral_ButtonClick(sender, e1)
        End If
        If e.KeyCode = Keys.F10 Then
        End If
        If e.KeyCode = Keys.F2 Then
            Dim e1 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible = True Then tbrGeneral_ButtonClick(sender, e1)
        End If
    End Sub


    Private Sub txtFabricType_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFabricType.LostFocus
        DisposeError()
    End Sub

    Private Sub txtContent_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtContent.LostFocus
        DisposeError()
    End Sub
    Private Sub txtCntcns_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCntcns.LostFocus
        DisposeError()
    End Sub
    Private Sub txtColor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtColor.LostFocus
        DisposeError()
    End Sub
    Private Sub txtWidth_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWidth.LostFocus
        DisposeError()
    End Sub

    ''' <summary>
    ''' Clicking a caption label opens the same lookup as Enter or F2 in its box; Label4 runs
    ''' Retrieve, with its mode check.
    ''' </summary>
    Private Sub lblFabrictype_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFabrictype.Click
        FabricTypeHelp()
    End Sub

    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click
        ContentHelp()
    End Sub


    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        WeavenHelp()
    End Sub

    Private Sub Label6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label6.Click
        CntcnsHelp()
    End Sub

    Private Sub Label4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.Click
        Retrieve()
    End Sub

    Private Sub Label5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.Click
        UserCodeHelp()
    End Sub
    Private Sub txtUserCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserCode.LostFocus
        txtUserCode.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub
    Private Sub txtWidth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWidth.KeyPress
        Dim FramNO As Long
        Dim clsGblSrch As New clsGblSearch
        e.Handled = clsGblSrch.CheckNumber(txtWidth.Text, 3, e)
    End Sub
    ''' <summary>
    ''' F2 opens the color lookup. Enter continues the chain that starts at reference: color,
    ''' primary unit, secondary unit, then width.
    ''' </summary>
    Private Sub txtColor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtColor.KeyDown
        If e.KeyCode = Keys.F2 Then
            colorHelp()
        End If
        If e.KeyCode = Keys.Return Then
            cboPrimaryUnit.Focus()
        End If
    End Sub

    Private Sub cboPrimaryUnit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboPrimaryUnit.KeyDown
        If e.KeyCode = Keys.Return Then
            cboSecondaryUnit.Focus()
        End If
    End Sub

    Private Sub cboSecondaryUnit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSecondaryUnit.KeyDown
        If e.KeyCode = Keys.Return Then
            txtWidth.Focus()
        End If
    End Sub

    Private Sub txtOpStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtOpStock.KeyDown
        If e.KeyCode = Keys.Return Then
            txtGSM.Focus()

        End If
    End Sub

    Private Sub frmFabricMst_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

    End Sub

    Private Sub txtCntcns_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCntcns.TextChanged

    End Sub

    Private Sub txtReference_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtReference.KeyDown
        If e.KeyCode = Keys.Return Then
            txtColor.Focus()
        End If
    End Sub
    ''' <summary>
    ''' RepPrint writes Report.html and this handler shows it in frmReports. If RepPrint fails
    ''' before deleting the old file, the viewer opens the previous report.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        RepPrint()
        Dim frm As New frmReports
        frm.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
        frm.Show()

    End Sub

    ''' <summary>
    ''' Lists fabrics whose fields match the filled-in boxes by visible text. Each non-blank box
    ''' adds a condition with single quotes doubled, so a type typed as Men's becomes "and ItemType
    ''' = 'Men''s'". RepFabricMst receives the trimmed condition string. The reply is parsed once to
    ''' check it, converted again through GetDataSet with a report file name, and written out as an
    ''' HTML table.
    ''' </summary>
    Private Sub RepPrint()
        Dim objFab As New WovenServ.WovenService()
        Dim dsRep As New DataSet
        Dim xmlStr As String
        Dim xmlDoc As New System.Xml.XmlDocument()
        Dim objRep As New WovenServ.WovenService()
        Dim dsRep1 As New DataSet
        Dim Xsl As String
        Dim sStr As String
        Dim i As Long
        Dim Str As String
        Dim Str1 As String
        Dim Id As Long
        Dim Fabric As String
        Me.Cursor = Cursors.WaitCursor
        Try
            xmlStr = Nothing
            Dim Bal As Double
            Dim Total As Double
            sStr = Nothing
            Dim sWidthUnit As String
            Dim sSecUnit As String
            Dim D1 As String
            Dim D2 As String
            Dim lQry As String
            Dim sQry As String
            D1 = ""
            If Trim(txtFabricType.Text) <> "" Then
                D1 = D1 & "and ItemType = '" & Replace(Trim(txtFabricType.Text), "'", "''") & "'"
            End If
            If Trim(txtContent.Text) <> "" Then
                D1 = D1 & "and Content = '" & Replace(Trim(txtContent.Text), "'", "''") & "'"
            End If
            If Trim(txtFabricName.Text) <> "" Then
                D1 = D1 & "and WeavenType = '" & Replace(Trim(txtFabricName.Text), "'", "''") & "'"
            End If
            If Trim(txtCntcns.Text) <> "" Then
                D1 = D1 & "and counts = '" & Replace(Trim(txtCntcns.Text), "'", "''") & "'"
            End If
            If Trim(txtITCode.Text) <> "" Then
                D1 = D1 & "and ItemCode = '" & Replace(Trim(txtITCode.Text), "'", "''") & "'"
            End If
            If Trim(txtUserCode.Text) <> "" Then
                D1 = D1 & "and usercode = '" & Replace(Trim(txtUserCode.Text), "'", "''") & "'"
            End If
            If Trim(txtReference.Text) <> "" Then
                D1 = D1 & "and reference = '" & Replace(Trim(txtReference.Text), "'", "''") & "'"
            End If
            If Trim(txtColor.Text) <> "" Then
                D1 = D1 & "and color = '" & Replace(Trim(txtColor.Text), "'", "''") & "'"
            End If

            xmlStr = objFab.RepFabricMst(Trim(D1)).OuterXml

            sStr = ""
            Str = ""


            Str = "<Html><Body><Center > <Font Face=Verdana><B>  Fabric Details </B></Font></Center> </H2><Center><TABLE border=1 cellspacing = 0 width=800 bordercolordark=white bordercolorlight=gray> "
            xmlDoc.LoadXml(xmlStr)
            dsRep = cnvtToDs(xmlDoc)

        Catch Ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(Ex.Message(), MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        Dim FileName As String
        FileName = CreateFileName("FabricReport")
        dsRep = GetDataSet(xmlStr, FileName)
        Me.Cursor = Cursors.Default

        ' The old report is deleted first; Dir returns an empty string when the file is missing,
        ' so Kill runs only when the file exists.
        If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then
            Kill(Application.CommonAppDataPath & "\Report.html")
        End If
        Try
            Dim FStr As New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            Dim sw As New StreamWriter(FStr)
            Dim tabCount As Long
            Dim DgDr As DataRow
            If dsRep.Tables.Count <> 0 Then
                ' Rows(0) is read as soon as a table exists, so an empty first table throws here.
                ' The Catch then reports it, leaving Report.html created but empty.
                DgDr = dsRep.Tables(0).Rows(0)
                Str = Str & " <TR><TD Width = 30 > <Font Face=Verdana size=1> S.No   &nbsp; </FONT> </TD> "
                Str = Str & " <TD Width = 150 > <Font Face=Verdana size=1> Fabric Type   &nbsp; </FONT> </TD> "
                Str = Str & " <TD Width = 150 > <Font Face=Verdana size=1> content   &nbsp; </FONT> </TD> "
                Str = Str & " <TD Width = 150 > <Font Face=Verdana size=1> Reference &nbsp; </FONT> </TD> "
                Str = Str & " <TD Width = 150 > <Font Face=Verdana size=1> Count  &nbsp; </FONT> </TD> "
                Str = Str & " <TD Width = 150 > <Font Face=Verdana size=1> WeaveType   &nbsp; </FONT> </TD> "
                Str = Str & " <TD Width = 150 > <Font Face=Verdana size=1> Width   &nbsp; </FONT> </TD> "
                Str = Str & " <TD Width = 150 > <Font Face=Verdana size=1> Color   &nbsp; </FONT> </TD> "
                Str = Str & " <TD Width = 150 > <Font Face=Verdana size=1> Unit   &nbsp; </FONT> </TD> "
                Str = Str & " <TD Width = 150 > <Font Face=Verdana size=1> TotalQty  &nbsp; </FONT> </TD> "
                Str = Str & " <TD Width = 150 > <Font Face=Verdana size=1> Active   &nbsp; </FONT> </TD> "
                Str = Str & " <TD Width = 150 > <Font Face=Verdana size=1> ItemCode  &nbsp; </FONT> </TD> "
                Str = Str & " <TD Width = 150 > <Font Face=Verdana size=1> UserCode   &nbsp; </FONT> </TD></TR> "
                ' The fabric type is printed only when it differs from the previous row. Types A,
                ' A, B print as A, blank, B, so the grouping shows only when rows arrive sorted by
                ' type.
                Str1 = dsRep.Tables(0).Rows(0).Item("ItemType")
                Dim Dr As DataRow
                For tabCount = 0 To dsRep.Tables(0).Rows.Count - 1
                    Dr = dsRep.Tables(0).Rows(tabCount)
                    Str = Str & " <TR><TD Width = 30 align = center><Font Face=Verdana size=1 Color=Black align = Center>" & Val(tabCount) + 1 & "&nbsp;</FONT> </TD>"
                    If tabCount > 0 And Str1 = dsRep.Tables(0).Rows(tabCount).Item("ItemType") Then
                        Str = Str & " <TD  Width = 150><Font Face=Verdana size=1 Color=Black>&nbsp;</FONT> </TD>"
                    Else
                        Str = Str & " <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(Dr("ItemType"))) & "&nbsp;</FONT> </TD>"
                        Str1 = dsRep.Tables(0).Rows(tabCount).Item("ItemType")
                    End If
                    Str = Str & " <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(Dr("Content"))) & "&nbsp;</FONT> </TD>"
                    Str = Str & " <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(Dr("Reference"))) & "&nbsp;</FONT> </TD>"
                    Str = Str & " <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(Dr("Counts"))) & "&nbsp;</FONT> </TD>"
                    Str = Str & " <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(Dr("WeavenType"))) & "&nbsp;</FONT> </TD>"
                    Str = Str & " <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(Dr("Width"))) & "&nbsp;</FONT> </TD>"
                    Str = Str & " <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(Dr("Color"))) & "&nbsp;</FONT> </TD>"
                    Str = Str & " <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(Dr("WidthUnit"))) & "&nbsp;</FONT> </TD>"
                    Str = Str & " <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(Dr("TotalQty"))) & "&nbsp;</FONT> </TD>"
                    ' Active is shown as YES only when the trimmed value is "Y"; any other value
                    ' prints NO.
                    Str = Str & " <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & IIf(Trim(Dr("Active")) = "Y", "YES", "NO") & "&nbsp;</FONT> </TD>"
                    Str = Str & " <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(Dr("ItemCode"))) & "&nbsp;</FONT> </TD>"
                    Str = Str & " <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(Dr("UserCode"))) & "&nbsp;</FONT> </TD></TR>"
                    Dr = Nothing
                Next
                Str = Str & " </Table><P></P> <Center>"
                DgDr = Nothing

            End If
            Str = Str & "  </Body></Html>"
            sw.Write(Str)
            sw.Close()
            FStr.Close()


        Catch Ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(Ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Gathers matching fabrics in batches through the RetItemCode stored procedure and writes the
    ''' same table layout to Report.html. It returns True only when the table was written. Filters
    ''' use ids from the Tags, quoted as text (" and TypeId = '4'"), plus item code and color text
    ''' with quotes doubled.
    ''' </summary>
    Private Function RepPrintNew() As Boolean
        Dim ds As DataSet
        Dim dsIns As DataSet
        Dim i As Integer
        Dim Xsl As String
        Dim nGuid As String = "F"
        Dim k As Long
        Dim sQry As String
        Dim Xquery As Boolean = False
        Dim lQry As String
        Dim sb As New System.Text.StringBuilder
        Dim D1 As String
        Dim D2 As String
        Dim str As String
        Dim str1 As String
        Dim Bal As Double
        Dim Total As Double
        Dim filePath As String
        Dim lCnt As Integer = 0
        Dim oDs As DataSet
        Dim nDs As DataSet
        Dim sXml As String

        Dim objCnt As WovenServ.WovenService
        Dim sDesc As WovenServ.WovenService
        Dim xmlDoc As New System.Xml.XmlDocument()
        Dim objItm As New WovenServ.WovenService()
        Dim dsS As New DataSet()
        Dim xmlItme As New System.Xml.XmlDocument
        Dim xmlStr As String
        Dim oXml As System.Xml.XmlDocument
        Dim op As String
        Dim Params() As WovenServ.SqlParameter
        Dim pQry As WovenServ.SqlParameter
        Dim Pguid As WovenServ.SqlParameter
        Dim sOpt As String
        Dim sWidthUnit As String
        Dim sQry1 As String
        Dim sSecUnit As String
        Dim sItemCode As String
        Dim sTarget As String
        Dim Uid As Integer
        Try
            xmlStr = Nothing
            str = Nothing
            sQry1 = ""
            If Val(txtFabricType.Tag) <> 0 Then
                sQry1 = sQry1 & " and TypeId = '" & Val(txtFabricType.Tag) & "'"
            End If
            If Val(txtContent.Tag) <> 0 Then
                sQry1 = sQry1 & " and ContentId = '" & Val(txtContent.Tag) & "'"
            End If
            If Val(txtFabricName.Tag) <> 0 Then
                sQry1 = sQry1 & " and WeavenId = '" & Val(txtFabricName.Tag) & "'"
            End If
            If Val(txtCntcns.Tag) <> 0 Then
                sQry1 = sQry1 & " and countId = '" & Val(txtCntcns.Tag) & "'"
            End If

            If Trim(txtITCode.Text) <> "" Then
                sQry1 = sQry1 & " and ItemCode = '" & Replace(Trim(txtITCode.Text), "'", "''") & "'"
            End If
            If Trim(txtColor.Text) <> "" Then
                sQry1 = sQry1 & " and color = '" & Replace(Trim(txtColor.Text), "'", "''") & "'"
            End If

            Dim Item As String = " Select ItemCode,ItemType,Content,Reference,counts,weavenType,width,Color, WidthUnit,StockQty+opStock as TotalQty ,Active,UserCode  From FabricMst where FabId <> 0 " & Trim(sQry1)
            If Cancel = True Then Exit Function
TopRtn:

            ' Inserts the row limit after the keyword. Left of the trimmed query gives "Select ",
            ' and Mid from character 8 of the untrimmed query, which starts with a space, gives "
            ' ItemCode,...". The result is "Select  Top 5000  ItemCode,...".
            Dim nQry As String = Microsoft.VisualBasic.Left(Trim(Item), 7) & " Top 5000 " & Mid(Item, 8, Len(Item))
            pQry = New WovenServ.SqlParameter
            pQry.ParameterName = "@Qry"
            pQry.DbType = WovenServ.DbType.String
            pQry.Value = nQry

            Pguid = New WovenServ.SqlParameter
            Pguid.ParameterName = "@Guid"
            Pguid.DbType = WovenServ.DbType.String
            ' @Guid is "F" for the first call; each later call sends the value the procedure
            ' returned in its second table.
            Pguid.Value = nGuid

            Try

                ReDim Params(1)
                Params(0) = pQry
                Params(1) = Pguid

                ' A failed call only shows the message. op stays Nothing, LoadXml then throws, and
                ' the outer Catch reports that and returns.
                op = objItm.FillDatasetFromProcedure("RetItemCode", Params).OuterXml
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            xmlItme.LoadXml(op)
            dsS = cnvtToDs(xmlItme)


            ' A usable reply has a data table plus a second table whose first cell is the next
            ' guid. Fewer than two tables ends with "Records Not Found".
            If dsS.Tables.Count < 2 Then
                MsgBox("Records Not Found", MsgBoxStyle.Information, Me.Text)
                Exit Function
            Else


                ' The first batch clones the reply's schema into ds, and every batch's rows are
                ' then imported into it.
                If nGuid = "F" Then
                    ds = dsS.Clone
                End If
                nGuid = dsS.Tables(1).Rows(0).Item(0)
                For i = 0 To dsS.Tables(0).Rows.Count - 1
                    ds.Tables(0).ImportRow(dsS.Tables(0).Rows(i))
                Next
                ' A batch of exactly 5000 rows sends another request with the new guid; a shorter
                ' batch ends the loop.
                If dsS.Tables(0).Rows.Count = 5000 Then
                    GoTo TopRtn
                End If
                If dsS.Tables(0).Rows.Count = 5000 Then
                    GoTo TopRtn
                End If


            End If

            str = ""
            str1 = ""

            sb.Append( _
                 "<Html><Body><H2 Align=Center > <Font Face=Verdana>  Fabric Master </Font> </H2><Center><TABLE border=1 cellspacing = 0 width=750> ")

        Catch Ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(Ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try
        ' Report.html is removed before rewriting, as in RepPrint.
        If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then
            Kill(Application.CommonAppDataPath & "\Report.html")
        End If
        Try
            Dim tabCount As Long
            Dim DgDr As DataRow
            If ds.Tables.Count <> 0 Then
                ' As in RepPrint, Rows(0) throws on an empty first table, and the Catch reports
                ' it.
                DgDr = ds.Tables(0).Rows(0)
                sb.Append(" <TR><TD Width = 30 > <Font Face=Verdana size=1> S.No   &nbsp; </FONT> </TD> ")
                sb.Append(" <TD Width = 150 > <Font Face=Verdana size=1> Fabric Type   &nbsp; </FONT> </TD> ")
                sb.Append(" <TD Width = 150 > <Font Face=Verdana size=1> content   &nbsp; </FONT> </TD> ")
                sb.Append(" <TD Width = 150 > <Font Face=Verdana size=1> Reference &nbsp; </FONT> </TD> ")
                sb.Append(" <TD Width = 150 > <Font Face=Verdana size=1> Count  &nbsp; </FONT> </TD> ")
                sb.Append(" <TD Width = 150 > <Font Face=Verdana size=1> WeaveType   &nbsp; </FONT> </TD> ")
                sb.Append(" <TD Width = 150 > <Font Face=Verdana size=1> Width   &nbsp; </FONT> </TD> ")
                sb.Append(" <TD Width = 150 > <Font Face=Verdana size=1> Color  &nbsp; </FONT> </TD> ")
                sb.Append(" <TD Width = 150 > <Font Face=Verdana size=1> Unit   &nbsp; </FONT> </TD> ")
                sb.Append(" <TD Width = 150 > <Font Face=Verdana size=1> TotalQty  &nbsp; </FONT> </TD> ")
                sb.Append(" <TD Width = 150 > <Font Face=Verdana size=1> Active   &nbsp; </FONT> </TD> ")
                sb.Append(" <TD Width = 150 > <Font Face=Verdana size=1> ItemCode   &nbsp; </FONT> </TD> ")
                sb.Append(" <TD Width = 150 > <Font Face=Verdana size=1> UserCode   &nbsp; </FONT> </TD></TR> ")
                str = ds.Tables(0).Rows(0).Item("ItemType")
                Dim Dr As DataRow
                For tabCount = 0 To ds.Tables(0).Rows.Count - 1
                    Dr = ds.Tables(0).Rows(tabCount)
                    sb.Append(" <TR><TD Width = 30 align = center><Font Face=Verdana size=1 Color=Black align = Center>" & Val(tabCount) + 1 & "&nbsp;</FONT> </TD>")
                    ' The fabric type is repeated only when it changes from the previous row, so
                    ' grouping depends on the order in which rows arrive.
                    If tabCount > 0 And str = ds.Tables(0).Rows(tabCount).Item("ItemType") Then
                        sb.Append(" <TD  Width = 150><Font Face=Verdana size=1 Color=Black>&nbsp;</FONT> </TD>")
                    Else
                        sb.Append(" <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(Dr("itemType"))) & "&nbsp;</FONT> </TD>")
                        str = ds.Tables(0).Rows(tabCount).Item("ItemType")
                    End If
                    sb.Append(" <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(Dr("Content"))) & "&nbsp;</FONT> </TD>")
                    sb.Append(" <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(Dr("Reference"))) & "&nbsp;</FONT> </TD>")
                    sb.Append(" <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(Dr("Counts"))) & "&nbsp;</FONT> </TD>")
                    sb.Append(" <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(Dr("WeavenType"))) & "&nbsp;</FONT> </TD>")
                    sb.Append(" <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(Dr("Width"))) & "&nbsp;</FONT> </TD>")
                    sb.Append(" <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(Dr("Color"))) & "&nbsp;</FONT> </TD>")
                    sb.Append(" <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(Dr("WidthUnit"))) & "&nbsp;</FONT> </TD>")
                    sb.Append(" <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(Dr("TotalQty"))) & "&nbsp;</FONT> </TD>")
                    sb.Append(" <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & IIf(Trim(Dr("Active")) = "Y", "YES", "NO") & "&nbsp;</FONT> </TD>")
                    sb.Append(" <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(Dr("ItemCode"))) & "&nbsp;</FONT> </TD>")
                    sb.Append(" <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(Dr("UserCode"))) & "&nbsp;</FONT> </TD></TR>")
                    Dr = Nothing
                Next
                sb.Append(" </Table><P></P> <Center>")
                DgDr = Nothing
                ' Xquery is set only after the whole table is built, so a failure in the loop
                ' returns False.
                Xquery = True
            End If
            sb.Append("  </Body></Html>")
            Dim fstr As New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            Dim sw As New StreamWriter(fstr)
            sw.Write(sb.ToString())
            sw.Close()
            fstr.Close()

        Catch Ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(Ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

        Return Xquery
    End Function
    ''' <summary>
    ''' Asks the service for tblFabspec rows with this fabric id and returns True when the converted
    ''' DataSet has any table. Otherwise the function falls through and returns the default False.
    ''' Retrieve hides Buttons(2) when this is True.
    ''' </summary>
    Private Function ChkDel() As Boolean
        Dim ds As New DataSet
        Dim sStr As String
        Dim xml As String
        Dim obj As New WovenServ.WovenService
        sStr = "select * from tblFabspec where FabId  = " & Val(txtITCode.Tag)
        xml = obj.ExecuteQuery(sStr).OuterXml
        ds = GetDataSet(xml, "")
        If ds.Tables.Count > 0 Then
            Return True
        End If
    End Function

    Private Sub txtStockQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStockQty.KeyDown

    End Sub

    ''' <summary>
    ''' Enter moves from grade A to grade B and then to opening stock.
    ''' </summary>
    Private Sub TxtGradeA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtGradeA.KeyDown
        If e.KeyCode = Keys.Return Then
            TxtGradeB.Focus()
        End If
    End Sub

    Private Sub TxtGradeB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtGradeB.KeyDown
        If e.KeyCode = Keys.Return Then
            txtOpStock.Focus()

        End If

    End Sub

    Private Sub TxtGradeA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtGradeA.KeyPress
        Dim FramNO As Long
        Dim clsGblSrch As New clsGblSearch
        e.Handled = clsGblSrch.CheckNumber(TxtGradeA.Text, 3, e)
    End Sub

    Private Sub TxtGradeB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtGradeB.KeyPress
        Dim FramNO As Long
        Dim clsGblSrch As New clsGblSearch
        e.Handled = clsGblSrch.CheckNumber(TxtGradeB.Text, 3, e)
    End Sub

    ''' <summary>
    ''' Each of these TextChanged handlers trims its box and strips minus signs, as the width
    ''' handler does.
    ''' </summary>
    Private Sub TxtGradeA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtGradeA.TextChanged
        Dim Str As String
        Str = Trim(TxtGradeA.Text)

        TxtGradeA.Text = Str.Replace("-", "")

    End Sub

    Private Sub TxtGradeB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtGradeB.TextChanged
        Dim Str As String
        Str = Trim(TxtGradeB.Text)

        TxtGradeB.Text = Str.Replace("-", "")

    End Sub
    Private Sub txtOpStock_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOpStock.TextChanged
        Dim Str As String
        Str = Trim(txtOpStock.Text)

        txtOpStock.Text = Str.Replace("-", "")

    End Sub

    Private Sub txtStockQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStockQty.TextChanged

    End Sub
    ''' <summary>
    ''' The color lookup works only in New or Edit. A pick replaces the text; no id is kept, and the
    ''' report filters read only the text.
    ''' </summary>
    Private Sub colorHelp()
        If Optype = "New" Or Optype = "Edit" Then

            Dim clsGblSrch As New clsGblSearch
            Dim RetType As New clsGblSearch.AColor
            RetType = clsGblSrch.FabColorHelp(Trim(txtColor.Text))
            If RetType.Ret = True Then
                txtColor.Text = RetType.Color
            End If
        End If
    End Sub
    Private Sub lblcolor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblcolor.Click
        colorHelp()
    End Sub

    Private Sub txtColor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtColor.TextChanged

    End Sub

    ''' <summary>
    ''' A typed single quote is discarded. The same rule applies to the fabric name box below.
    ''' </summary>
    Private Sub txtColor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtColor.KeyPress
        If e.KeyChar = Chr(39) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtFabricName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFabricName.KeyPress
        If e.KeyChar = Chr(39) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Label clicks build an F2 key event and call the box's KeyDown handler directly, reusing its
    ''' lookup branch.
    ''' </summary>
    Private Sub lblUOM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUOM.Click
        Dim E1 As New KeyEventArgs(Keys.F2)
        txtUOM_KeyDown(sender, E1)
    End Sub

    Private Sub lblRateUOM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRateUOM.Click
        Dim E1 As New KeyEventArgs(Keys.F2)
        txtRateUOM_KeyDown(sender, E1)
    End Sub

    ''' <summary>
    ''' Enter from GSM moves to rate UOM, where Enter or F2 then opens the lookup.
    ''' </summary>
    Private Sub txtGSM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGSM.KeyDown
        If e.KeyCode = Keys.Return Then
            txtRateUOM.Focus()
        End If
    End Sub

    Private Sub txtGSM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGSM.KeyPress
        Dim FramNO As Long
        Dim clsGblSrch As New clsGblSearch
        e.Handled = clsGblSrch.CheckNumber(txtGSM.Text, 3, e)
    End Sub

    ''' <summary>
    ''' Passes "T", so the pick fills the rate UOM box and focus moves on to txtUOM.
    ''' </summary>
    Private Sub txtRateUOM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRateUOM.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            UOMHelp(Trim(txtRateUOM.Text), "T")
        End If
    End Sub

    Private Sub txtRateUOM_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRateUOM.KeyUp
        If Len(txtRateUOM.Text) = 0 Then
            txtRateUOM.Tag = ""
        End If
    End Sub


    ''' <summary>
    ''' Passes "F", so the pick fills txtUOM and focus moves to the toolbar.
    ''' </summary>
    Private Sub txtUOM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUOM.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            UOMHelp(Trim(txtUOM.Text), "F")
        End If
    End Sub

    Private Sub txtUOM_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUOM.KeyUp
        If Len(txtUOM.Text) = 0 Then
            txtUOM.Tag = ""
        End If
    End Sub

    Private Sub txtRate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRate.TextChanged

    End Sub

    ''' <summary>
    ''' Prints the current fabric only: it queries by the id in txtITCode.Tag and joins the type,
    ''' composition and UOM tables, using the UOM table twice under the aliases U (stock UOM) and UM
    ''' (rate UOM). It writes a one-table report and opens it in frmReports. The Print button's
    ''' check makes sure the id is not 0.
    ''' </summary>
    Private Sub MasterPrint()
        Dim str As String
        Dim str1 As String
        Dim Fabric As String
        Dim D2 As String
        Dim xmlDoc As New System.Xml.XmlDocument()
        Dim objFab As New WovenServ.WovenService()
        Dim dsRep As New DataSet
        Dim xmlStr As String
        Dim Xsl As String
        Dim sStr As String
        Dim i As Long
        Dim Id As Long
        Dim lQry As String
        Dim sQry As String
        Dim FName As String
        Dim Str2 As String
        Me.Cursor = Cursors.WaitCursor
        Try

            ' With id 42 this appends " and F.FabId = 42" after the rate UOM join condition.
            sQry = " and F.FabId = " & Val(txtITCode.Tag)
            lQry = " Select F.FabId ,T.ItemType as Fabric,T.TypeId,C.Contentid,C.Content as Composition,F.ItemCode,F.GSM,F.Rate,F.OpStock, " & _
            " F.RateUOMId as RateUOM,UM.UOMCode as RateUOMCode,F.UOMID as UOM,U.UOMCode as UOMCode " & _
            " From tblFabricMst as F,tblTypeMst as T,TblContentMst as C,TblUOMmst as U, TblUOMmst as UM " & _
            " Where(1 = 1 And F.TypeId = T.TypeId And F.ContentId = C.ContentId And U.UOMId = F.UOMID) " & _
            " and UM.UOMId=F.RateUOMId " & sQry & " order By F.FabId"

            xmlStr = objFab.ExecuteQuery(lQry).OuterXml
            Dim xmlDoc1 As New System.Xml.XmlDocument()
            xmlDoc1.LoadXml(xmlStr)

            dsRep = cnvtToDs(xmlDoc1)
        Catch Ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(Ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        FName = CreateFileName("MasterReport")
        dsRep = GetDataSet(xmlStr, FName)
        Me.Cursor = Cursors.Default
        ' Str2 is still Nothing here, so appending it adds nothing to the header.
        Str2 = "<Html><Body><Center > <B><Font Face=Verdana size = 2>  Fabric Details </Font></Center></B> </H2><Center><TABLE border=1 cellspacing = 0 width=320> " & Str2
        Try
            Dim DgDr As DataRow
            If dsRep.Tables.Count <> 0 Then
                DgDr = dsRep.Tables(0).Rows(0)
                Str2 = Str2 & "<TR><TD Width = 50 Align =  Center > <Font Face=Verdana size=1>  S.No </FONT> </TD> "
                Str2 = Str2 & "<TD Width = 250 Align =  Center> <Font Face=Verdana size=1 Color=Black> Fabric </FONT> </TD>"
                Str2 = Str2 & "<TD Width = 250 Align =  Center> <Font Face=Verdana size=1 Color=Black> Composition </FONT> </TD>"
                Str2 = Str2 & "<TD Width = 250 Align =  Center> <Font Face=Verdana size=1 Color=Black> GSM </FONT> </TD>"
                Str2 = Str2 & "<TD Width = 250 Align =  Center> <Font Face=Verdana size=1 Color=Black> UOM </FONT> </TD>"
                Str2 = Str2 & "<TD Width = 250 Align =  Center> <Font Face=Verdana size=1 Color=Black> Rate </FONT> </TD>"
                Str2 = Str2 & "<TD Width = 250 Align =  Center> <Font Face=Verdana size=1 Color=Black> RateUOM </FONT> </TD> </TR>"
                Dim Dr As DataRow
                For i = 0 To dsRep.Tables(0).Rows.Count - 1
                    Dr = dsRep.Tables(0).Rows(i)
                    ' GSM and rate are shown to three decimals, so a GSM of 250 prints as
                    ' "250.000".
                    str = str & "<TR><TD align  = center><Font Face=Verdana size=1 Color=Black>" & Val(i) + 1 & "&nbsp;</FONT> </TD>"
                    str = str & " <TD Align=Left ><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(Dr("Fabric"))) & "&nbsp;</FONT> </TD>"
                    str = str & " <TD Align=Left ><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(Dr("Composition"))) & "&nbsp;</FONT> </TD>"
                    str = str & " <TD Align=Right ><Font Face=Verdana size=1 Color=Black>" & Format(Val(Dr("GSM")), "#0.000") & "&nbsp;</FONT> </TD>"
                    str = str & " <TD Align=Left ><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(Dr("UOMCode"))) & "&nbsp;</FONT> </TD>"
                    str = str & " <TD Align=Right ><Font Face=Verdana size=1 Color=Black>" & Format(Val(Dr("Rate")), "#0.000") & "&nbsp;</FONT> </TD>"
                    str = str & " <TD Align=Left ><Font Face=Verdana size=1 Color=Black>" & System.Net.WebUtility.HtmlEncode(Trim(Dr("RateUOMCode"))) & "&nbsp;</FONT> </TD> </TR>"
                    Dr = Nothing

                Next
                str = str & " </Table><P></P>"
                DgDr = Nothing
            Else
                ' With no table in the reply, the message is shown and any existing Report.html is
                ' deleted before returning without opening the viewer.
                MsgBox("Records Not found", MsgBoxStyle.Information, Me.Text)
                If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then
                    Kill(Application.CommonAppDataPath & "\Report.html")
                End If
                Exit Sub
            End If
            Str2 = Str2 & str
            Str2 = Str2 & "  </Body></Html>"
            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then
                Kill(Application.CommonAppDataPath & "\Report.html")
            End If
            Dim Fstr As New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            Dim sw As New StreamWriter(Fstr)
            sw.Write(Str2)
            sw.Close()
            Fstr.Close()
            Dim RepViewer As New frmReports
            RepViewer.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            RepViewer.Show()

        Catch Ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(Ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the global History values and calls SaveHistory. The comment names the fabric type,
    ''' for example "Fabric : Twill", and the transaction type is the current Optype. The
    ''' track-changes note is cut to its first 200 characters, so a 250-character note keeps its
    ''' first 200.
    ''' </summary>
    Private Sub HistorySave()

        History_Form_Id = 23
        History_Transaction_Comments = "Fabric : " & Trim(txtFabricType.Text)
        History_Transaction_Type = Optype
        History_TrackChanges = Microsoft.VisualBasic.Left(Trim(LabelTrackChanges.Tag), 200)
        SaveHistory()
    End Sub

    ''' <summary>
    ''' The note is kept in the label's Tag until the next HistorySave reads it or Init clears it.
    ''' Cancelling the InputBox returns an empty string, which replaces any earlier note.
    ''' </summary>
    Private Sub LabelTrackChanges_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
    End Sub

End Class
