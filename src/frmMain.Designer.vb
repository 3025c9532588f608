Imports FieldSelector.XTransfer
Imports System.Data.SqlClient


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MainMnu = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuAdmin = New IsstControls.IsstMenu()
        Me.mnuParamConfig = New IsstControls.IsstMenu()
        Me.mnuSepAd1 = New IsstControls.IsstMenu()
        Me.mnuUser = New IsstControls.IsstMenu()
        Me.mnuChangePass = New IsstControls.IsstMenu()
        Me.mnuFactoryPassword = New IsstControls.IsstMenu()
        Me.mnuUserrights = New IsstControls.IsstMenu()
        Me.MenuItem2 = New IsstControls.IsstMenu()
        Me.MnuDelHis = New IsstControls.IsstMenu()
        Me.mnuLogOff = New IsstControls.IsstMenu()
        Me.mnuEx = New IsstControls.IsstMenu()
        Me.mnuMasters = New IsstControls.IsstMenu()
        Me.mnuCompanyMst = New IsstControls.IsstMenu()
        Me.mnuBuyerMst = New IsstControls.IsstMenu()
        Me.mnuGeneralMst = New IsstControls.IsstMenu()
        Me.mnuMstSep1 = New IsstControls.IsstMenu()
        Me.mnuDiv = New IsstControls.IsstMenu()
        Me.mnuGarmentMst = New IsstControls.IsstMenu()
        Me.mnuColorMst = New IsstControls.IsstMenu()
        Me.mnuColorTemplateBuyerwise = New IsstControls.IsstMenu()
        Me.mnuMstSep2 = New IsstControls.IsstMenu()
        Me.MnuUOMMst = New IsstControls.IsstMenu()
        Me.MnuUOMConv = New IsstControls.IsstMenu()
        Me.mnuCountryMst = New IsstControls.IsstMenu()
        Me.mnuStylish = New IsstControls.IsstMenu()
        Me.mnuSeasonMst = New IsstControls.IsstMenu()
        Me.mnuTrackMstlst = New IsstControls.IsstMenu()
        Me.MnuTrackMst = New IsstControls.IsstMenu()
        Me.Mnutatemp = New IsstControls.IsstMenu()
        Me.mnuMstSep3 = New IsstControls.IsstMenu()
        Me.mnuContent = New IsstControls.IsstMenu()
        Me.mnuSizeMst = New IsstControls.IsstMenu()
        Me.mnuFabric = New IsstControls.IsstMenu()
        Me.mnuFabType = New IsstControls.IsstMenu()
        Me.mnuFabricDet = New IsstControls.IsstMenu()
        Me.mnuTrims = New IsstControls.IsstMenu()
        Me.mnuTrimDtl = New IsstControls.IsstMenu()
        Me.MenuItemBasicTrimTemplate = New IsstControls.IsstMenu()
        Me.MenuItemCat = New IsstControls.IsstMenu()
        Me.mnuMstSep4 = New IsstControls.IsstMenu()
        Me.mnuBuyerLogMst = New IsstControls.IsstMenu()
        Me.MenuItemTermsAndConditions = New IsstControls.IsstMenu()
        Me.mnuMstSep5 = New IsstControls.IsstMenu()
        Me.mnuProdProc = New IsstControls.IsstMenu()
        Me.mnuSampleType = New IsstControls.IsstMenu()
        Me.mnuHolidayMst = New IsstControls.IsstMenu()
        Me.MenuItemCountryMapping = New IsstControls.IsstMenu()
        Me.MnuSalesCtry = New IsstControls.IsstMenu()
        Me.MenuItemDepartmentMaster = New IsstControls.IsstMenu()
        Me.MenuItemDesignationMaster = New IsstControls.IsstMenu()
        Me.mnuPreOrder = New IsstControls.IsstMenu()
        Me.mnuPreCosting = New IsstControls.IsstMenu()
        Me.mnuFactoryCosting = New IsstControls.IsstMenu()
        Me.mnuPreSep = New IsstControls.IsstMenu()
        Me.mnuprePD = New IsstControls.IsstMenu()
        Me.mnuSample = New IsstControls.IsstMenu()
        Me.mnuOrderMod = New IsstControls.IsstMenu()
        Me.mnuBuyerOrder = New IsstControls.IsstMenu()
        Me.mnuAssortment = New IsstControls.IsstMenu()
        Me.mnuSTA = New IsstControls.IsstMenu()
        Me.mnuCriticalPathEntry = New IsstControls.IsstMenu()
        Me.mnuCriticalPathStatus = New IsstControls.IsstMenu()
        Me.mnuCriticalPathView = New IsstControls.IsstMenu()
        Me.mnuBOSep1 = New IsstControls.IsstMenu()
        Me.mnuFabSpec = New IsstControls.IsstMenu()
        Me.mnuTrimSpec = New IsstControls.IsstMenu()
        Me.mnuJobWork = New IsstControls.IsstMenu()
        Me.MnuSupplierPI = New IsstControls.IsstMenu()
        Me.MnuSupplierPIPayment = New IsstControls.IsstMenu()
        Me.MenuItemSupplierPIAdjustment = New IsstControls.IsstMenu()
        Me.MnuBudgetIP = New IsstControls.IsstMenu()
        Me.mnuRequisation = New IsstControls.IsstMenu()
        Me.mnuCostingRep = New IsstControls.IsstMenu()
        Me.mnuCostReview = New IsstControls.IsstMenu()
        Me.mnuFactoryCostingRep = New IsstControls.IsstMenu()
        Me.MenuItemFactoryCostingReview = New IsstControls.IsstMenu()
        Me.mnuSampleReq = New IsstControls.IsstMenu()
        Me.mnuReqSep3 = New IsstControls.IsstMenu()
        Me.mnuformat2 = New IsstControls.IsstMenu()
        Me.mnuFabReq = New IsstControls.IsstMenu()
        Me.mnuTrimReq = New IsstControls.IsstMenu()
        Me.mnuWorkOrderReq = New IsstControls.IsstMenu()
        Me.MNULCRequestPrint = New IsstControls.IsstMenu()
        Me.mnuPlanning = New IsstControls.IsstMenu()
        Me.mnuTrimPurchase = New IsstControls.IsstMenu()
        Me.mnuTrimPurchaseStatus = New IsstControls.IsstMenu()
        Me.mnuOtherPurchase = New IsstControls.IsstMenu()
        Me.mnuInventory = New IsstControls.IsstMenu()
        Me.mnuOtherReceipt = New IsstControls.IsstMenu()
        Me.mnuOtherIssues = New IsstControls.IsstMenu()
        Me.mnuApprovals = New IsstControls.IsstMenu()
        Me.mnuAppSep2 = New IsstControls.IsstMenu()
        Me.mnuApp = New IsstControls.IsstMenu()
        Me.MnuApp2 = New IsstControls.IsstMenu()
        Me.MenuItemSamplingApproval = New IsstControls.IsstMenu()
        Me.Mnulogistics = New IsstControls.IsstMenu()
        Me.MenuItemLCRequest = New IsstControls.IsstMenu()
        Me.MenuItemLCOrderStatus = New IsstControls.IsstMenu()
        Me.MenuItemShipmentTracker = New IsstControls.IsstMenu()
        Me.ToolStripMenuItemSalesTracker = New IsstControls.IsstMenu()
        Me.MenuItemOrderClosing = New IsstControls.IsstMenu()
        Me.MenuItemProductionEntry = New IsstControls.IsstMenu()
        Me.mnuMIS = New IsstControls.IsstMenu()
        Me.mnuSampStatus = New IsstControls.IsstMenu()
        Me.mnuCostStatus = New IsstControls.IsstMenu()
        Me.mnuTrackingStatus = New IsstControls.IsstMenu()
        Me.MenuBookOrder = New IsstControls.IsstMenu()
        Me.MenuItemPendingOrder = New IsstControls.IsstMenu()
        Me.MenuItemShippedOrder = New IsstControls.IsstMenu()
        Me.mnuPPR = New IsstControls.IsstMenu()
        Me.mnuordship = New IsstControls.IsstMenu()
        Me.MenuItemOrderSummaryReport = New IsstControls.IsstMenu()
        Me.mnuMISSep1 = New IsstControls.IsstMenu()
        Me.mnuMnthSchedule = New IsstControls.IsstMenu()
        Me.mnuDaySchedule = New IsstControls.IsstMenu()
        Me.mnuMISSep2 = New IsstControls.IsstMenu()
        Me.MenuFactoryOrderReport = New IsstControls.IsstMenu()
        Me.MnuGBRpt = New IsstControls.IsstMenu()
        Me.MnuBVsA = New IsstControls.IsstMenu()
        Me.MenuItemWeblink = New IsstControls.IsstMenu()
        Me.mnuMerchandiserSummaryReport = New IsstControls.IsstMenu()
        Me.mnuForum = New IsstControls.IsstMenu()
        Me.mnuSampleViewer = New IsstControls.IsstMenu()
        Me.mnuTargetChat = New IsstControls.IsstMenu()
        Me.MenuItemConnInfo = New IsstControls.IsstMenu()
        Me.mnuSampling = New IsstControls.IsstMenu()
        Me.menuFabricReceipt = New IsstControls.IsstMenu()
        Me.menuSamFabIssue = New IsstControls.IsstMenu()
        Me.MnuCutSlip = New IsstControls.IsstMenu()
        Me.MnuDispatch = New IsstControls.IsstMenu()
        Me.menuGRNReport = New IsstControls.IsstMenu()
        Me.menuGDNReport = New IsstControls.IsstMenu()
        Me.menuSamInventory = New IsstControls.IsstMenu()
        Me.menuGRNClose = New IsstControls.IsstMenu()
        Me.MnuSampleProductionReport = New IsstControls.IsstMenu()
        Me.MnuSampleDispatchReport = New IsstControls.IsstMenu()
        Me.MnuSampleStockReport = New IsstControls.IsstMenu()
        Me.MenuAlert = New IsstControls.IsstMenu()
        Me.mnuPurLockF = New IsstControls.IsstMenu()
        Me.mnuPurLockT = New IsstControls.IsstMenu()
        Me.mnuSGDCOut = New IsstControls.IsstMenu()
        Me.mnuSGDCIN = New IsstControls.IsstMenu()
        Me.mnuSVE = New IsstControls.IsstMenu()
        Me.mnuVmR = New IsstControls.IsstMenu()
        Me.MnuGD = New IsstControls.IsstMenu()
        Me.mnuSecRpt = New IsstControls.IsstMenu()
        Me.mnuSecRptVIE = New IsstControls.IsstMenu()
        Me.mnuSecVEH = New IsstControls.IsstMenu()
        Me.mnuSecVGD = New IsstControls.IsstMenu()
        Me.MnuExpGroup = New IsstControls.IsstMenu()
        Me.MnuExpHeader = New IsstControls.IsstMenu()
        Me.mnuBudgetEntry = New IsstControls.IsstMenu()
        Me.mnuViewBudget = New IsstControls.IsstMenu()
        Me.mnuPurchasePlanF = New IsstControls.IsstMenu()
        Me.mnuPurchasePlanT = New IsstControls.IsstMenu()
        Me.MenuItem4 = New IsstControls.IsstMenu()
        Me.MenuItem5 = New IsstControls.IsstMenu()
        Me.mnuTrimRecRep = New IsstControls.IsstMenu()
        Me.mnuTrimQcRep = New IsstControls.IsstMenu()
        Me.mnuTrimRetRep = New IsstControls.IsstMenu()
        Me.mnuTrimIssRep = New IsstControls.IsstMenu()
        Me.mnuInvSep1 = New IsstControls.IsstMenu()
        Me.mnuTrimPoStatusRep = New IsstControls.IsstMenu()
        Me.mnuTrimGrSt = New IsstControls.IsstMenu()
        Me.mnuBOMTrimRec = New IsstControls.IsstMenu()
        Me.mnuBOMTrimIssue = New IsstControls.IsstMenu()
        Me.mnuBOMTrimRet = New IsstControls.IsstMenu()
        Me.mnuMDCOUT = New IsstControls.IsstMenu()
        Me.mnuMDCIN = New IsstControls.IsstMenu()
        Me.mnuLotClose = New IsstControls.IsstMenu()
        Me.mnuLotClosingdet = New IsstControls.IsstMenu()
        Me.mnuPurTermsLocal = New IsstControls.IsstMenu()
        Me.mnuInsCost = New IsstControls.IsstMenu()
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.imgHelp = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'MainMnu
        '
        Me.MainMnu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAdmin, Me.mnuMasters, Me.mnuPreOrder, Me.mnuOrderMod, Me.mnuRequisation, Me.mnuPlanning, Me.mnuInventory, Me.mnuApprovals, Me.Mnulogistics, Me.mnuMIS, Me.mnuForum, Me.mnuSampling})
        '
        'mnuAdmin
        '
        Me.mnuAdmin.CheckedImageIndex = 0
        Me.mnuAdmin.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuAdmin.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuAdmin.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(197, 194, 184)
        Me.mnuAdmin.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuAdmin.CheckedMenuItemStyle = CType(2, UltimateMenus.ZAKMenuItem.CheckedMenuStyles)
        Me.mnuAdmin.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuAdmin.FillMenuBarItem = False
        Me.mnuAdmin.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuAdmin.HighLightScheme = CType(0, UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle)
        Me.mnuAdmin.HiliteColor = System.Drawing.Color.FromArgb(0, 120, 215)
        Me.mnuAdmin.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuAdmin.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuAdmin.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuAdmin.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuAdmin.ImageIndex = 0
        Me.mnuAdmin.Index = 0
        Me.mnuAdmin.MakeCheckedMenuItemIconTransparent = False
        Me.mnuAdmin.MakeTransparentIcon = False
        Me.mnuAdmin.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuAdmin.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuAdmin.MenuBarItemFillingStyle = CType(0, UltimateMenus.ZAKMenuItem.MenuBarFillStyles)
        Me.mnuAdmin.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuAdmin.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuAdmin.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuAdmin.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuParamConfig, Me.mnuSepAd1, Me.mnuUser, Me.mnuChangePass, Me.mnuFactoryPassword, Me.mnuUserrights, Me.MenuItem2, Me.MnuDelHis, Me.mnuLogOff, Me.mnuEx})
        Me.mnuAdmin.MenuName = "X"
        Me.mnuAdmin.OwnerDraw = True
        Me.mnuAdmin.PreDefinedHiLiteColors = CType(1, UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors)
        Me.mnuAdmin.PreDefinedHiLiteGradientColors = CType(0, UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors)
        Me.mnuAdmin.PreDefinedSideBarGradientColour = CType(5, UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors)
        Me.mnuAdmin.ShowBorderAroundMenuBar = False
        Me.mnuAdmin.ShowHiliteOverSideBar = False
        Me.mnuAdmin.ShowShadowUnderMenuBar = True
        Me.mnuAdmin.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuAdmin.SideBarStyle = CType(2, UltimateMenus.ZAKMenuItem.SideBarDrawStyle)
        Me.mnuAdmin.Text = "&Admin"
        '
        'mnuParamConfig
        '
        Me.mnuParamConfig.CheckedImageIndex = 0
        Me.mnuParamConfig.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuParamConfig.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuParamConfig.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(197, 194, 184)
        Me.mnuParamConfig.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuParamConfig.CheckedMenuItemStyle = CType(2, UltimateMenus.ZAKMenuItem.CheckedMenuStyles)
        Me.mnuParamConfig.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuParamConfig.FillMenuBarItem = False
        Me.mnuParamConfig.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuParamConfig.HighLightScheme = CType(0, UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle)
        Me.mnuParamConfig.HiliteColor = System.Drawing.Color.FromArgb(0, 120, 215)
        Me.mnuParamConfig.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuParamConfig.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuParamConfig.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuParamConfig.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuParamConfig.ImageIndex = 0
        Me.mnuParamConfig.Index = 0
        Me.mnuParamConfig.MakeCheckedMenuItemIconTransparent = False
        Me.mnuParamConfig.MakeTransparentIcon = False
        Me.mnuParamConfig.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuParamConfig.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuParamConfig.MenuBarItemFillingStyle = CType(0, UltimateMenus.ZAKMenuItem.MenuBarFillStyles)
        Me.mnuParamConfig.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuParamConfig.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuParamConfig.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuParamConfig.MenuName = "X"
        Me.mnuParamConfig.OwnerDraw = True
        Me.mnuParamConfig.PreDefinedHiLiteColors = CType(1, UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors)
        Me.mnuParamConfig.PreDefinedHiLiteGradientColors = CType(0, UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors)
        Me.mnuParamConfig.PreDefinedSideBarGradientColour = CType(5, UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors)
        Me.mnuParamConfig.ShowBorderAroundMenuBar = False
        Me.mnuParamConfig.ShowHiliteOverSideBar = False
        Me.mnuParamConfig.ShowShadowUnderMenuBar = True
        Me.mnuParamConfig.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuParamConfig.SideBarStyle = CType(2, UltimateMenus.ZAKMenuItem.SideBarDrawStyle)
        Me.mnuParamConfig.Text = "Parameter Configuration"
        '
        'mnuSepAd1
        '
        Me.mnuSepAd1.CheckedImageIndex = 0
        Me.mnuSepAd1.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuSepAd1.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuSepAd1.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(197, 194, 184)
        Me.mnuSepAd1.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuSepAd1.CheckedMenuItemStyle = CType(2, UltimateMenus.ZAKMenuItem.CheckedMenuStyles)
        Me.mnuSepAd1.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuSepAd1.FillMenuBarItem = False
        Me.mnuSepAd1.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuSepAd1.HighLightScheme = CType(0, UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle)
        Me.mnuSepAd1.HiliteColor = System.Drawing.Color.FromArgb(0, 120, 215)
        Me.mnuSepAd1.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuSepAd1.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuSepAd1.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuSepAd1.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuSepAd1.ImageIndex = 0
        Me.mnuSepAd1.Index = 1
        Me.mnuSepAd1.MakeCheckedMenuItemIconTransparent = False
        Me.mnuSepAd1.MakeTransparentIcon = False
        Me.mnuSepAd1.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuSepAd1.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuSepAd1.MenuBarItemFillingStyle = CType(0, UltimateMenus.ZAKMenuItem.MenuBarFillStyles)
        Me.mnuSepAd1.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuSepAd1.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuSepAd1.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuSepAd1.MenuName = "X"
        Me.mnuSepAd1.OwnerDraw = True
        Me.mnuSepAd1.PreDefinedHiLiteColors = CType(1, UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors)
        Me.mnuSepAd1.PreDefinedHiLiteGradientColors = CType(0, UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors)
        Me.mnuSepAd1.PreDefinedSideBarGradientColour = CType(5, UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors)
        Me.mnuSepAd1.ShowBorderAroundMenuBar = False
        Me.mnuSepAd1.ShowHiliteOverSideBar = False
        Me.mnuSepAd1.ShowShadowUnderMenuBar = True
        Me.mnuSepAd1.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuSepAd1.SideBarStyle = CType(2, UltimateMenus.ZAKMenuItem.SideBarDrawStyle)
        Me.mnuSepAd1.Text = "-"
        '
        'mnuUser
        '
        Me.mnuUser.CheckedImageIndex = 0
        Me.mnuUser.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuUser.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuUser.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(197, 194, 184)
        Me.mnuUser.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuUser.CheckedMenuItemStyle = CType(2, UltimateMenus.ZAKMenuItem.CheckedMenuStyles)
        Me.mnuUser.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuUser.FillMenuBarItem = False
        Me.mnuUser.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuUser.HighLightScheme = CType(0, UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle)
        Me.mnuUser.HiliteColor = System.Drawing.Color.FromArgb(0, 120, 215)
        Me.mnuUser.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuUser.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuUser.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuUser.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuUser.ImageIndex = 0
        Me.mnuUser.Index = 2
        Me.mnuUser.MakeCheckedMenuItemIconTransparent = False
        Me.mnuUser.MakeTransparentIcon = False
        Me.mnuUser.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuUser.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuUser.MenuBarItemFillingStyle = CType(0, UltimateMenus.ZAKMenuItem.MenuBarFillStyles)
        Me.mnuUser.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuUser.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuUser.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuUser.MenuName = "X"
        Me.mnuUser.OwnerDraw = True
        Me.mnuUser.PreDefinedHiLiteColors = CType(1, UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors)
        Me.mnuUser.PreDefinedHiLiteGradientColors = CType(0, UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors)
        Me.mnuUser.PreDefinedSideBarGradientColour = CType(5, UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors)
        Me.mnuUser.ShowBorderAroundMenuBar = False
        Me.mnuUser.ShowHiliteOverSideBar = False
        Me.mnuUser.ShowShadowUnderMenuBar = True
        Me.mnuUser.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuUser.SideBarStyle = CType(2, UltimateMenus.ZAKMenuItem.SideBarDrawStyle)
        Me.mnuUser.Text = "New Users"
        '
        'mnuChangePass
        '
        Me.mnuChangePass.CheckedImageIndex = 0
        Me.mnuChangePass.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuChangePass.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuChangePass.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(197, 194, 184)
        Me.mnuChangePass.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuChangePass.CheckedMenuItemStyle = CType(2, UltimateMenus.ZAKMenuItem.CheckedMenuStyles)
        Me.mnuChangePass.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuChangePass.FillMenuBarItem = False
        Me.mnuChangePass.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuChangePass.HighLightScheme = CType(0, UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle)
        Me.mnuChangePass.HiliteColor = System.Drawing.Color.FromArgb(0, 120, 215)
        Me.mnuChangePass.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuChangePass.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuChangePass.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuChangePass.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuChangePass.ImageIndex = 0
        Me.mnuChangePass.Index = 3
        Me.mnuChangePass.MakeCheckedMenuItemIconTransparent = False
        Me.mnuChangePass.MakeTransparentIcon = False
        Me.mnuChangePass.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuChangePass.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuChangePass.MenuBarItemFillingStyle = CType(0, UltimateMenus.ZAKMenuItem.MenuBarFillStyles)
        Me.mnuChangePass.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuChangePass.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuChangePass.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuChangePass.MenuName = "X"
        Me.mnuChangePass.OwnerDraw = True
        Me.mnuChangePass.PreDefinedHiLiteColors = CType(1, UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors)
        Me.mnuChangePass.PreDefinedHiLiteGradientColors = CType(0, UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors)
        Me.mnuChangePass.PreDefinedSideBarGradientColour = CType(5, UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors)
        Me.mnuChangePass.ShowBorderAroundMenuBar = False
        Me.mnuChangePass.ShowHiliteOverSideBar = False
        Me.mnuChangePass.ShowShadowUnderMenuBar = True
        Me.mnuChangePass.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuChangePass.SideBarStyle = CType(2, UltimateMenus.ZAKMenuItem.SideBarDrawStyle)
        Me.mnuChangePass.Text = "Change Password"
        '
        'mnuFactoryPassword
        '
        Me.mnuFactoryPassword.CheckedImageIndex = 0
        Me.mnuFactoryPassword.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuFactoryPassword.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuFactoryPassword.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(197, 194, 184)
        Me.mnuFactoryPassword.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuFactoryPassword.CheckedMenuItemStyle = CType(2, UltimateMenus.ZAKMenuItem.CheckedMenuStyles)
        Me.mnuFactoryPassword.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuFactoryPassword.FillMenuBarItem = False
        Me.mnuFactoryPassword.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuFactoryPassword.HighLightScheme = CType(0, UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle)
        Me.mnuFactoryPassword.HiliteColor = System.Drawing.Color.FromArgb(0, 120, 215)
        Me.mnuFactoryPassword.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuFactoryPassword.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuFactoryPassword.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuFactoryPassword.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuFactoryPassword.ImageIndex = 0
        Me.mnuFactoryPassword.Index = 4
        Me.mnuFactoryPassword.MakeCheckedMenuItemIconTransparent = False
        Me.mnuFactoryPassword.MakeTransparentIcon = False
        Me.mnuFactoryPassword.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuFactoryPassword.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuFactoryPassword.MenuBarItemFillingStyle = CType(0, UltimateMenus.ZAKMenuItem.MenuBarFillStyles)
        Me.mnuFactoryPassword.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuFactoryPassword.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuFactoryPassword.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuFactoryPassword.MenuName = "X"
        Me.mnuFactoryPassword.OwnerDraw = True
        Me.mnuFactoryPassword.PreDefinedHiLiteColors = CType(1, UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors)
        Me.mnuFactoryPassword.PreDefinedHiLiteGradientColors = CType(0, UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors)
        Me.mnuFactoryPassword.PreDefinedSideBarGradientColour = CType(5, UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors)
        Me.mnuFactoryPassword.ShowBorderAroundMenuBar = False
        Me.mnuFactoryPassword.ShowHiliteOverSideBar = False
        Me.mnuFactoryPassword.ShowShadowUnderMenuBar = True
        Me.mnuFactoryPassword.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuFactoryPassword.SideBarStyle = CType(2, UltimateMenus.ZAKMenuItem.SideBarDrawStyle)
        Me.mnuFactoryPassword.Text = "Change Factory Password"
        '
        'mnuUserrights
        '
        Me.mnuUserrights.CheckedImageIndex = 0
        Me.mnuUserrights.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuUserrights.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuUserrights.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(197, 194, 184)
        Me.mnuUserrights.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuUserrights.CheckedMenuItemStyle = CType(2, UltimateMenus.ZAKMenuItem.CheckedMenuStyles)
        Me.mnuUserrights.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuUserrights.FillMenuBarItem = False
        Me.mnuUserrights.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuUserrights.HighLightScheme = CType(0, UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle)
        Me.mnuUserrights.HiliteColor = System.Drawing.Color.FromArgb(0, 120, 215)
        Me.mnuUserrights.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuUserrights.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuUserrights.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuUserrights.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuUserrights.ImageIndex = 0
        Me.mnuUserrights.Index = 5
        Me.mnuUserrights.MakeCheckedMenuItemIconTransparent = False
        Me.mnuUserrights.MakeTransparentIcon = False
        Me.mnuUserrights.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuUserrights.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuUserrights.MenuBarItemFillingStyle = CType(0, UltimateMenus.ZAKMenuItem.MenuBarFillStyles)
        Me.mnuUserrights.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuUserrights.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuUserrights.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuUserrights.MenuName = "X"
        Me.mnuUserrights.OwnerDraw = True
        Me.mnuUserrights.PreDefinedHiLiteColors = CType(1, UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors)
        Me.mnuUserrights.PreDefinedHiLiteGradientColors = CType(0, UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors)
        Me.mnuUserrights.PreDefinedSideBarGradientColour = CType(5, UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors)
        Me.mnuUserrights.ShowBorderAroundMenuBar = False
        Me.mnuUserrights.ShowHiliteOverSideBar = False
        Me.mnuUserrights.ShowShadowUnderMenuBar = True
        Me.mnuUserrights.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuUserrights.SideBarStyle = CType(2, UltimateMenus.ZAKMenuItem.SideBarDrawStyle)
        Me.mnuUserrights.Text = "User rights"
        '
        'MenuItem2
        '
        Me.MenuItem2.CheckedImageIndex = 0
        Me.MenuItem2.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItem2.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItem2.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(197, 194, 184)
        Me.MenuItem2.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem2.CheckedMenuItemStyle = CType(2, UltimateMenus.ZAKMenuItem.CheckedMenuStyles)
        Me.MenuItem2.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItem2.FillMenuBarItem = False
        Me.MenuItem2.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItem2.HighLightScheme = CType(0, UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle)
        Me.MenuItem2.HiliteColor = System.Drawing.Color.FromArgb(0, 120, 215)
        Me.MenuItem2.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItem2.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItem2.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem2.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem2.ImageIndex = 0
        Me.MenuItem2.Index = 6
        Me.MenuItem2.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItem2.MakeTransparentIcon = False
        Me.MenuItem2.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItem2.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItem2.MenuBarItemFillingStyle = CType(0, UltimateMenus.ZAKMenuItem.MenuBarFillStyles)
        Me.MenuItem2.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItem2.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItem2.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItem2.MenuName = "X"
        Me.MenuItem2.OwnerDraw = True
        Me.MenuItem2.PreDefinedHiLiteColors = CType(1, UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors)
        Me.MenuItem2.PreDefinedHiLiteGradientColors = CType(0, UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors)
        Me.MenuItem2.PreDefinedSideBarGradientColour = CType(5, UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors)
        Me.MenuItem2.ShowBorderAroundMenuBar = False
        Me.MenuItem2.ShowHiliteOverSideBar = False
        Me.MenuItem2.ShowShadowUnderMenuBar = True
        Me.MenuItem2.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem2.SideBarStyle = CType(2, UltimateMenus.ZAKMenuItem.SideBarDrawStyle)
        Me.MenuItem2.Text = "-"
        '
        'MnuDelHis
        '
        Me.MnuDelHis.CheckedImageIndex = 0
        Me.MnuDelHis.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MnuDelHis.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MnuDelHis.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(197, 194, 184)
        Me.MnuDelHis.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MnuDelHis.CheckedMenuItemStyle = CType(2, UltimateMenus.ZAKMenuItem.CheckedMenuStyles)
        Me.MnuDelHis.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MnuDelHis.FillMenuBarItem = False
        Me.MnuDelHis.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MnuDelHis.HighLightScheme = CType(0, UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle)
        Me.MnuDelHis.HiliteColor = System.Drawing.Color.FromArgb(0, 120, 215)
        Me.MnuDelHis.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MnuDelHis.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MnuDelHis.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MnuDelHis.IconShadowColor = System.Drawing.Color.Gray
        Me.MnuDelHis.ImageIndex = 0
        Me.MnuDelHis.Index = 7
        Me.MnuDelHis.MakeCheckedMenuItemIconTransparent = False
        Me.MnuDelHis.MakeTransparentIcon = False
        Me.MnuDelHis.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MnuDelHis.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MnuDelHis.MenuBarItemFillingStyle = CType(0, UltimateMenus.ZAKMenuItem.MenuBarFillStyles)
        Me.MnuDelHis.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MnuDelHis.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MnuDelHis.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MnuDelHis.MenuName = "X"
        Me.MnuDelHis.OwnerDraw = True
        Me.MnuDelHis.PreDefinedHiLiteColors = CType(1, UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors)
        Me.MnuDelHis.PreDefinedHiLiteGradientColors = CType(0, UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors)
        Me.MnuDelHis.PreDefinedSideBarGradientColour = CType(5, UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors)
        Me.MnuDelHis.ShowBorderAroundMenuBar = False
        Me.MnuDelHis.ShowHiliteOverSideBar = False
        Me.MnuDelHis.ShowShadowUnderMenuBar = True
        Me.MnuDelHis.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MnuDelHis.SideBarStyle = CType(2, UltimateMenus.ZAKMenuItem.SideBarDrawStyle)
        Me.MnuDelHis.Text = "Delete History"
        '
        'mnuLogOff
        '
        Me.mnuLogOff.CheckedImageIndex = 0
        Me.mnuLogOff.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuLogOff.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuLogOff.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(197, 194, 184)
        Me.mnuLogOff.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuLogOff.CheckedMenuItemStyle = CType(2, UltimateMenus.ZAKMenuItem.CheckedMenuStyles)
        Me.mnuLogOff.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuLogOff.FillMenuBarItem = False
        Me.mnuLogOff.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuLogOff.HighLightScheme = CType(0, UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle)
        Me.mnuLogOff.HiliteColor = System.Drawing.Color.FromArgb(0, 120, 215)
        Me.mnuLogOff.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuLogOff.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuLogOff.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuLogOff.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuLogOff.ImageIndex = 0
        Me.mnuLogOff.Index = 8
        Me.mnuLogOff.MakeCheckedMenuItemIconTransparent = False
        Me.mnuLogOff.MakeTransparentIcon = False
        Me.mnuLogOff.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuLogOff.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuLogOff.MenuBarItemFillingStyle = CType(0, UltimateMenus.ZAKMenuItem.MenuBarFillStyles)
        Me.mnuLogOff.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuLogOff.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuLogOff.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuLogOff.MenuName = "X"
        Me.mnuLogOff.OwnerDraw = True
        Me.mnuLogOff.PreDefinedHiLiteColors = CType(1, UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors)
        Me.mnuLogOff.PreDefinedHiLiteGradientColors = CType(0, UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors)
        Me.mnuLogOff.PreDefinedSideBarGradientColour = CType(5, UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors)
        Me.mnuLogOff.ShowBorderAroundMenuBar = False
        Me.mnuLogOff.ShowHiliteOverSideBar = False
        Me.mnuLogOff.ShowShadowUnderMenuBar = True
        Me.mnuLogOff.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuLogOff.SideBarStyle = CType(2, UltimateMenus.ZAKMenuItem.SideBarDrawStyle)
        Me.mnuLogOff.Text = "&Log Off"
        '
        'mnuEx
        '
        Me.mnuEx.CheckedImageIndex = 0
        Me.mnuEx.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuEx.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuEx.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(197, 194, 184)
        Me.mnuEx.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuEx.CheckedMenuItemStyle = CType(2, UltimateMenus.ZAKMenuItem.CheckedMenuStyles)
        Me.mnuEx.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuEx.FillMenuBarItem = False
        Me.mnuEx.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuEx.HighLightScheme = CType(0, UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle)
        Me.mnuEx.HiliteColor = System.Drawing.Color.FromArgb(0, 120, 215)
        Me.mnuEx.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuEx.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuEx.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuEx.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuEx.ImageIndex = 0
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
        InitializeComponentPart10()
        InitializeComponentPart11()
        InitializeComponentPart12()
        InitializeComponentPart13()
        InitializeComponentPart14()
    End Sub

    Friend WithEvents MainMnu As System.Windows.Forms.MainMenu
    Friend WithEvents mnuAdmin As IsstControls.IsstMenu
    Friend WithEvents mnuParamConfig As IsstControls.IsstMenu
    Friend WithEvents mnuSepAd1 As IsstControls.IsstMenu
    Friend WithEvents mnuUser As IsstControls.IsstMenu
    Friend WithEvents mnuChangePass As IsstControls.IsstMenu
    Friend WithEvents mnuFactoryPassword As IsstControls.IsstMenu
    Friend WithEvents mnuUserrights As IsstControls.IsstMenu
    Friend WithEvents MenuItem2 As IsstControls.IsstMenu
    Friend WithEvents MnuDelHis As IsstControls.IsstMenu
    Friend WithEvents mnuLogOff As IsstControls.IsstMenu
    Friend WithEvents mnuEx As IsstControls.IsstMenu
    Friend WithEvents mnuMasters As IsstControls.IsstMenu
    Friend WithEvents mnuCompanyMst As IsstControls.IsstMenu
    Friend WithEvents mnuBuyerMst As IsstControls.IsstMenu
    Friend WithEvents mnuGeneralMst As IsstControls.IsstMenu
    Friend WithEvents mnuMstSep1 As IsstControls.IsstMenu
    Friend WithEvents mnuDiv As IsstControls.IsstMenu
    Friend WithEvents mnuGarmentMst As IsstControls.IsstMenu
    Friend WithEvents mnuColorMst As IsstControls.IsstMenu
    Friend WithEvents mnuColorTemplateBuyerwise As IsstControls.IsstMenu
    Friend WithEvents mnuMstSep2 As IsstControls.IsstMenu
    Friend WithEvents MnuUOMMst As IsstControls.IsstMenu
    Friend WithEvents MnuUOMConv As IsstControls.IsstMenu
    Friend WithEvents mnuCountryMst As IsstControls.IsstMenu
    Friend WithEvents mnuStylish As IsstControls.IsstMenu
    Friend WithEvents mnuSeasonMst As IsstControls.IsstMenu
    Friend WithEvents mnuTrackMstlst As IsstControls.IsstMenu
    Friend WithEvents MnuTrackMst As IsstControls.IsstMenu
    Friend WithEvents Mnutatemp As IsstControls.IsstMenu
    Friend WithEvents mnuMstSep3 As IsstControls.IsstMenu
    Friend WithEvents mnuContent As IsstControls.IsstMenu
    Friend WithEvents mnuSizeMst As IsstControls.IsstMenu
    Friend WithEvents mnuFabric As IsstControls.IsstMenu
    Friend WithEvents mnuFabType As IsstControls.IsstMenu
    Friend WithEvents mnuFabricDet As IsstControls.IsstMenu
    Friend WithEvents mnuTrims As IsstControls.IsstMenu
    Friend WithEvents mnuTrimDtl As IsstControls.IsstMenu
    Friend WithEvents MenuItemBasicTrimTemplate As IsstControls.IsstMenu
    Friend WithEvents MenuItemCat As IsstControls.IsstMenu
    Friend WithEvents mnuMstSep4 As IsstControls.IsstMenu
    Friend WithEvents mnuBuyerLogMst As IsstControls.IsstMenu
    Friend WithEvents MenuItemTermsAndConditions As IsstControls.IsstMenu
    Friend WithEvents mnuMstSep5 As IsstControls.IsstMenu
    Friend WithEvents mnuProdProc As IsstControls.IsstMenu
    Friend WithEvents mnuSampleType As IsstControls.IsstMenu
    Friend WithEvents mnuHolidayMst As IsstControls.IsstMenu
    Friend WithEvents MenuItemCountryMapping As IsstControls.IsstMenu
    Friend WithEvents MnuSalesCtry As IsstControls.IsstMenu
    Friend WithEvents MenuItemDepartmentMaster As IsstControls.IsstMenu
    Friend WithEvents MenuItemDesignationMaster As IsstControls.IsstMenu
    Friend WithEvents mnuPreOrder As IsstControls.IsstMenu
    Friend WithEvents mnuPreCosting As IsstControls.IsstMenu
    Friend WithEvents mnuFactoryCosting As IsstControls.IsstMenu
    Friend WithEvents mnuPreSep As IsstControls.IsstMenu
    Friend WithEvents mnuprePD As IsstControls.IsstMenu
    Friend WithEvents mnuSample As IsstControls.IsstMenu
    Friend WithEvents mnuOrderMod As IsstControls.IsstMenu
    Friend WithEvents mnuBuyerOrder As IsstControls.IsstMenu
    Friend WithEvents mnuAssortment As IsstControls.IsstMenu
    Friend WithEvents mnuSTA As IsstControls.IsstMenu
    Friend WithEvents mnuCriticalPathEntry As IsstControls.IsstMenu
    Friend WithEvents mnuCriticalPathStatus As IsstControls.IsstMenu
    Friend WithEvents mnuCriticalPathView As IsstControls.IsstMenu
    Friend WithEvents mnuBOSep1 As IsstControls.IsstMenu
    Friend WithEvents mnuFabSpec As IsstControls.IsstMenu
    Friend WithEvents mnuTrimSpec As IsstControls.IsstMenu
    Friend WithEvents mnuJobWork As IsstControls.IsstMenu
    Friend WithEvents MnuSupplierPI As IsstControls.IsstMenu
    Friend WithEvents MnuSupplierPIPayment As IsstControls.IsstMenu
    Friend WithEvents MenuItemSupplierPIAdjustment As IsstControls.IsstMenu
    Friend WithEvents MnuBudgetIP As IsstControls.IsstMenu
    Friend WithEvents mnuRequisation As IsstControls.IsstMenu
    Friend WithEvents mnuCostingRep As IsstControls.IsstMenu
    Friend WithEvents mnuCostReview As IsstControls.IsstMenu
    Friend WithEvents mnuFactoryCostingRep As IsstControls.IsstMenu
    Friend WithEvents MenuItemFactoryCostingReview As IsstControls.IsstMenu
    Friend WithEvents mnuSampleReq As IsstControls.IsstMenu
    Friend WithEvents mnuReqSep3 As IsstControls.IsstMenu
    Friend WithEvents mnuformat2 As IsstControls.IsstMenu
    Friend WithEvents mnuFabReq As IsstControls.IsstMenu
    Friend WithEvents mnuTrimReq As IsstControls.IsstMenu
    Friend WithEvents mnuWorkOrderReq As IsstControls.IsstMenu
    Friend WithEvents MNULCRequestPrint As IsstControls.IsstMenu
    Friend WithEvents mnuPlanning As IsstControls.IsstMenu
    Friend WithEvents mnuTrimPurchase As IsstControls.IsstMenu
    Friend WithEvents mnuTrimPurchaseStatus As IsstControls.IsstMenu
    Friend WithEvents mnuOtherPurchase As IsstControls.IsstMenu
    Friend WithEvents mnuInventory As IsstControls.IsstMenu
    Friend WithEvents mnuOtherReceipt As IsstControls.IsstMenu
    Friend WithEvents mnuOtherIssues As IsstControls.IsstMenu
    Friend WithEvents mnuApprovals As IsstControls.IsstMenu
    Friend WithEvents mnuAppSep2 As IsstControls.IsstMenu
    Friend WithEvents mnuApp As IsstControls.IsstMenu
    Friend WithEvents MnuApp2 As IsstControls.IsstMenu
    Friend WithEvents MenuItemSamplingApproval As IsstControls.IsstMenu
    Friend WithEvents Mnulogistics As IsstControls.IsstMenu
    Friend WithEvents MenuItemLCRequest As IsstControls.IsstMenu
    Friend WithEvents MenuItemLCOrderStatus As IsstControls.IsstMenu
    Friend WithEvents MenuItemShipmentTracker As IsstControls.IsstMenu
    Friend WithEvents ToolStripMenuItemSalesTracker As IsstControls.IsstMenu
    Friend WithEvents MenuItemOrderClosing As IsstControls.IsstMenu
    Friend WithEvents MenuItemProductionEntry As IsstControls.IsstMenu
    Friend WithEvents mnuMIS As IsstControls.IsstMenu
    Friend WithEvents mnuSampStatus As IsstControls.IsstMenu
    Friend WithEvents mnuCostStatus As IsstControls.IsstMenu
    Friend WithEvents mnuTrackingStatus As IsstControls.IsstMenu
    Friend WithEvents MenuBookOrder As IsstControls.IsstMenu
    Friend WithEvents MenuItemPendingOrder As IsstControls.IsstMenu
    Friend WithEvents MenuItemShippedOrder As IsstControls.IsstMenu
    Friend WithEvents mnuPPR As IsstControls.IsstMenu
    Friend WithEvents mnuordship As IsstControls.IsstMenu
    Friend WithEvents MenuItemOrderSummaryReport As IsstControls.IsstMenu
    Friend WithEvents mnuMISSep1 As IsstControls.IsstMenu
    Friend WithEvents mnuMnthSchedule As IsstControls.IsstMenu
    Friend WithEvents mnuDaySchedule As IsstControls.IsstMenu
    Friend WithEvents mnuMISSep2 As IsstControls.IsstMenu
    Friend WithEvents MenuFactoryOrderReport As IsstControls.IsstMenu
    Friend WithEvents MnuGBRpt As IsstControls.IsstMenu
    Friend WithEvents MnuBVsA As IsstControls.IsstMenu
    Friend WithEvents MenuItemWeblink As IsstControls.IsstMenu
    Friend WithEvents mnuMerchandiserSummaryReport As IsstControls.IsstMenu
    Friend WithEvents mnuForum As IsstControls.IsstMenu
    Friend WithEvents mnuSampleViewer As IsstControls.IsstMenu
    Friend WithEvents mnuTargetChat As IsstControls.IsstMenu
    Friend WithEvents MenuItemConnInfo As IsstControls.IsstMenu
    Friend WithEvents mnuSampling As IsstControls.IsstMenu
    Friend WithEvents menuFabricReceipt As IsstControls.IsstMenu
    Friend WithEvents menuSamFabIssue As IsstControls.IsstMenu
    Friend WithEvents MnuCutSlip As IsstControls.IsstMenu
    Friend WithEvents MnuDispatch As IsstControls.IsstMenu
    Friend WithEvents menuGRNReport As IsstControls.IsstMenu
    Friend WithEvents menuGDNReport As IsstControls.IsstMenu
    Friend WithEvents menuSamInventory As IsstControls.IsstMenu
    Friend WithEvents menuGRNClose As IsstControls.IsstMenu
    Friend WithEvents MnuSampleProductionReport As IsstControls.IsstMenu
    Friend WithEvents MnuSampleDispatchReport As IsstControls.IsstMenu
    Friend WithEvents MnuSampleStockReport As IsstControls.IsstMenu
    Friend WithEvents MenuAlert As IsstControls.IsstMenu
    Friend WithEvents mnuPurLockF As IsstControls.IsstMenu
    Friend WithEvents mnuPurLockT As IsstControls.IsstMenu
    Friend WithEvents mnuSGDCOut As IsstControls.IsstMenu
    Friend WithEvents mnuSGDCIN As IsstControls.IsstMenu
    Friend WithEvents mnuSVE As IsstControls.IsstMenu
    Friend WithEvents mnuVmR As IsstControls.IsstMenu
    Friend WithEvents MnuGD As IsstControls.IsstMenu
    Friend WithEvents mnuSecRpt As IsstControls.IsstMenu
    Friend WithEvents mnuSecRptVIE As IsstControls.IsstMenu
    Friend WithEvents mnuSecVEH As IsstControls.IsstMenu
    Friend WithEvents mnuSecVGD As IsstControls.IsstMenu
    Friend WithEvents MnuExpGroup As IsstControls.IsstMenu
    Friend WithEvents MnuExpHeader As IsstControls.IsstMenu
    Friend WithEvents mnuBudgetEntry As IsstControls.IsstMenu
    Friend WithEvents mnuViewBudget As IsstControls.IsstMenu
    Friend WithEvents mnuPurchasePlanF As IsstControls.IsstMenu
    Friend WithEvents mnuPurchasePlanT As IsstControls.IsstMenu
    Friend WithEvents MenuItem4 As IsstControls.IsstMenu
    Friend WithEvents MenuItem5 As IsstControls.IsstMenu
    Friend WithEvents mnuTrimRecRep As IsstControls.IsstMenu
    Friend WithEvents mnuTrimQcRep As IsstControls.IsstMenu
    Friend WithEvents mnuTrimRetRep As IsstControls.IsstMenu
    Friend WithEvents mnuTrimIssRep As IsstControls.IsstMenu
    Friend WithEvents mnuInvSep1 As IsstControls.IsstMenu
    Friend WithEvents mnuTrimPoStatusRep As IsstControls.IsstMenu
    Friend WithEvents mnuTrimGrSt As IsstControls.IsstMenu
    Friend WithEvents mnuBOMTrimRec As IsstControls.IsstMenu
    Friend WithEvents mnuBOMTrimIssue As IsstControls.IsstMenu
    Friend WithEvents mnuBOMTrimRet As IsstControls.IsstMenu
    Friend WithEvents mnuMDCOUT As IsstControls.IsstMenu
    Friend WithEvents mnuMDCIN As IsstControls.IsstMenu
    Friend WithEvents mnuLotClose As IsstControls.IsstMenu
    Friend WithEvents mnuLotClosingdet As IsstControls.IsstMenu
    Friend WithEvents mnuPurTermsLocal As IsstControls.IsstMenu
    Friend WithEvents mnuInsCost As IsstControls.IsstMenu
End Class
