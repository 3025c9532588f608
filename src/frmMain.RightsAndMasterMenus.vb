' Sets up the main MDI window: it loads the signed-in user's rights, opens child forms from menu
' items, and greys out toolbar buttons the user may not use. AssignUserRights gets the rights
' through LoadUserDetails, which turns the XML from SplashScreen.Obj into a DataSet through
' cnvtToDs, and hands that DataSet to Authentication.Filter before showing the form. Most menu
' handlers follow one sequence: create the child form, make it an MDI child, select its mode
' through Tag, share the imgIcon image list, apply colours, show it, then pass the menu item's Tag
' to AuthenticateToolbars. That Tag is read as an array of rights flags, and only the value "Y"
' grants a right. Logging off and exiting both reset the user's Logged column in tblUserMst
' through SplashScreen.Obj.
#Region "Imports Directives"
Option Explicit On

Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Data.SqlClient
Imports IsstControls
Imports ADODB
Imports Target.WovenServ
Imports Target.WovenApp
Imports System.Xml
Imports System.Collections
Imports Kokarako.ImageMarker.UIHost
Imports Kokarako.ImageMarker.Business
Imports Microsoft.Office.Interop
#End Region

Partial Public Class frmMain : Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Disables toolbar buttons on form f that the rights array obj does not grant. It searches
    ''' only f's direct child controls and handles the first control whose exact type is ToolBar, so
    ''' a subclass of ToolBar or a toolbar inside a panel is not found. Each button is matched on
    ''' its Tag text, and each text maps to one slot of obj: Add 4, Edit 5, Delete 6, Help 7, Print
    ''' 10, Save 11. For example, if obj(5) is "N", the Edit button is disabled. Mode and Exit are
    ''' never touched.
    ''' </summary>
    Public Sub AuthenticateToolbars(ByVal f As Form, ByVal obj() As Object)
        Try
            Dim currentToolBar As ToolBar = Nothing
            Dim e As IEnumerator
            Dim tb As ToolBarButton
            ' Walks the collection through a plain enumerator. Controls that are not toolbars are
            ' skipped with Continue While.
            e = f.Controls.GetEnumerator()
            While e.MoveNext()
                ' Acc is a member outside this method, so every call overwrites it with the
                ' control currently being checked.
                Acc = CType(e.Current, Control)
                If Acc Is Nothing Then Continue While
                If Acc.GetType Is GetType(ToolBar) Then
                    ' Holding the toolbar in currentToolBar is what lets the check after the
                    ' button loop end the search.
                    currentToolBar = Acc
                Else
                    Continue While
                End If

                For Each tb In CType(currentToolBar, ToolBar).Buttons()
                    If tb Is Nothing Then Continue For

                    With tb
                        ' Tag is an Object compared against strings. A button whose Tag was
                        ' already set to 0 by an earlier call matches no case, so running the
                        ' method twice on the same form has no further effect.
                        Select Case tb.Tag
                            Case "Add"

                                ' Any value other than exactly "Y" counts as no right, so "y" or
                                ' "Yes" disables the button as well. If obj holds fewer than 12
                                ' items, the Save case raises an error, and the Catch below
                                ' reports it.
                                If Not obj(4) = "Y" Then
                                    ' The Tag is cleared to 0 so the button no longer carries its
                                    ' action name. ImageIndex 0 then selects the first image in
                                    ' the shared image list, which the menu handlers assign to
                                    ' tbrGeneral before this method runs.
                                    tb.Tag = 0
                                    tb.Enabled = False
                                    tb.ImageIndex = 0
                                End If

                            Case "Save"

                                If Not obj(11) = "Y" Then
                                    tb.Tag = 0
                                    tb.Enabled = False
                                    tb.ImageIndex = 0
                                End If

                            Case "Edit"

                                If Not obj(5) = "Y" Then
                                    tb.Tag = 0
                                    tb.Enabled = False
                                    tb.ImageIndex = 0
                                End If


                            Case "Delete"

                                If Not obj(6) = "Y" Then
                                    tb.Tag = 0
                                    tb.Enabled = False
                                    tb.ImageIndex = 0
                                End If

                            ' Mode has no rights slot and is always left enabled.
                            Case "Mode"

                            Case "Help"

                                If Not obj(7) = "Y" Then
                                    tb.Tag = 0
                                    tb.Enabled = False
                                    tb.ImageIndex = 0
                                End If


                            ' Exit is always left enabled, so a user can still close the form.
                            Case "Exit"

                            Case "Print"

                                If Not obj(10) = "Y" Then
                                    tb.Tag = 0
                                    tb.ImageIndex = 0
                                    tb.Enabled = False
                                End If

                        End Select
                    End With
                Next
                ' Stops after the first toolbar. Any later toolbar on the form is not filtered.
                If Not currentToolBar Is Nothing Then Exit While
            End While
        Catch ex As Exception
            ' Any failure, such as obj being Nothing or too short, is only shown in a message box.
            ' Buttons already processed stay disabled and the rest stay enabled.
            MsgBox(f.Name + " No ToolBar " & ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the rights of UserID as a DataSet. It asks SplashScreen.Obj for the rights XML with
    ''' the flag "T", loads that XML into a local XmlDocument, and converts it with cnvtToDs.
    ''' </summary>
    Public Function LoadUserDetails(ByVal UserID As Integer) As DataSet

        Dim xmlDocTemp As New XmlDocument
        ' The rights are read through SplashScreen.Obj before the Dispose on the next line, so
        ' these two lines must stay in this order.
        xmlDocTemp.LoadXml(SplashScreen.Obj.sGetUserRights(UserID, "T").OuterXml)

        SplashScreen.Obj.Dispose()
        Dim Ds As New DataSet

        Ds = cnvtToDs(xmlDocTemp)

        Return Ds


    End Function

    Private Sub GetAllMenus(ByVal control As Control)

    End Sub

    ''' <summary>
    ''' Runs the start-up rights check for gblUserId. The form stays hidden while
    ''' Authentication.Filter applies the rights to this form. It is shown again only when the
    ''' rights DataSet has at least one table.
    ''' </summary>
    Public Sub AssignUserRights()
        Me.Visible = False
        Dim aut As New Authentication
        Dim Ds As DataSet = LoadUserDetails(gblUserId)

        ' An empty DataSet means no rights were returned. The user gets a message and the method
        ' exits, so the main form remains hidden.
        If Ds.Tables.Count > 0 Then
            aut.Filter(Me, Ds, 1, 0)
        Else
            MsgBox("Sorry ! Please Contact Administrator To Get Rights !", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If

        Me.Show()

    End Sub

    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    End Sub

    ''' <summary>
    ''' Opens the alerts window only when the stored procedure RetAlertMsg returns at least one row
    ''' for the current user. The result is used only to make that decision and is not passed to
    ''' FrmAlerts. The function sets no return value.
    ''' </summary>
    Private Function AlertMessage()
        Dim WovenAServ As New WovenService
        Dim xmlDoc1 As New XmlDocument
        Dim Ds As New DataSet, xmlstr As String
        Dim sqlparam As New WovenServ.SqlParameter
        sqlparam.ParameterName = "@userID"
        ' gblUserId passes through Val and is sent as a 64-bit integer parameter named @userID.
        sqlparam.DbType = WovenServ.DbType.Int64
        sqlparam.Value = Val(gblUserId)
        Try
            Dim sqlparams() As WovenServ.SqlParameter = {sqlparam}
            xmlstr = WovenAServ.FillDatasetFromProcedure("RetAlertMsg", sqlparams).OuterXml

            xmlDoc1.LoadXml(xmlstr)
            Ds = cnvtToDs(xmlDoc1)
            ' A table named "error" in the converted result is treated as a failed call, and
            ' nothing is shown.
            If Ds.Tables.Contains("error") Then
                Exit Function
            End If
            If Ds Is Nothing Then
                Exit Function
            End If
            If Ds.Tables.Count = 0 Then
                Exit Function
            End If
            ' An empty first table means there are no alerts, so the window is not opened.
            If Ds.Tables(0).Rows.Count = 0 Then Exit Function

            Dim Frm As New FrmAlerts
            Frm.BringToFront()
            Frm.Show()
            ' DoEvents lets the new alerts window paint before control returns to the caller.
            Application.DoEvents()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' On load, users whose gblUserDet.SampleDept flag is set get the fabric stock alert report
    ''' opened automatically as an MDI child.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If gblUserDet.SampleDept Then
            Dim ofrm As New AlterFabricStockReport
            ofrm.MdiParent = Me

            ofrm.Text = "Alert Fabric Stock Report"
            ofrm.Tag = "AlertFabric"
            LoadColorstoControl(ofrm)
            ofrm.Show()
            ' The sender here is this main form, so the rights array passed on is this form's own
            ' Tag, not a menu item's Tag.
            AuthenticateToolbars(ofrm, sender.TAG)

        End If

    End Sub
    ''' <summary>
    ''' Escape in the grid hides Frm. Frm is a member of the class, not the local of the same name
    ''' inside AlertMessage.
    ''' </summary>
    Private Sub grduser_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent)
        If e.keyCode = Keys.Escape Then Frm.Hide()
    End Sub

    Private Sub mnuProcessDtl_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim f As New frmProcessMst
        f.MdiParent = Me
        f.tbrGeneral.ImageList = imgIcon
        f.Show()
        ' sender is the menu item that was clicked. Its Tag is read late-bound and must hold the
        ' rights array that AuthenticateToolbars indexes.
        AuthenticateToolbars(f, sender.TAG)
    End Sub

    Private Sub mnuYarnTypeMst_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim f As New frmCommonMst
        ' frmCommonMst serves several simple masters. Its Tag names the master to work on, and
        ' Text supplies the window caption.
        f.Tag = "Yarn Type"
        f.MdiParent = Me
        f.tbrGeneral.ImageList = imgIcon
        f.Text = "Yarn Type Master"
        f.Show()
        AuthenticateToolbars(f, sender.TAG)
    End Sub

    ''' <summary>
    ''' This handler makes no AuthenticateToolbars call, so the parameters form keeps every toolbar
    ''' button it enables itself.
    ''' </summary>
    Private Sub mnuParamConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuParamConfig.Click
        Dim f As New frmParameters
        f.MdiParent = Me
        f.Tag = "C"
        f.tbrGeneral.ImageList = imgIcon
        f.Show()
    End Sub

    Private Sub mnuOrderTransfer_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' FrmReportSel is a shared selection screen. Its Tag chooses the operation, and lblHeading
        ' shows the matching title.
        Dim ofrm As New FrmReportSel
        ofrm.Tag = "OT"
        ofrm.Text = "Order Transfer"
        ofrm.lblHeading.Text = " Order Transfer"
        ofrm.MdiParent = Me
        ofrm.Show()
    End Sub

    Private Sub mnuUser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuUser.Click
        Dim f As New FrmUsers
        f.MdiParent = Me
        f.tbrGeneral.ImageList = imgIcon
        f.Show()
    End Sub

    ''' <summary>
    ''' The rights editor opens without imgIcon and without toolbar filtering.
    ''' </summary>
    Private Sub mnuUserRights_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim f As New frmUserRights
        f.MdiParent = Me
        f.Tag = "User Rights"
        f.Show()
    End Sub

    ''' <summary>
    ''' Logs off without ending the process. The main window is hidden through frmLogin.FMain, the
    ''' session flag is cleared, and the user's Logged column is reset. The login form is then
    ''' reshown with an empty, focused password box and an enabled login button.
    ''' </summary>
    Private Sub mnuLogOff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLogOff.Click

        frmLogin.FMain.Hide()
        Loggedin = False
        ' The user id is joined straight into the SQL text. intUserId is converted with ToString,
        ' so the statement always carries a number.
        SplashScreen.Obj.ExecuteQuery("Update tblUserMst Set Logged = 0 Where UserID = " & gblUserDet.intUserId.ToString)
        SplashScreen.log.txtPassword.Text = ""
        SplashScreen.log.txtPassword.Focus()
        SplashScreen.log.BtnLogin.Enabled = True
        SplashScreen.log.Show()
    End Sub

    Private Sub mnuChangePass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuChangePass.Click
        Dim f As New frmChangePass
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub mnuSysConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Clears the user's Logged flag before the End statement stops the process. End stops at once,
    ''' without running form closing events, so the update must come first.
    ''' </summary>
    Private Sub mnuEx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEx.Click
        SplashScreen.Obj.ExecuteQuery("Update tblUserMst Set Logged = 0 Where UserID  =" & gblUserDet.intUserId.ToString())
        End
        End
    End Sub

    ''' <summary>
    ''' frmMaster serves three masters, selected by its Tag: "C" here, "B" for buyers and "G" for
    ''' the general master.
    ''' </summary>
    Private Sub mnuCompanyMst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCompanyMst.Click
        Dim f As New frmMaster
        f.MdiParent = Me
        f.Tag = "C"
        f.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(f)
        f.Show()
        AuthenticateToolbars(f, sender.TAG)
    End Sub

    Private Sub mnuBuyerMst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBuyerMst.Click
        Dim f As New frmMaster
        f.MdiParent = Me
        f.Tag = "B"
        f.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(f)
        f.Show()
        AuthenticateToolbars(f, sender.TAG)
    End Sub

    Private Sub mnuGeneralMst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGeneralMst.Click
        Dim f As New frmMaster
        f.MdiParent = Me
        f.Tag = "G"
        f.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(f)
        f.Show()
        AuthenticateToolbars(f, sender.TAG)
    End Sub

    Private Sub mnuComponentMst_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim f As New frmCommonMst
        f.Tag = "Component"
        f.MdiParent = Me
        f.Text = "Garment Part"
        f.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(f)
        f.Show()
        AuthenticateToolbars(f, sender.TAG)
    End Sub

    ''' <summary>
    ''' Like several handlers below, this one shows the form without calling AuthenticateToolbars,
    ''' so its toolbar buttons keep whatever state the form gives them.
    ''' </summary>
    Private Sub mnuGarmentMst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGarmentMst.Click
        Dim f As New frmGarmentMst
        f.MdiParent = Me
        f.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(f)
        f.Show()
    End Sub

    Private Sub mnuCountryMst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCountryMst.Click
        Dim f As New frmCountryMst
        f.MdiParent = Me
        f.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(f)
        f.Show()
    End Sub

    Private Sub mnuSeasonMst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSeasonMst.Click
        Dim f As New frmCommonMst
        f.Tag = "Season"
        f.Text = "Season Master"
        f.tbrGeneral.ImageList = imgIcon
        f.MdiParent = Me
        LoadColorstoControl(f)
        f.Show()
    End Sub

    ''' <summary>
    ''' The Tag "Track Name" selects the master, while the caption the user sees reads Task Master.
    ''' </summary>
    Private Sub mnuTrackMst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuTrackMst.Click
        Dim f As New frmCommonMst
        f.Tag = "Track Name"
        f.MdiParent = Me
        f.Text = "Task Master"
        f.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(f)
        f.Show()
        AuthenticateToolbars(f, sender.TAG)
    End Sub

    Private Sub mnuContent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuContent.Click
        Dim f As New frmCommonMst
        f.Tag = "Content"
        f.MdiParent = Me
        f.Text = "Composition Master"
        f.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(f)
        f.Show()
    End Sub

    Private Sub MnuWeave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim f As New frmCommonMst
        f.Tag = "Weave Type"
        f.MdiParent = Me
        f.tbrGeneral.ImageList = imgIcon
        f.Text = "Weave Type Master"
        LoadColorstoControl(f)
        f.Show()
    End Sub

    Private Sub mnuFabType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFabType.Click
        Dim f As New frmCommonMst
        f.Tag = "Fabric Type"
        f.Text = "Fabric Type Master"
        f.tbrGeneral.ImageList = imgIcon
        f.MdiParent = Me
        LoadColorstoControl(f)
        f.Show()
    End Sub

    Private Sub mnuCountCons_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim f As New frmCommonMst
        f.Tag = "Count Construction"
        f.MdiParent = Me
        f.tbrGeneral.ImageList = imgIcon
        f.Text = "Count Construction Master"
        LoadColorstoControl(f)
        f.Show()
    End Sub

    ''' <summary>
    ''' This handler is attached to mnuFabricDet, although the method name says FabricMst.
    ''' </summary>
    Private Sub mnuFabricMst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFabricDet.Click
        Dim f As New frmFabricMst
        f.MdiParent = Me
        f.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(f)
        f.Show()
    End Sub

    Private Sub mnuTrimTypeMst_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim f As New frmCommonMst
        f.Tag = "Trim Description"
        f.MdiParent = Me
        f.tbrGeneral.ImageList = imgIcon
        f.Text = "Trim Description Master"
        LoadColorstoControl(f)
        f.Show()
    End Sub

    ''' <summary>
    ''' This handler is attached to mnuTrimDtl, although the method name says TrimMst.
    ''' </summary>
    Private Sub mnuTrimMst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTrimDtl.Click
        Dim f As New frmTrimMst
        f.MdiParent = Me
        f.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(f)
        f.Show()
    End Sub

    Private Sub mnuTaxMst_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim f As New FrmTaxMst
        f.MdiParent = Me
        f.tbrGeneral.ImageList = imgIcon
        f.Text = "Tax Master"
        LoadColorstoControl(f)
        f.Show()
    End Sub

    Private Sub mnuTrackAssign_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim f As New frmTrackAssignment
        f.MdiParent = Me
        f.Tag = "TaskAssignment"
        f.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(f)
        f.Show()
    End Sub

    ''' <summary>
    ''' The Tag "precost" is set before Show, so the form can read it while it loads.
    ''' </summary>
    Private Sub mnuPreCosting_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPreCosting.Click
        Dim f As New FrmPreCosting
        f.MdiParent = Me
        f.tbrGeneral.ImageList = imgIcon
        f.Tag = "precost"
        LoadColorstoControl(f)
        f.Show()
    End Sub

    Private Sub mnuSample_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSample.Click
        Dim f As New frmSample
        f.MdiParent = Me
        f.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(f)
        f.Show()
    End Sub

    ''' <summary>
    ''' Buyer orders are one of the forms whose toolbar is filtered by the clicked menu item's
    ''' rights array.
    ''' </summary>
    Private Sub mnuBuyerOrder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBuyerOrder.Click
        Dim f As New frmBuyerOrder
        f.MdiParent = Me
        f.Text = "Buyer Order"
        f.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(f)
        f.Show()
        AuthenticateToolbars(f, sender.TAG)

    End Sub

    Private Sub mnuAssortment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAssortment.Click
        Dim f As New frmAssortment
        f.MdiParent = Me
        f.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(f)
        f.Show()
        AuthenticateToolbars(f, sender.TAG)
    End Sub

    Private Sub mnuAssortmentCry_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim f As New frmAssortmentCry
        f.MdiParent = Me
        f.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(f)
        f.Show()
        AuthenticateToolbars(f, sender.TAG)
    End Sub

    Private Sub mnuFabSpec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFabSpec.Click
        Dim f As New FrmFabricSpec1
        f.MdiParent = Me
        f.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(f)
        f.Show()
        AuthenticateToolbars(f, sender.TAG)
    End Sub
    Private Sub mnuTrimSpec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTrimSpec.Click
        Dim f As New FrmTrimSpecification
        f.MdiParent = Me
        f.tbrGeneral.ImageList = imgIcon
        f.Show()
        AuthenticateToolbars(f, sender.TAG)
    End Sub

    Private Sub mnuWorkOrder_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub mnuWOProcess_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim f As New frmWorkOrderProcess
        f.MdiParent = Me
        f.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(f)
        f.Show()
        AuthenticateToolbars(f, sender.TAG)
    End Sub

    Private Sub mnuOrderType_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' The Tag "ORDCON" is set before Show, so FrmReportSel is already in order-confirmation mode
    ''' when its load code runs. Its toolbar is also filtered.
    ''' </summary>
    Private Sub mnuOrderConfirm_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ofrm As New FrmReportSel
        ofrm.MdiParent = Me
        ofrm.Tag = "ORDCON"
        ofrm.Show()
        AuthenticateToolbars(ofrm, sender.TAG)

    End Sub

    Private Sub mnuOrderSheet_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ofrm As New FrmOrderSheet
        ofrm.MdiParent = Me
        ofrm.Show()

    End Sub

    Private Sub mnuCostEst_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ofrm As New FrmReportSel
        ofrm.MdiParent = Me
        ofrm.lblHeading.Text = "Cost Estimation"
        ofrm.Tag = "CE"
        ofrm.Show()
        AuthenticateToolbars(ofrm, sender.TAG)

    End Sub

    ''' <summary>
    ''' Form1 is opened with the shared image list, and its toolbar is filtered by rights like the
    ''' other transaction screens.
    ''' </summary>
    Private Sub mnuSTA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSTA.Click
        Dim ofrm As New Form1
        ofrm.MdiParent = Me
        ofrm.tbrGeneral.ImageList = imgIcon
        ofrm.Show()
        AuthenticateToolbars(ofrm, sender.TAG)

    End Sub
    ''' <summary>
    ''' Turns the shared report selector into an order-closing screen. The DOS print button is
    ''' hidden, the undo-closing button is shown, and the Windows print button is relabelled
    ''' Closing.
    ''' </summary>
    Private Sub mnuOrderClose_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ofrm As New FrmReportSel
        ofrm.MdiParent = Me
        ofrm.Tag = "OC"
        ofrm.lblHeading.Text = "Order Closing"
        ofrm.CmdDosPrint.Visible = False
        ofrm.CmdUndoOrdClosing.Visible = True
        ofrm.CmdWindowsPrint.Text = "Closing"
        ofrm.Show()
    End Sub
    ''' <summary>
    ''' Order cancelling reuses the same buttons the other way round. The DOS print button becomes
    ''' UndoCancel, the undo-closing button is hidden, and the Windows print button becomes Cancel.
    ''' </summary>
    Private Sub mnuOrderCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ofrm As New FrmReportSel
        ofrm.MdiParent = Me
        ofrm.Tag = "OrderCancel"
        ofrm.lblHeading.Text = "Order Cancel"
        ofrm.CmdDosPrint.Visible = True
        ofrm.CmdUndoOrdClosing.Visible = False
        ofrm.CmdDosPrint.Text = "UndoCancel"
        ofrm.CmdWindowsPrint.Text = "Cancel"
        ofrm.Show()

    End Sub
    Private Sub mnuTrimGenPur_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Ofrm As New frmTrimGenPurchase
        Ofrm.MdiParent = Me

        Ofrm.tbrGeneral.ImageList = imgIcon

        Ofrm.Show()
        AuthenticateToolbars(Ofrm, sender.TAG)
    End Sub

    ''' <summary>
    ''' This handler is attached to mnuBOMTrimRec. It opens the trim receipt form in "TRIMRECEIPT"
    ''' mode.
    ''' </summary>
    Private Sub mnuTrimReceipt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBOMTrimRec.Click
        Dim oFRM As New frmTrimReceipt
        oFRM.MdiParent = Me
        oFRM.Tag = "TRIMRECEIPT"
        oFRM.tbrGeneral.ImageList = imgIcon
        oFRM.Show()
        AuthenticateToolbars(oFRM, sender.TAG)
    End Sub

    Private Sub MenuItem44_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuTrimQcPass_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ofrm As New frmTrimQcPass
        ofrm.MdiParent = Me
        ofrm.Tag = "QCPASS"
        ofrm.tbrGeneral.ImageList = imgIcon
        ofrm.Show()
        AuthenticateToolbars(ofrm, sender.TAG)
    End Sub

    ''' <summary>
    ''' MenuItem67 and MenuItem70 open the same issues form. The Tag "TG" or "Other" selects which
    ''' kind of issue it handles.
    ''' </summary>
    Private Sub MenuItem67_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ofrm As New frmTrimGeneralIssues
        ofrm.MdiParent = Me
        ofrm.Tag = "TG"
        ofrm.tbrGeneral.ImageList = imgIcon
        ofrm.Show()
        AuthenticateToolbars(ofrm, sender.TAG)
    End Sub

    Private Sub MenuItem70_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ofrm As New frmTrimGeneralIssues
        ofrm.Tag = "Other"
        ofrm.MdiParent = Me
        ofrm.tbrGeneral.ImageList = imgIcon
        ofrm.Text = "Other Issues Master"
        ofrm.Show()
        AuthenticateToolbars(ofrm, sender.TAG)
    End Sub

    Private Sub mnuInvPurIpoNo_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuProduction_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub mnuBOMFabIssueStats_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuBOMFabRetStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuBOMTrimRecStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuBOMTrimIssueSt_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuBOMTrimRetSt_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuTrimPOApp_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuTrimPoClose_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' FrmApprovalReport lists pending approvals. Its Tag "FA" selects fabrics here, and "TA"
    ''' selects trims in the next handler.
    ''' </summary>
    Private Sub mnuFabPoToBe_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Ofrm As New FrmApprovalReport
        Ofrm.MdiParent = Me
        Ofrm.Tag = "FA"
        Ofrm.lblHeading.Text = "Fabric To Be Approved"
        Ofrm.Show()
    End Sub

    Private Sub mnuTrimToBe_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Ofrm As New FrmApprovalReport
        Ofrm.MdiParent = Me
        Ofrm.Tag = "TA"
        Ofrm.lblHeading.Text = "Trims To Be Approved"
        ' The trims view hides the RadGrey option and moves RadAll up into its place, so no gap is
        ' left.
        Ofrm.RadGrey.Visible = False
        Ofrm.RadAll.Top = Ofrm.RadGrey.Top
        Ofrm.Show()
    End Sub

    Private Sub MnuOrderReview_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ofrm As New FrmReportSel
        ofrm.MdiParent = Me
        ofrm.lblHeading.Text = "Order Review Status"
        ofrm.Tag = "OrderReview"
        ofrm.Show()
    End Sub

    ''' <summary>
    ''' This handler is attached to mnuMnthSchedule. It sets both the panel caption and the Tag to
    ''' "Delivery Schedule".
    ''' </summary>
    Private Sub MenuItem72_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMnthSchedule.Click
        Dim Ofrm As New frmSchedule
        Ofrm.MdiParent = Me
        Ofrm.pnlTop.Text = "Delivery Schedule"
        Ofrm.Tag = "Delivery Schedule"
        Ofrm.Show()
    End Sub

    ''' <summary>
    ''' frmStatus shows order status. Its Tag "OrdFabStatus" selects fabric status here, and
    ''' "OrdTrimStatus" selects trim status in the next handler.
    ''' </summary>
    Private Sub MenuItem75_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ofrm As New frmStatus
        ofrm.MdiParent = Me
        ofrm.Tag = "OrdFabStatus"
        ofrm.Show()
    End Sub

    Private Sub MenuItem77_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ofrm As New frmStatus
        ofrm.MdiParent = Me
        ofrm.Tag = "OrdTrimStatus"
        ofrm.Show()
    End Sub

End Class
