' Wires up the main MDI window's menu. LoadMenuNames stamps a MenuName string onto each menu item,
' and each Click handler creates a new child form, makes this window its MdiParent and shows it.
' The handlers repeat one sequence with optional steps: set the child's Tag and caption to pick a
' mode, give its toolbar the shared imgIcon image list, call LoadColorstoControl, call Show, then
' pass the clicked item's Tag to AuthenticateToolbars. Every handler that opens a form calls New,
' so a click always opens a fresh window, even when one of the same kind is already open. Closing
' the main window asks for confirmation and ends the process on Yes.
Imports System.IO
Imports System.Resources

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


    ''' <summary>
    ''' Gives each menu item a MenuName string, one assignment per item. Until this runs, each item
    ''' keeps the MenuName it had before. Most values copy the field name exactly, including its
    ''' casing, so keep the two matched when adding or renaming items unless an entry deliberately
    ''' differs.
    ''' </summary>
    Public Sub LoadMenuNames()
        mnuAdmin.MenuName = "mnuAdmin"
        mnuUserrights.MenuName = "mnuUserrights"
        MenuItemTermsAndConditions.MenuName = "MenuItemTermsAndConditions"
        mnuParamConfig.MenuName = "mnuParamConfig"
        mnuSepAd1.MenuName = "mnuSepAd1"
        mnuUser.MenuName = "mnuUser"
        mnuLogOff.MenuName = "mnuLogOff"
        mnuChangePass.MenuName = "mnuChangePass"
        MenuItem2.MenuName = "MenuItem2"
        MnuDelHis.MenuName = "MnuDelHis"
        mnuEx.MenuName = "mnuEx"
        mnuMasters.MenuName = "mnuMasters"
        mnuCompanyMst.MenuName = "mnuCompanyMst"
        mnuBuyerMst.MenuName = "mnuBuyerMst"
        mnuGeneralMst.MenuName = "mnuGeneralMst"
        mnuMstSep1.MenuName = "mnuMstSep1"
        mnuDiv.MenuName = "mnuDiv"
        mnuGarmentMst.MenuName = "mnuGarmentMst"
        mnuColorMst.MenuName = "mnuColorMst"
        mnuMstSep2.MenuName = "mnuMstSep2"
        MnuUOMMst.MenuName = "MnuUOMMst"
        MnuUOMConv.MenuName = "MnuUOMConv"
        mnuCountryMst.MenuName = "mnuCountryMst"
        mnuStylish.MenuName = "mnuStylish"
        mnuSeasonMst.MenuName = "mnuSeasonMst"
        mnuTrackMstlst.MenuName = "mnuTrackMstlst"
        MnuTrackMst.MenuName = "MnuTrackMst"
        Mnutatemp.MenuName = "Mnutatemp"
        mnuMstSep3.MenuName = "mnuMstSep3"
        mnuContent.MenuName = "mnuContent"
        mnuSizeMst.MenuName = "mnuSizeMst"
        mnuFabric.MenuName = "mnuFabric"
        mnuFabType.MenuName = "mnuFabType"
        mnuFabricDet.MenuName = "mnuFabricDet"
        mnuTrims.MenuName = "mnuTrims"
        MenuItemBasicTrimTemplate.MenuName = "MenuItemBasicTrimTemplate"
        mnuTrimDtl.MenuName = "mnuTrimDtl"
        mnuMstSep4.MenuName = "mnuMstSep4"
        mnuBuyerLogMst.MenuName = "mnuBuyerLogMst"
        mnuMstSep5.MenuName = "mnuMstSep5"
        mnuProdProc.MenuName = "mnuProdProc"
        mnuSampleType.MenuName = "mnuSampleType"
        mnuHolidayMst.MenuName = "mnuHolidayMst"
        mnuPreOrder.MenuName = "mnuPreOrder"
        mnuPreCosting.MenuName = "mnuPreCosting"
        mnuPreSep.MenuName = "mnuPreSep"
        mnuprePD.MenuName = "mnuprePD"
        mnuSample.MenuName = "mnuSample"
        mnuOrderMod.MenuName = "mnuOrderMod"
        mnuBuyerOrder.MenuName = "mnuBuyerOrder"
        mnuAssortment.MenuName = "mnuAssortment"
        mnuBOSep1.MenuName = "mnuBOSep1"
        mnuFabSpec.MenuName = "mnuFabSpec"
        mnuTrimSpec.MenuName = "mnuTrimSpec"
        mnuJobWork.MenuName = "mnuJobWork"
        mnuRequisation.MenuName = "mnuRequisation"
        mnuCostingRep.MenuName = "mnuCostingRep"
        mnuCostReview.MenuName = "mnuCostReview"
        mnuSampleReq.MenuName = "mnuSampleReq"
        mnuReqSep3.MenuName = "mnuReqSep3"
        mnuformat2.MenuName = "mnuformat2"
        mnuFabReq.MenuName = "mnuFabReq"
        mnuTrimReq.MenuName = "mnuTrimReq"
        mnuWorkOrderReq.MenuName = "mnuWorkOrderReq"
        mnuPlanning.MenuName = "mnuPlanning"
        mnuInventory.MenuName = "mnuInventory"
        mnuOtherPurchase.MenuName = "mnuOtherPurchase"
        mnuOtherReceipt.MenuName = "mnuOtherReceipt"
        mnuOtherIssues.MenuName = "mnuOtherIssues"
        mnuForum.MenuName = "mnuForum"
        ' This entry differs from its field name: mnuSampling gets "Sampling". Anything that
        ' matches on MenuName must use "Sampling" for this item.
        mnuSampling.MenuName = "Sampling"
        mnuSampleViewer.MenuName = "mnuSampleViewer"
        ' The string starts with a capital M ("MenuFabricReceipt") while the field is
        ' menuFabricReceipt. An exact, case-sensitive string comparison on MenuName would have to
        ' use this spelling.
        menuFabricReceipt.MenuName = "MenuFabricReceipt"
        menuSamFabIssue.MenuName = "menuSamFabIssue"
        MnuCutSlip.MenuName = "MnuCutSlip"
        MnuDispatch.MenuName = "MnuDispatch"
        menuSamInventory.MenuName = "menuSamInventory"
        menuGDNReport.MenuName = "menuGDNReport"
        menuGRNClose.MenuName = "menuGRNClose"
        menuGRNReport.MenuName = "menuGRNReport"
        MnuSampleProductionReport.MenuName = "MnuSampleProductionReport"
        MnuSampleDispatchReport.MenuName = "MnuSampleDispatchReport"
        MnuSampleStockReport.MenuName = "MnuSampleStockReport"
        mnuTargetChat.MenuName = "mnuTargetChat"
        mnuSTA.MenuName = "mnuSTA"
        mnuCriticalPathEntry.MenuName = "mnuCriticalPathEntry"
        mnuCriticalPathStatus.MenuName = "mnuCriticalPathStatus"
        mnuApprovals.MenuName = "mnuApprovals"
        mnuApp.MenuName = "mnuApp"
        MnuApp2.MenuName = "MnuApp2"
        mnuMIS.MenuName = "mnuMIS"
        mnuSampStatus.MenuName = "mnuSampStatus"
        mnuCostStatus.MenuName = "mnuCostStatus"
        mnuTrackingStatus.MenuName = "mnuTrackingStatus"
        mnuPPR.MenuName = "mnuPPR"
        mnuordship.MenuName = "mnuordship"
        mnuMISSep1.MenuName = "mnuMISSep1"
        mnuMnthSchedule.MenuName = "mnuMnthSchedule"
        mnuDaySchedule.MenuName = "mnuDaySchedule"
        mnuMISSep2.MenuName = "mnuMISSep2"
        mnuFactoryPassword.MenuName = "mnuFactoryPassword"
        MenuItemLCOrderStatus.MenuName = "MenuItemLCOrderStatus"
        MenuItemShipmentTracker.MenuName = "MenuItemShipmentTracker"
        MenuItemLCRequest.MenuName = "MenuItemLCRequest"
        Mnulogistics.MenuName = "Mnulogistics"
        MenuItemOrderClosing.MenuName = "MenuItemOrderClosing"
        mnuMerchandiserSummaryReport.MenuName = "mnuMerchandiserSummaryReport"
        mnuCriticalPathView.MenuName = "mnuCriticalPathView"
        MenuItemSamplingApproval.MenuName = "MenuItemSamplingApproval"
        MenuBookOrder.MenuName = "MenuBookOrder"
        MenuItemPendingOrder.MenuName = "MenuItemPendingOrder"
        MenuItemShippedOrder.MenuName = "MenuItemShippedOrder"
        MenuFactoryOrderReport.MenuName = "MenuFactoryOrderReport"
        mnuFactoryCosting.MenuName = "mnuFactoryCosting"
        mnuFactoryCostingRep.MenuName = "mnuFactoryCostingRep"
        MNULCRequestPrint.MenuName = "MNULCRequestPrint"
        MenuItemFactoryCostingReview.MenuName = "MenuItemFactoryCostingReview"
        MenuItemWeblink.MenuName = "MenuItemWeblink"
        MenuItemConnInfo.MenuName = "MenuItemConnInfo"
        ToolStripMenuItemSalesTracker.MenuName = "ToolStripMenuItemSalesTracker"
        MenuItemCountryMapping.MenuName = "MenuItemCountryMapping"
        MenuItemCat.MenuName = "MenuItemCat" 'Inventory item category

        MenuAlert.MenuName = "MenuAlert" 'Alert system

    End Sub
