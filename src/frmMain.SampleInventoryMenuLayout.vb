Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart11()
        Dim Menutorder() As System.Windows.Forms.MenuItem

        '
        'mnuSampling
        '
        Me.mnuSampling.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuSampling.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuSampling.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Menutorder = New System.Windows.Forms.MenuItem(11) {}
        Menutorder(0) = Me.menuFabricReceipt
        Menutorder(1) = Me.menuSamFabIssue
        Menutorder(2) = Me.MnuCutSlip
        Menutorder(3) = Me.MnuDispatch
        Menutorder(4) = Me.menuGRNReport
        Menutorder(5) = Me.menuGDNReport
        Menutorder(6) = Me.menuSamInventory
        Menutorder(7) = Me.menuGRNClose
        Menutorder(8) = Me.MnuSampleProductionReport
        Menutorder(9) = Me.MnuSampleDispatchReport
        Menutorder(10) = Me.MnuSampleStockReport
        Menutorder(11) = Me.MenuAlert
        Me.mnuSampling.MenuItems.AddRange(Menutorder)
        Me.mnuSampling.MenuName = "X"
        Me.mnuSampling.OwnerDraw = True
        Me.mnuSampling.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuSampling.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.NoGradient
        Me.mnuSampling.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Office2003
        Me.mnuSampling.ShowBorderAroundMenuBar = False
        Me.mnuSampling.ShowHiliteOverSideBar = False
        Me.mnuSampling.ShowShadowUnderMenuBar = True
        Me.mnuSampling.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuSampling.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.NoSideBar
        Me.mnuSampling.Text = "Sample Inventory"
        '
        'menuFabricReceipt
        '
        Me.menuFabricReceipt.CheckedImageIndex = 0
        Me.menuFabricReceipt.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.menuFabricReceipt.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.menuFabricReceipt.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.menuFabricReceipt.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.menuFabricReceipt.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.UnCheckedAndEmbossed
        Me.menuFabricReceipt.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.menuFabricReceipt.FillMenuBarItem = False
        Me.menuFabricReceipt.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.menuFabricReceipt.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.PreDefinedColors
        Me.menuFabricReceipt.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.menuFabricReceipt.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.menuFabricReceipt.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.menuFabricReceipt.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.menuFabricReceipt.IconShadowColor = System.Drawing.Color.Gray
        Me.menuFabricReceipt.ImageIndex = 0
        Me.menuFabricReceipt.Index = 0
        Me.menuFabricReceipt.MakeCheckedMenuItemIconTransparent = False
        Me.menuFabricReceipt.MakeTransparentIcon = False
        Me.menuFabricReceipt.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.menuFabricReceipt.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.menuFabricReceipt.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillwithMenuColor
        Me.menuFabricReceipt.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.menuFabricReceipt.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.menuFabricReceipt.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.menuFabricReceipt.MenuName = "X"
        Me.menuFabricReceipt.OwnerDraw = True
        Me.menuFabricReceipt.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.menuFabricReceipt.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.NoGradient
        Me.menuFabricReceipt.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Office2003
        Me.menuFabricReceipt.ShowBorderAroundMenuBar = False
        Me.menuFabricReceipt.ShowHiliteOverSideBar = False
        Me.menuFabricReceipt.ShowShadowUnderMenuBar = True
        Me.menuFabricReceipt.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.menuFabricReceipt.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.NoSideBar
        Me.menuFabricReceipt.Text = "Goods Receipt Note"
        '
        'menuSamFabIssue
        '
        Me.menuSamFabIssue.CheckedImageIndex = 0
        Me.menuSamFabIssue.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.menuSamFabIssue.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.menuSamFabIssue.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.menuSamFabIssue.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.menuSamFabIssue.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.UnCheckedAndEmbossed
        Me.menuSamFabIssue.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.menuSamFabIssue.FillMenuBarItem = False
        Me.menuSamFabIssue.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.menuSamFabIssue.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.PreDefinedColors
        Me.menuSamFabIssue.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.menuSamFabIssue.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.menuSamFabIssue.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.menuSamFabIssue.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.menuSamFabIssue.IconShadowColor = System.Drawing.Color.Gray
        Me.menuSamFabIssue.ImageIndex = 0
        Me.menuSamFabIssue.Index = 1
        Me.menuSamFabIssue.MakeCheckedMenuItemIconTransparent = False
        Me.menuSamFabIssue.MakeTransparentIcon = False
        Me.menuSamFabIssue.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.menuSamFabIssue.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.menuSamFabIssue.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillwithMenuColor
        Me.menuSamFabIssue.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.menuSamFabIssue.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.menuSamFabIssue.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.menuSamFabIssue.MenuName = "X"
        Me.menuSamFabIssue.OwnerDraw = True
        Me.menuSamFabIssue.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.menuSamFabIssue.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.NoGradient
        Me.menuSamFabIssue.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Office2003
        Me.menuSamFabIssue.ShowBorderAroundMenuBar = False
        Me.menuSamFabIssue.ShowHiliteOverSideBar = False
        Me.menuSamFabIssue.ShowShadowUnderMenuBar = True
        Me.menuSamFabIssue.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.menuSamFabIssue.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.NoSideBar
        Me.menuSamFabIssue.Text = "Goods Delivery Note"
        '
        'MnuCutSlip
        '
        Me.MnuCutSlip.CheckedImageIndex = 0
        Me.MnuCutSlip.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MnuCutSlip.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MnuCutSlip.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MnuCutSlip.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MnuCutSlip.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.UnCheckedAndEmbossed
        Me.MnuCutSlip.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MnuCutSlip.FillMenuBarItem = False
        Me.MnuCutSlip.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MnuCutSlip.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.PreDefinedColors
        Me.MnuCutSlip.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.MnuCutSlip.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MnuCutSlip.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MnuCutSlip.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MnuCutSlip.IconShadowColor = System.Drawing.Color.Gray
        Me.MnuCutSlip.ImageIndex = 0
        Me.MnuCutSlip.Index = 2
        Me.MnuCutSlip.MakeCheckedMenuItemIconTransparent = False
        Me.MnuCutSlip.MakeTransparentIcon = False
        Me.MnuCutSlip.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MnuCutSlip.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MnuCutSlip.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillwithMenuColor
        Me.MnuCutSlip.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MnuCutSlip.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MnuCutSlip.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MnuCutSlip.MenuName = "X"
        Me.MnuCutSlip.OwnerDraw = True
        Me.MnuCutSlip.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.MnuCutSlip.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.NoGradient
        Me.MnuCutSlip.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Office2003
        Me.MnuCutSlip.ShowBorderAroundMenuBar = False
        Me.MnuCutSlip.ShowHiliteOverSideBar = False
        Me.MnuCutSlip.ShowShadowUnderMenuBar = True
        Me.MnuCutSlip.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MnuCutSlip.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.NoSideBar
        Me.MnuCutSlip.Text = "Cut Slip"
        '
        'MnuDispatch
        '
        Me.MnuDispatch.CheckedImageIndex = 0
        Me.MnuDispatch.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MnuDispatch.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MnuDispatch.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MnuDispatch.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MnuDispatch.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.UnCheckedAndEmbossed
        Me.MnuDispatch.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MnuDispatch.FillMenuBarItem = False
        Me.MnuDispatch.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MnuDispatch.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.PreDefinedColors
        Me.MnuDispatch.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.MnuDispatch.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MnuDispatch.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MnuDispatch.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MnuDispatch.IconShadowColor = System.Drawing.Color.Gray
        Me.MnuDispatch.ImageIndex = 0
        Me.MnuDispatch.Index = 3
        Me.MnuDispatch.MakeCheckedMenuItemIconTransparent = False
        Me.MnuDispatch.MakeTransparentIcon = False
        Me.MnuDispatch.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MnuDispatch.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MnuDispatch.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillwithMenuColor
        Me.MnuDispatch.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MnuDispatch.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MnuDispatch.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MnuDispatch.MenuName = "X"
        Me.MnuDispatch.OwnerDraw = True
        Me.MnuDispatch.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.MnuDispatch.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.NoGradient
        Me.MnuDispatch.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Office2003
        Me.MnuDispatch.ShowBorderAroundMenuBar = False
        Me.MnuDispatch.ShowHiliteOverSideBar = False
        Me.MnuDispatch.ShowShadowUnderMenuBar = True
        Me.MnuDispatch.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MnuDispatch.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.NoSideBar
        Me.MnuDispatch.Text = "Dispatch"
        '
        'menuGRNReport
        '
        Me.menuGRNReport.CheckedImageIndex = 0
        Me.menuGRNReport.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.menuGRNReport.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.menuGRNReport.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.menuGRNReport.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.menuGRNReport.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.UnCheckedAndEmbossed
        Me.menuGRNReport.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.menuGRNReport.FillMenuBarItem = False
        Me.menuGRNReport.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.menuGRNReport.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.PreDefinedColors
        Me.menuGRNReport.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.menuGRNReport.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.menuGRNReport.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.menuGRNReport.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.menuGRNReport.IconShadowColor = System.Drawing.Color.Gray
        Me.menuGRNReport.ImageIndex = 0
        Me.menuGRNReport.Index = 4
        Me.menuGRNReport.MakeCheckedMenuItemIconTransparent = False
        Me.menuGRNReport.MakeTransparentIcon = False
        Me.menuGRNReport.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.menuGRNReport.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.menuGRNReport.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillwithMenuColor
        Me.menuGRNReport.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.menuGRNReport.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.menuGRNReport.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.menuGRNReport.MenuName = "X"
        Me.menuGRNReport.OwnerDraw = True
        Me.menuGRNReport.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.menuGRNReport.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.NoGradient
        Me.menuGRNReport.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Office2003
        Me.menuGRNReport.ShowBorderAroundMenuBar = False
        Me.menuGRNReport.ShowHiliteOverSideBar = False
        Me.menuGRNReport.ShowShadowUnderMenuBar = True
        Me.menuGRNReport.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.menuGRNReport.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.NoSideBar
        Me.menuGRNReport.Text = "GRN Report"
        '
        'menuGDNReport
        '
        Me.menuGDNReport.CheckedImageIndex = 0
        Me.menuGDNReport.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.menuGDNReport.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.menuGDNReport.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.menuGDNReport.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.menuGDNReport.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.UnCheckedAndEmbossed
        Me.menuGDNReport.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.menuGDNReport.FillMenuBarItem = False
        Me.menuGDNReport.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.menuGDNReport.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.PreDefinedColors
        Me.menuGDNReport.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.menuGDNReport.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.menuGDNReport.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.menuGDNReport.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.menuGDNReport.IconShadowColor = System.Drawing.Color.Gray
        Me.menuGDNReport.ImageIndex = 0
        Me.menuGDNReport.Index = 5
        Me.menuGDNReport.MakeCheckedMenuItemIconTransparent = False
        Me.menuGDNReport.MakeTransparentIcon = False
        Me.menuGDNReport.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.menuGDNReport.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.menuGDNReport.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillwithMenuColor
        Me.menuGDNReport.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.menuGDNReport.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.menuGDNReport.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.menuGDNReport.MenuName = "X"
        Me.menuGDNReport.OwnerDraw = True
        Me.menuGDNReport.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.menuGDNReport.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.NoGradient
        Me.menuGDNReport.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Office2003
        Me.menuGDNReport.ShowBorderAroundMenuBar = False
        Me.menuGDNReport.ShowHiliteOverSideBar = False
        Me.menuGDNReport.ShowShadowUnderMenuBar = True
        Me.menuGDNReport.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.menuGDNReport.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.NoSideBar
        Me.menuGDNReport.Text = "GDN Report"
        '
        'menuSamInventory
        '
        Me.menuSamInventory.CheckedImageIndex = 0
        Me.menuSamInventory.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.menuSamInventory.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.menuSamInventory.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.menuSamInventory.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.menuSamInventory.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.UnCheckedAndEmbossed
        Me.menuSamInventory.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.menuSamInventory.FillMenuBarItem = False
        Me.menuSamInventory.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.menuSamInventory.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.PreDefinedColors
        Me.menuSamInventory.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.menuSamInventory.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.menuSamInventory.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.menuSamInventory.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.menuSamInventory.IconShadowColor = System.Drawing.Color.Gray
        Me.menuSamInventory.ImageIndex = 0
        Me.menuSamInventory.Index = 6
        Me.menuSamInventory.MakeCheckedMenuItemIconTransparent = False
        Me.menuSamInventory.MakeTransparentIcon = False
        Me.menuSamInventory.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.menuSamInventory.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.menuSamInventory.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillwithMenuColor
        Me.menuSamInventory.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.menuSamInventory.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.menuSamInventory.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.menuSamInventory.MenuName = "X"
        Me.menuSamInventory.OwnerDraw = True
        Me.menuSamInventory.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.menuSamInventory.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.NoGradient
        Me.menuSamInventory.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Office2003
        Me.menuSamInventory.ShowBorderAroundMenuBar = False
        Me.menuSamInventory.ShowHiliteOverSideBar = False
        Me.menuSamInventory.ShowShadowUnderMenuBar = True
        Me.menuSamInventory.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.menuSamInventory.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.NoSideBar
        Me.menuSamInventory.Text = "Inventory Report"
        '
        'menuGRNClose
        '
        Me.menuGRNClose.CheckedImageIndex = 0
        Me.menuGRNClose.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.menuGRNClose.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.menuGRNClose.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.menuGRNClose.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.menuGRNClose.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.UnCheckedAndEmbossed
        Me.menuGRNClose.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.menuGRNClose.FillMenuBarItem = False
        Me.menuGRNClose.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.menuGRNClose.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.PreDefinedColors
        Me.menuGRNClose.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.menuGRNClose.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.menuGRNClose.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.menuGRNClose.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.menuGRNClose.IconShadowColor = System.Drawing.Color.Gray
        Me.menuGRNClose.ImageIndex = 0
        Me.menuGRNClose.Index = 7
        Me.menuGRNClose.MakeCheckedMenuItemIconTransparent = False
        Me.menuGRNClose.MakeTransparentIcon = False
        Me.menuGRNClose.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.menuGRNClose.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.menuGRNClose.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillwithMenuColor
        Me.menuGRNClose.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.menuGRNClose.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.menuGRNClose.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.menuGRNClose.MenuName = "X"
        Me.menuGRNClose.OwnerDraw = True
        Me.menuGRNClose.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.menuGRNClose.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.NoGradient
        Me.menuGRNClose.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Office2003
        Me.menuGRNClose.ShowBorderAroundMenuBar = False
        Me.menuGRNClose.ShowHiliteOverSideBar = False
        Me.menuGRNClose.ShowShadowUnderMenuBar = True
        Me.menuGRNClose.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.menuGRNClose.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.NoSideBar
        Me.menuGRNClose.Text = "GRN Close"
        '
        'MnuSampleProductionReport
        '
        Me.MnuSampleProductionReport.CheckedImageIndex = 0
        Me.MnuSampleProductionReport.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MnuSampleProductionReport.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MnuSampleProductionReport.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MnuSampleProductionReport.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MnuSampleProductionReport.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.UnCheckedAndEmbossed
        Me.MnuSampleProductionReport.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MnuSampleProductionReport.FillMenuBarItem = False
        Me.MnuSampleProductionReport.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MnuSampleProductionReport.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.PreDefinedColors
        Me.MnuSampleProductionReport.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.MnuSampleProductionReport.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MnuSampleProductionReport.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MnuSampleProductionReport.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MnuSampleProductionReport.IconShadowColor = System.Drawing.Color.Gray
        Me.MnuSampleProductionReport.ImageIndex = 0
        Me.MnuSampleProductionReport.Index = 8
        Me.MnuSampleProductionReport.MakeCheckedMenuItemIconTransparent = False
        Me.MnuSampleProductionReport.MakeTransparentIcon = False
        Me.MnuSampleProductionReport.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MnuSampleProductionReport.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MnuSampleProductionReport.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillwithMenuColor
        Me.MnuSampleProductionReport.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MnuSampleProductionReport.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MnuSampleProductionReport.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MnuSampleProductionReport.MenuName = "X"
        Me.MnuSampleProductionReport.OwnerDraw = True
        Me.MnuSampleProductionReport.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.MnuSampleProductionReport.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.NoGradient
        Me.MnuSampleProductionReport.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Office2003
        Me.MnuSampleProductionReport.ShowBorderAroundMenuBar = False
        Me.MnuSampleProductionReport.ShowHiliteOverSideBar = False
        Me.MnuSampleProductionReport.ShowShadowUnderMenuBar = True
        Me.MnuSampleProductionReport.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MnuSampleProductionReport.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.NoSideBar
        Me.MnuSampleProductionReport.Text = "Sample Production Report"
        '
        'MnuSampleDispatchReport
        '
        Me.MnuSampleDispatchReport.CheckedImageIndex = 0
        Me.MnuSampleDispatchReport.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MnuSampleDispatchReport.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MnuSampleDispatchReport.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MnuSampleDispatchReport.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MnuSampleDispatchReport.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.UnCheckedAndEmbossed
        Me.MnuSampleDispatchReport.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MnuSampleDispatchReport.FillMenuBarItem = False
        Me.MnuSampleDispatchReport.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MnuSampleDispatchReport.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.PreDefinedColors
        Me.MnuSampleDispatchReport.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.MnuSampleDispatchReport.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MnuSampleDispatchReport.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MnuSampleDispatchReport.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MnuSampleDispatchReport.IconShadowColor = System.Drawing.Color.Gray
        Me.MnuSampleDispatchReport.ImageIndex = 0
        Me.MnuSampleDispatchReport.Index = 9
        Me.MnuSampleDispatchReport.MakeCheckedMenuItemIconTransparent = False
        Me.MnuSampleDispatchReport.MakeTransparentIcon = False
        Me.MnuSampleDispatchReport.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MnuSampleDispatchReport.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MnuSampleDispatchReport.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillwithMenuColor
        Me.MnuSampleDispatchReport.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MnuSampleDispatchReport.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MnuSampleDispatchReport.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MnuSampleDispatchReport.MenuName = "X"
        Me.MnuSampleDispatchReport.OwnerDraw = True
        Me.MnuSampleDispatchReport.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.MnuSampleDispatchReport.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.NoGradient
        Me.MnuSampleDispatchReport.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Office2003
        Me.MnuSampleDispatchReport.ShowBorderAroundMenuBar = False
        Me.MnuSampleDispatchReport.ShowHiliteOverSideBar = False
        Me.MnuSampleDispatchReport.ShowShadowUnderMenuBar = True
        Me.MnuSampleDispatchReport.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MnuSampleDispatchReport.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.NoSideBar
        Me.MnuSampleDispatchReport.Text = "Sample Dispatch Report"
        '
        'MnuSampleStockReport
        '
        Me.MnuSampleStockReport.CheckedImageIndex = 0
        Me.MnuSampleStockReport.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MnuSampleStockReport.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MnuSampleStockReport.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MnuSampleStockReport.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MnuSampleStockReport.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.UnCheckedAndEmbossed
        Me.MnuSampleStockReport.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MnuSampleStockReport.FillMenuBarItem = False
        Me.MnuSampleStockReport.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MnuSampleStockReport.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.PreDefinedColors
        Me.MnuSampleStockReport.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.MnuSampleStockReport.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MnuSampleStockReport.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MnuSampleStockReport.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MnuSampleStockReport.IconShadowColor = System.Drawing.Color.Gray
        Me.MnuSampleStockReport.ImageIndex = 0
        Me.MnuSampleStockReport.Index = 10
        Me.MnuSampleStockReport.MakeCheckedMenuItemIconTransparent = False
        Me.MnuSampleStockReport.MakeTransparentIcon = False
        Me.MnuSampleStockReport.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MnuSampleStockReport.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MnuSampleStockReport.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillwithMenuColor
        Me.MnuSampleStockReport.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MnuSampleStockReport.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MnuSampleStockReport.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MnuSampleStockReport.MenuName = "X"
        Me.MnuSampleStockReport.OwnerDraw = True
        Me.MnuSampleStockReport.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.MnuSampleStockReport.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.NoGradient
        Me.MnuSampleStockReport.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Office2003
        Me.MnuSampleStockReport.ShowBorderAroundMenuBar = False
        Me.MnuSampleStockReport.ShowHiliteOverSideBar = False
        Me.MnuSampleStockReport.ShowShadowUnderMenuBar = True
        Me.MnuSampleStockReport.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MnuSampleStockReport.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.NoSideBar
        Me.MnuSampleStockReport.Text = "Sample Stock Report"
        '
        'MenuAlert
        '
        Me.MenuAlert.CheckedImageIndex = 0
        Me.MenuAlert.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuAlert.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuAlert.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuAlert.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuAlert.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.UnCheckedAndEmbossed
        Me.MenuAlert.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuAlert.FillMenuBarItem = False
        Me.MenuAlert.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuAlert.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.PreDefinedColors
        Me.MenuAlert.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.MenuAlert.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuAlert.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuAlert.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuAlert.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuAlert.ImageIndex = 0
        Me.MenuAlert.Index = 11
        Me.MenuAlert.MakeCheckedMenuItemIconTransparent = False
        Me.MenuAlert.MakeTransparentIcon = False
        Me.MenuAlert.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuAlert.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuAlert.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillwithMenuColor
        Me.MenuAlert.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuAlert.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuAlert.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuAlert.MenuName = "X"
        Me.MenuAlert.OwnerDraw = True
        Me.MenuAlert.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.MenuAlert.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.NoGradient
        Me.MenuAlert.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Office2003
        Me.MenuAlert.ShowBorderAroundMenuBar = False
        Me.MenuAlert.ShowHiliteOverSideBar = False
        Me.MenuAlert.ShowShadowUnderMenuBar = True
        Me.MenuAlert.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuAlert.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.NoSideBar
        Me.MenuAlert.Text = "Fabric Stock Alert Report"
        '
        'mnuPurLockF
        '
        Me.mnuPurLockF.CheckedImageIndex = 0
        Me.mnuPurLockF.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuPurLockF.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuPurLockF.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.mnuPurLockF.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuPurLockF.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.UnCheckedAndEmbossed
        Me.mnuPurLockF.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuPurLockF.FillMenuBarItem = False
        Me.mnuPurLockF.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuPurLockF.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.PreDefinedColors
        Me.mnuPurLockF.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))

    End Sub
End Class