#End Region

    ''' <summary>
    ''' Opens the user rights screen. Show raises the child's Load event before returning, so
    ''' AuthenticateToolbars receives a form whose Load handler has already run.
    ''' </summary>
    Private Sub mnuUserrights_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUserrights.Click
        Dim frmCom As New frmUserRights
        frmCom.MdiParent = Me

        frmCom.Show()
        ' sender is typed Object, so sender.TAG is resolved at run time by late binding, and VB's
        ' case-insensitivity maps it to the menu item's Tag property. CObj adds no conversion; the
        ' Tag value goes to AuthenticateToolbars unchanged.
        AuthenticateToolbars(frmCom, CObj(sender.TAG))
    End Sub

    ''' <summary>
    ''' Reuses the ordinary change-password form. Its Tag is set to "F" before Show, so the value is
    ''' already in place when the form's Load event fires. Unlike mnuUserrights, this handler does
    ''' not call AuthenticateToolbars.
    ''' </summary>
    Private Sub mnuFactoryPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFactoryPassword.Click
        Dim frm As New frmChangePass
        frm.MdiParent = Me
        frm.Tag = "F"

        frm.Show()
    End Sub

    ''' <summary>
    ''' The toolbar's ImageList is assigned before Show, so the form's toolbar has its images from
    ''' the moment the form first appears.
    ''' </summary>
    Private Sub MenuItemTermsAndConditions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemTermsAndConditions.Click
        Dim frmCom As New frmInstructions
        frmCom.MdiParent = Me
        frmCom.tbrGeneral.ImageList = imgIcon

        frmCom.Show()
    End Sub

    Private Sub mnuMasters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMasters.Click

    End Sub

    Private Sub mnuTrackMstlst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTrackMstlst.Click

    End Sub

    Private Sub mnuprePD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuprePD.Click


    End Sub

    ''' <summary>
    ''' Minimal pattern: no Tag, image list, colour loading or AuthenticateToolbars call, only
    ''' parent and Show.
    ''' </summary>
    Private Sub MenuItemLCOrderStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemLCOrderStatus.Click
        Dim frm As New FormLCStatus
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub MenuItemShipmentTracker_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemShipmentTracker.Click
        Dim frm As New FormShipmentTracker
        frm.MdiParent = Me
        frm.Show()
    End Sub

    ''' <summary>
    ''' FormLCRequest is opened for entry, with the shared icons on its toolbar. MNULCRequestPrint
    ''' opens a different type, FrmLCRequest.
    ''' </summary>
    Private Sub MenuItemLCRequest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemLCRequest.Click
        Dim frm As New FormLCRequest
        frm.MdiParent = Me
        frm.tbrGeneral.ImageList = imgIcon
        frm.Show()
    End Sub

    ''' <summary>
    ''' FrmReportSelNew is a general report-selection form. Tag "OC" selects its mode and lblHeading
    ''' carries the visible title, and both are set before Show so Load sees them.
    ''' </summary>
    Private Sub MenuItemOrderClosing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemOrderClosing.Click
        Dim objRep As New FrmReportSelNew
        objRep.MdiParent = Me
        objRep.Tag = "OC"
        objRep.lblHeading.Text = "Order Closing"
        objRep.Show()
        AuthenticateToolbars(objRep, CObj(sender.TAG))
    End Sub

    Private Sub MenuItemBasicTrimTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemBasicTrimTemplate.Click
        Dim frm As New FormBasicTrimsTemplate
        frm.MdiParent = Me
        frm.tbrGeneral.ImageList = imgIcon
        frm.Show()
    End Sub

    ''' <summary>
    ''' frmCriticalPathUpdate is opened in a read-only style mode: Tag "View" and the caption
    ''' "Critical Path View" are both set before Show. Any other menu item that opens this form
    ''' would need its own Tag to select a different mode.
    ''' </summary>
    Private Sub mnuCriticalPathView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCriticalPathView.Click
        Dim objCom As New frmCriticalPathUpdate
        objCom.MdiParent = Me
        objCom.Tag = "View"
        objCom.Text = "Critical Path View"
        objCom.Show()
        AuthenticateToolbars(objCom, CObj(sender.TAG))
    End Sub

    ''' <summary>
    ''' frmSample opened with Tag "Approved". LoadColorstoControl runs before Show, after the image
    ''' list is assigned.
    ''' </summary>
    Private Sub MenuItemSamplingApproval_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSamplingApproval.Click
        Dim objCom As New frmSample
        objCom.MdiParent = Me
        objCom.Tag = "Approved"
        objCom.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(objCom)
        objCom.Show()
    End Sub

    ''' <summary>
    ''' FormBookedOrder backs three menu items, and only the Tag and caption tell them apart. For
    ''' example, Booked Order sends "BOR" with "Booked Order Report", Pending sends "POR" and
    ''' Shipped sends "SOR". Adding a fourth variant means a new Tag value that the form itself must
    ''' recognise.
    ''' </summary>
    Private Sub MenuBookOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuBookOrder.Click
        Dim objCom As New FormBookedOrder
        objCom.MdiParent = Me
        objCom.Tag = "BOR"
        objCom.Text = "Booked Order Report"
        LoadColorstoControl(objCom)
        objCom.Show()

    End Sub

    ''' <summary>
    ''' Same form as MenuBookOrder; Tag "POR" with the caption "Pending Order Report".
    ''' </summary>
    Private Sub MenuItemPendingOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemPendingOrder.Click
        Dim objCom As New FormBookedOrder
        objCom.MdiParent = Me
        objCom.Tag = "POR"
        objCom.Text = "Pending Order Report"
        LoadColorstoControl(objCom)
        objCom.Show()

    End Sub

    ''' <summary>
    ''' Same form as MenuBookOrder; Tag "SOR" with the caption "Shipped Order Report".
    ''' </summary>
    Private Sub MenuItemShippedOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemShippedOrder.Click
        Dim objCom As New FormBookedOrder
        objCom.MdiParent = Me
        objCom.Tag = "SOR"
        objCom.Text = "Shipped Order Report"
        LoadColorstoControl(objCom)
        objCom.Show()

    End Sub

    Private Sub MenuFactoryOrderReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFactoryOrderReport.Click
        Dim frm As New FormFactoryOrderSheet
        frm.MdiParent = Me
        frm.Show()
    End Sub

    ''' <summary>
    ''' FrmPreCosting is opened with Tag "factory". The Tag is assigned before LoadColorstoControl
    ''' and before Show, so both of them, and the form's Load event, already see it.
    ''' </summary>
    Private Sub mnuFactoryCosting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFactoryCosting.Click
        Dim objcom As New FrmPreCosting
        objcom.MdiParent = Me
        objcom.tbrGeneral.ImageList = imgIcon
        objcom.Tag = "factory"
        LoadColorstoControl(objcom)

        objcom.Show()
    End Sub
    ''' <summary>
    ''' frmReq opened with Tag "Factorycost". No colours or toolbar icons are applied here.
    ''' </summary>
    Private Sub mnuFactoryCostingRep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFactoryCostingRep.Click

        Dim grp As New frmReq
        grp.MdiParent = Me
        grp.Tag = "Factorycost"
        grp.Show()

    End Sub
    ''' <summary>
    ''' Trim purchase entry: icons, then colours, then Show. AuthenticateToolbars is not called.
    ''' </summary>
    Private Sub mnuTrimPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTrimPurchase.Click
        Dim objcom As New FormTrimPurchase
        objcom.MdiParent = Me
        objcom.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(objcom)
        objcom.Show()
    End Sub
    ''' <summary>
    ''' FormTrimPurchaseStatus gets Tag "TRIM" and its caption before Show. No colours are loaded
    ''' for it.
    ''' </summary>
    Private Sub mnuTrimPurchaseStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTrimPurchaseStatus.Click
        Dim objcom As New FormTrimPurchaseStatus

        objcom.MdiParent = Me
        objcom.Tag = "TRIM"
        objcom.Text = "Trim Purchase Status"

        objcom.Show()
    End Sub

    ''' <summary>
    ''' Full sequence: the image list, then LoadColorstoControl, then Show, then
    ''' AuthenticateToolbars with the menu item's Tag.
    ''' </summary>
    Private Sub mnuColorTemplateBuyerwise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuColorTemplateBuyerwise.Click
        Dim SO As New FormColorTemplate
        SO.MdiParent = Me
        SO.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(SO)
        SO.Show()
        AuthenticateToolbars(SO, CObj(sender.TAG))
    End Sub


    ''' <summary>
    ''' Other purchase entry uses the icon and colour steps but does not call AuthenticateToolbars.
    ''' </summary>
    Private Sub mnuOtherPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOtherPurchase.Click
        Dim frmOtherPurchase As New frmOthPurchase
        frmOtherPurchase.MdiParent = Me
        frmOtherPurchase.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(frmOtherPurchase)
        frmOtherPurchase.Show()

    End Sub

    Private Sub mnuOtherReceipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOtherReceipt.Click
        Dim frmOtherReceipt As New frmOthReceipt
        frmOtherReceipt.MdiParent = Me
        frmOtherReceipt.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(frmOtherReceipt)
        frmOtherReceipt.Show()
    End Sub

    Private Sub mnuOtherIssues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOtherIssues.Click
        ' The Other Issues screen is frmTrimGeneralIssues (its Load handler is frmOtherIssues_Load).
        Dim frmOtherReceipt As New frmTrimGeneralIssues
        frmOtherReceipt.MdiParent = Me
        frmOtherReceipt.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(frmOtherReceipt)
        frmOtherReceipt.Show()
    End Sub

    ''' <summary>
    ''' The mnuTargetChat item opens FrmAlert, so its screen is not a chat form despite the item's
    ''' name.
    ''' </summary>
    Private Sub mnuTargetChat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTargetChat.Click
        Dim Obj As New FrmAlert
        Obj.MdiParent = Me
        Obj.Show()
    End Sub

    Private Sub mnuSampleViewer_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSampleViewer.Click
        Dim frm As New frmSamplePicView

        frm.MdiParent = Me
        frm.Show()

    End Sub


    Private Sub MenuItemProductionEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemProductionEntry.Click
        Dim objcom As New formStyleProdEntry
        objcom.MdiParent = Me
        objcom.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(objcom)
        objcom.Show()
    End Sub

    ''' <summary>
    ''' frmCostingStatusApp opened with Tag "C". MnuApp2 opens a different type,
    ''' frmFactoryCostingStatusApp, with Tag "FC".
    ''' </summary>
    Private Sub MenuItemMultiPrecostingApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim objcom As New frmCostingStatusApp
        objcom.MdiParent = Me
        objcom.Tag = "C"
        objcom.Show()
    End Sub

    ''' <summary>
    ''' Identical steps to MenuItemOrderClosing_Click: FrmReportSelNew with Tag "OC" and the heading
    ''' "Order Closing", then AuthenticateToolbars.
    ''' </summary>
    Private Sub MenuItemOrderClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim objRep As New FrmReportSelNew
        objRep.MdiParent = Me
        objRep.Tag = "OC"
        objRep.lblHeading.Text = "Order Closing"
        objRep.Show()
        AuthenticateToolbars(objRep, CObj(sender.TAG))
    End Sub

    ''' <summary>
    ''' FrmLCRequest is a separate type from the FormLCRequest opened by MenuItemLCRequest. This one
    ''' is shown without toolbar icons or colours, then passed to AuthenticateToolbars.
    ''' </summary>
    Private Sub MNULCRequestPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNULCRequestPrint.Click
        Dim objRep As New FrmLCRequest
        objRep.MdiParent = Me

        objRep.Show()
        AuthenticateToolbars(objRep, CObj(sender.TAG))
    End Sub

    ''' <summary>
    ''' The address comes from the Weblink_URL key in the application's appSettings config section,
    ''' and Process.Start hands it to the operating system to open. Changing the link needs only a
    ''' config edit, not a rebuild.
    ''' </summary>
    Private Sub MenuItemWeblink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemWeblink.Click
        System.Diagnostics.Process.Start(System.Configuration.ConfigurationSettings.AppSettings().Item("Weblink_URL"))

    End Sub

    ''' <summary>
    ''' Every close of the main window asks for confirmation first.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The dialog's title reuses this window's caption.
        If MessageBox.Show(" Do You Want to Close the Application?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then
            ' Setting Cancel keeps the main window and all its MDI children open. On Yes, the End
            ' statement stops the process at once, so no code after it and no later closing events
            ' run.
            e.Cancel = True
        Else
            End
        End If
    End Sub

    ''' <summary>
    ''' ConnectionInformations is shown and then passed to AuthenticateToolbars with the item's Tag.
    ''' No icons or colours are applied.
    ''' </summary>
    Private Sub MenuItemConnInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemConnInfo.Click
        Dim objCom As New ConnectionInformations
        objCom.MdiParent = Me
        objCom.Show()
        AuthenticateToolbars(objCom, CObj(sender.TAG))
    End Sub

    Private Sub ToolStripMenuItemSalesTracker_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemSalesTracker.Click
        Dim frm As New FormSalesTrackerReport
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub mnuordship_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuordship.Click
        Dim frm As New FormOrderStatus
        frm.MdiParent = Me
        frm.Show()
    End Sub

    ''' <summary>
    ''' Full sequence: icons, colours, Show, then AuthenticateToolbars.
    ''' </summary>
    Private Sub MenuItemCountryMapping_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemCountryMapping.Click
        Dim frmCountryMap As New FrmCountryMapping
        frmCountryMap.MdiParent = Me
        frmCountryMap.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(frmCountryMap)
        frmCountryMap.Show()
        AuthenticateToolbars(frmCountryMap, CObj(sender.TAG))
    End Sub

    ''' <summary>
    ''' Supplier PI entry. This handler and the next two (payment and adjustment) follow the same
    ''' full sequence and differ only in the form type.
    ''' </summary>
    Private Sub MnuSupplierPI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSupplierPI.Click
        Dim frm As New FormSupplierPI
        frm.MdiParent = Me
        frm.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(frm)
        frm.Show()
        AuthenticateToolbars(frm, CObj(sender.TAG))
    End Sub

    Private Sub MnuSupplierPIPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSupplierPIPayment.Click
        Dim frm As New FormSupplierPIPayment
        frm.MdiParent = Me
        frm.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(frm)
        frm.Show()
        AuthenticateToolbars(frm, CObj(sender.TAG))
    End Sub

    Private Sub MenuItemSupplierPIAdjustment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSupplierPIAdjustment.Click
        Dim frm As New FormSupplierPIAdjustment
        frm.MdiParent = Me
        frm.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(frm)
        frm.Show()
        AuthenticateToolbars(frm, CObj(sender.TAG))
    End Sub

    ''' <summary>
    ''' Full sequence applied to FrmSalesCountry_Mst.
    ''' </summary>
    Private Sub MnuSalesCtry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSalesCtry.Click
        Dim objSalesCountry As New FrmSalesCountry_Mst
        objSalesCountry.MdiParent = Me
        objSalesCountry.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(objSalesCountry)
        objSalesCountry.Show()
        AuthenticateToolbars(objSalesCountry, CObj(sender.TAG))
    End Sub

    ''' <summary>
    ''' Full sequence applied to frmGlobalBudget_Mst.
    ''' </summary>
    Private Sub MnuBudgetIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuBudgetIP.Click
        Dim objSales As New frmGlobalBudget_Mst
        objSales.MdiParent = Me
        objSales.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(objSales)
        objSales.Show()
        AuthenticateToolbars(objSales, CObj(sender.TAG))

    End Sub

    ''' <summary>
    ''' Report form opened with Tag "GBRpt". Colours are loaded before Show, and
    ''' AuthenticateToolbars is not called.
    ''' </summary>
    Private Sub MnuGBRpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuGBRpt.Click
        Dim frm As New GblbudgetReport
        frm.MdiParent = Me
        frm.Tag = "GBRpt"
        LoadColorstoControl(frm)
        frm.Show()
    End Sub


    ''' <summary>
    ''' Report form opened with Tag "budgetVSActual". It uses the same colour-then-Show order as the
    ''' previous handler.
    ''' </summary>
    Private Sub MnuBVsA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuBVsA.Click
        Dim frm As New GblbudgetVvActalReport
        frm.MdiParent = Me
        frm.Tag = "budgetVSActual"
        LoadColorstoControl(frm)
        frm.Show()
    End Sub

    ''' <summary>
    ''' The caption "Goods Receipt Note" is set in code and replaces whatever Text the form had, so
    ''' change it here rather than on the form itself.
    ''' </summary>
    Private Sub menuFabricReceipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuFabricReceipt.Click
        Dim objForm As New SamFabricReceipt
        objForm.MdiParent = Me
        objForm.Text = "Goods Receipt Note"
        objForm.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(objForm)
        objForm.Show()
        AuthenticateToolbars(objForm, CObj(sender.TAG))
    End Sub

    ''' <summary>
    ''' The caption "Goods Delivery Note" is assigned here, overriding the form's own Text.
    ''' </summary>
    Private Sub menuSamFabIssue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSamFabIssue.Click
        Dim objForm As New SamFabricIssue
        objForm.MdiParent = Me
        objForm.Text = "Goods Delivery Note"
        objForm.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(objForm)
        objForm.Show()
        AuthenticateToolbars(objForm, CObj(sender.TAG))
    End Sub

    ''' <summary>
    ''' GDN, GRN, inventory and GRN close screens share one shape: a caption set in code, colours,
    ''' Show and AuthenticateToolbars, with no toolbar image list assigned.
    ''' </summary>
    Private Sub menuGDNReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGDNReport.Click
        Dim objForm As New FabricGDNReport
        objForm.MdiParent = Me
        objForm.Text = "GDN Report"
        LoadColorstoControl(objForm)
        objForm.Show()
        AuthenticateToolbars(objForm, CObj(sender.TAG))
    End Sub

    Private Sub menuGRNReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGRNReport.Click
        Dim objForm As New FabricGRNReport
        objForm.MdiParent = Me
        objForm.Text = "GRN Report"
        LoadColorstoControl(objForm)
        objForm.Show()
        AuthenticateToolbars(objForm, CObj(sender.TAG))
    End Sub

    Private Sub menuSamInventory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSamInventory.Click
        Dim objForm As New FabricInventoryReport
        objForm.MdiParent = Me
        objForm.Text = "Inventory Report"
        LoadColorstoControl(objForm)
        objForm.Show()
        AuthenticateToolbars(objForm, CObj(sender.TAG))
    End Sub

    Private Sub menuGRNClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGRNClose.Click
        Dim objForm As New GRNClose
        objForm.MdiParent = Me
        objForm.Text = "GRN Close"
        LoadColorstoControl(objForm)
        objForm.Show()
        AuthenticateToolbars(objForm, CObj(sender.TAG))
    End Sub

    ''' <summary>
    ''' FrmTrimCategoryMaster receives the toolbar icons only. There is no colour loading and no
    ''' AuthenticateToolbars call.
    ''' </summary>
    Private Sub MenuItemCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemCat.Click
        Dim objcom As New FrmTrimCategoryMaster
        objcom.MdiParent = Me
        objcom.tbrGeneral.ImageList = imgIcon
        objcom.Show()
    End Sub

    ''' <summary>
    ''' Factory costing approval screen, opened with Tag "FC" set before Show.
    ''' </summary>
    Private Sub MnuApp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuApp2.Click
        Dim objcom As New frmFactoryCostingStatusApp
        objcom.MdiParent = Me
        objcom.Tag = "FC"
        objcom.Show()

    End Sub

    ''' <summary>
    ''' frmFactorycostreview is shown and then passed to AuthenticateToolbars.
    ''' </summary>
    Private Sub MenuItemFactoryCostingReview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemFactoryCostingReview.Click
        Dim ObjCst As New frmFactorycostreview
        ObjCst.MdiParent = Me
        ObjCst.Show()
        AuthenticateToolbars(ObjCst, CObj(sender.TAG))
    End Sub

    ''' <summary>
    ''' Department master uses the full sequence. The local variable name is shared with the
    ''' country-mapping handler, but each handler holds its own instance.
    ''' </summary>
    Private Sub MenuItemDepartmentMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemDepartmentMaster.Click
        Dim frmCountryMap As New FrmDepartmetMst
        frmCountryMap.MdiParent = Me
        frmCountryMap.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(frmCountryMap)
        frmCountryMap.Show()
        AuthenticateToolbars(frmCountryMap, CObj(sender.TAG))
    End Sub

    ''' <summary>
    ''' Designation master follows the same full sequence as the department master above.
    ''' </summary>
    Private Sub MenuItemDesignationMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemDesignationMaster.Click
        Dim frmCountryMap As New FrmDesignationMst
        frmCountryMap.MdiParent = Me
        frmCountryMap.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(frmCountryMap)
        frmCountryMap.Show()
        AuthenticateToolbars(frmCountryMap, CObj(sender.TAG))
    End Sub
    ''' <summary>
    ''' Shown with no Tag, icons, colours or AuthenticateToolbars call.
    ''' </summary>
    Private Sub MenuItemOrderSummaryReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemOrderSummaryReport.Click
        Dim frm As New FormOrderSummaryReport
        frm.MdiParent = Me
        frm.Show()
    End Sub

    ''' <summary>
    ''' Cut slip and dispatch entry screens get a caption set in code, toolbar icons, colours, Show
    ''' and AuthenticateToolbars, in that order.
    ''' </summary>
    Private Sub MnuCutSlip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuCutSlip.Click
        Dim objForm As New frmCutSlips
        objForm.MdiParent = Me
        objForm.Text = "Cut Slip"
        objForm.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(objForm)
        objForm.Show()
        AuthenticateToolbars(objForm, CObj(sender.TAG))
    End Sub

    Private Sub MnuDispatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDispatch.Click
        Dim objForm As New frmDispatch
        objForm.MdiParent = Me
        objForm.Text = "Dispatch"
        objForm.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(objForm)
        objForm.Show()
        AuthenticateToolbars(objForm, CObj(sender.TAG))
    End Sub

    ''' <summary>
    ''' The three sample reports below differ only in form type and caption. Each loads colours
    ''' before Show and passes the item's Tag to AuthenticateToolbars afterwards.
    ''' </summary>
    Private Sub MnuSampleProductionReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSampleProductionReport.Click
        Dim objForm As New SampleProductionReport
        objForm.MdiParent = Me
        objForm.Text = "Sample Production Report"
        LoadColorstoControl(objForm)
        objForm.Show()
        AuthenticateToolbars(objForm, CObj(sender.TAG))
    End Sub

    Private Sub MnuSampleDispatchReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSampleDispatchReport.Click
        Dim objForm As New SampleDispatchReport
        objForm.MdiParent = Me
        objForm.Text = "Sample Dispatch Report"
        LoadColorstoControl(objForm)
        objForm.Show()
        AuthenticateToolbars(objForm, CObj(sender.TAG))
    End Sub

    Private Sub MnuSampleStockReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSampleStockReport.Click
        Dim objForm As New SampleStockReport
        objForm.MdiParent = Me
        objForm.Text = "Sample Stock Report"
        LoadColorstoControl(objForm)
        objForm.Show()
        AuthenticateToolbars(objForm, CObj(sender.TAG))
    End Sub

End Class
