Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()


        '
        'MenuItemDesignationMaster
        '
        Me.MenuItemDesignationMaster.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemDesignationMaster.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemDesignationMaster.ImageIndex = 0
        Me.MenuItemDesignationMaster.Index = 30
        Me.MenuItemDesignationMaster.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemDesignationMaster.MakeTransparentIcon = False
        Me.MenuItemDesignationMaster.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemDesignationMaster.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemDesignationMaster.MenuBarItemFillingStyle = 0
        Me.MenuItemDesignationMaster.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemDesignationMaster.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemDesignationMaster.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemDesignationMaster.MenuName = "MenuItemDesignationMaster"
        Me.MenuItemDesignationMaster.OwnerDraw = True
        Me.MenuItemDesignationMaster.PreDefinedHiLiteColors = 1
        Me.MenuItemDesignationMaster.PreDefinedHiLiteGradientColors = 0
        Me.MenuItemDesignationMaster.PreDefinedSideBarGradientColour = 5
        Me.MenuItemDesignationMaster.ShowBorderAroundMenuBar = False
        Me.MenuItemDesignationMaster.ShowHiliteOverSideBar = False
        Me.MenuItemDesignationMaster.ShowShadowUnderMenuBar = True
        Me.MenuItemDesignationMaster.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemDesignationMaster.SideBarStyle = 2
        Me.MenuItemDesignationMaster.Text = "Designation Master"
        '
        'mnuPreOrder
        '
        Me.mnuPreOrder.CheckedImageIndex = 0
        Me.mnuPreOrder.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuPreOrder.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuPreOrder.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuPreOrder.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuPreOrder.CheckedMenuItemStyle = 2
        Me.mnuPreOrder.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuPreOrder.FillMenuBarItem = False
        Me.mnuPreOrder.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuPreOrder.HighLightScheme = 0
        Me.mnuPreOrder.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
        Me.mnuPreOrder.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuPreOrder.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuPreOrder.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuPreOrder.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuPreOrder.ImageIndex = 0
        Me.mnuPreOrder.Index = 2
        Me.mnuPreOrder.MakeCheckedMenuItemIconTransparent = False
        Me.mnuPreOrder.MakeTransparentIcon = False
        Me.mnuPreOrder.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuPreOrder.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuPreOrder.MenuBarItemFillingStyle = 0
        Me.mnuPreOrder.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuPreOrder.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuPreOrder.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuPreOrder.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPreCosting, Me.mnuFactoryCosting, Me.mnuPreSep, Me.mnuprePD})
        Me.mnuPreOrder.MenuName = "X"
        Me.mnuPreOrder.OwnerDraw = True
        Me.mnuPreOrder.PreDefinedHiLiteColors = 1
        Me.mnuPreOrder.PreDefinedHiLiteGradientColors = 0
        Me.mnuPreOrder.PreDefinedSideBarGradientColour = 5
        Me.mnuPreOrder.ShowBorderAroundMenuBar = False
        Me.mnuPreOrder.ShowHiliteOverSideBar = False
        Me.mnuPreOrder.ShowShadowUnderMenuBar = True
        Me.mnuPreOrder.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuPreOrder.SideBarStyle = 2
        Me.mnuPreOrder.Text = "Mar&keting"
        '
        'mnuPreCosting
        '
        Me.mnuPreCosting.CheckedImageIndex = 0
        Me.mnuPreCosting.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuPreCosting.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuPreCosting.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuPreCosting.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuPreCosting.CheckedMenuItemStyle = 2
        Me.mnuPreCosting.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuPreCosting.FillMenuBarItem = False
        Me.mnuPreCosting.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuPreCosting.HighLightScheme = 0
        Me.mnuPreCosting.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
        Me.mnuPreCosting.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuPreCosting.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuPreCosting.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuPreCosting.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuPreCosting.ImageIndex = 0
        Me.mnuPreCosting.Index = 0
        Me.mnuPreCosting.MakeCheckedMenuItemIconTransparent = False
        Me.mnuPreCosting.MakeTransparentIcon = False
        Me.mnuPreCosting.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuPreCosting.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuPreCosting.MenuBarItemFillingStyle = 0
        Me.mnuPreCosting.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuPreCosting.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuPreCosting.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuPreCosting.MenuName = "X"
        Me.mnuPreCosting.OwnerDraw = True
        Me.mnuPreCosting.PreDefinedHiLiteColors = 1
        Me.mnuPreCosting.PreDefinedHiLiteGradientColors = 0
        Me.mnuPreCosting.PreDefinedSideBarGradientColour = 5
        Me.mnuPreCosting.ShowBorderAroundMenuBar = False
        Me.mnuPreCosting.ShowHiliteOverSideBar = False
        Me.mnuPreCosting.ShowShadowUnderMenuBar = True
        Me.mnuPreCosting.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuPreCosting.SideBarStyle = 2
        Me.mnuPreCosting.Text = "Pre Costing"
        '
        'mnuFactoryCosting
        '
        Me.mnuFactoryCosting.CheckedImageIndex = 0
        Me.mnuFactoryCosting.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuFactoryCosting.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuFactoryCosting.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuFactoryCosting.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuFactoryCosting.CheckedMenuItemStyle = 2
        Me.mnuFactoryCosting.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuFactoryCosting.FillMenuBarItem = False
        Me.mnuFactoryCosting.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuFactoryCosting.HighLightScheme = 0
        Me.mnuFactoryCosting.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
        Me.mnuFactoryCosting.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuFactoryCosting.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuFactoryCosting.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuFactoryCosting.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuFactoryCosting.ImageIndex = 0
        Me.mnuFactoryCosting.Index = 1
        Me.mnuFactoryCosting.MakeCheckedMenuItemIconTransparent = False
        Me.mnuFactoryCosting.MakeTransparentIcon = False
        Me.mnuFactoryCosting.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuFactoryCosting.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuFactoryCosting.MenuBarItemFillingStyle = 0
        Me.mnuFactoryCosting.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuFactoryCosting.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuFactoryCosting.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuFactoryCosting.MenuName = "X"
        Me.mnuFactoryCosting.OwnerDraw = True
        Me.mnuFactoryCosting.PreDefinedHiLiteColors = 1
        Me.mnuFactoryCosting.PreDefinedHiLiteGradientColors = 0
        Me.mnuFactoryCosting.PreDefinedSideBarGradientColour = 5
        Me.mnuFactoryCosting.ShowBorderAroundMenuBar = False
        Me.mnuFactoryCosting.ShowHiliteOverSideBar = False
        Me.mnuFactoryCosting.ShowShadowUnderMenuBar = True
        Me.mnuFactoryCosting.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuFactoryCosting.SideBarStyle = 2
        Me.mnuFactoryCosting.Text = "Factory Costing"
        '
        'mnuPreSep
        '
        Me.mnuPreSep.CheckedImageIndex = 0
        Me.mnuPreSep.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuPreSep.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuPreSep.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuPreSep.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuPreSep.CheckedMenuItemStyle = 2
        Me.mnuPreSep.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuPreSep.FillMenuBarItem = False
        Me.mnuPreSep.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuPreSep.HighLightScheme = 0
        Me.mnuPreSep.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
        Me.mnuPreSep.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuPreSep.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuPreSep.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuPreSep.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuPreSep.ImageIndex = 0
        Me.mnuPreSep.Index = 2
        Me.mnuPreSep.MakeCheckedMenuItemIconTransparent = False
        Me.mnuPreSep.MakeTransparentIcon = False
        Me.mnuPreSep.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuPreSep.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuPreSep.MenuBarItemFillingStyle = 0
        Me.mnuPreSep.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuPreSep.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuPreSep.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuPreSep.MenuName = "X"
        Me.mnuPreSep.OwnerDraw = True
        Me.mnuPreSep.PreDefinedHiLiteColors = 1
        Me.mnuPreSep.PreDefinedHiLiteGradientColors = 0
        Me.mnuPreSep.PreDefinedSideBarGradientColour = 5
        Me.mnuPreSep.ShowBorderAroundMenuBar = False
        Me.mnuPreSep.ShowHiliteOverSideBar = False
        Me.mnuPreSep.ShowShadowUnderMenuBar = True
        Me.mnuPreSep.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuPreSep.SideBarStyle = 2
        Me.mnuPreSep.Text = "-"
        '
        'mnuprePD
        '
        Me.mnuprePD.CheckedImageIndex = 0
        Me.mnuprePD.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuprePD.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuprePD.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuprePD.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuprePD.CheckedMenuItemStyle = 2
        Me.mnuprePD.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuprePD.FillMenuBarItem = False
        Me.mnuprePD.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuprePD.HighLightScheme = 0
        Me.mnuprePD.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
        Me.mnuprePD.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuprePD.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuprePD.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuprePD.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuprePD.ImageIndex = 0
        Me.mnuprePD.Index = 3
        Me.mnuprePD.MakeCheckedMenuItemIconTransparent = False
        Me.mnuprePD.MakeTransparentIcon = False
        Me.mnuprePD.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuprePD.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuprePD.MenuBarItemFillingStyle = 0
        Me.mnuprePD.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuprePD.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuprePD.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuprePD.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSample})
        Me.mnuprePD.MenuName = "X"
        Me.mnuprePD.OwnerDraw = True
        Me.mnuprePD.PreDefinedHiLiteColors = 1
        Me.mnuprePD.PreDefinedHiLiteGradientColors = 0
        Me.mnuprePD.PreDefinedSideBarGradientColour = 5
        Me.mnuprePD.ShowBorderAroundMenuBar = False
        Me.mnuprePD.ShowHiliteOverSideBar = False
        Me.mnuprePD.ShowShadowUnderMenuBar = True
        Me.mnuprePD.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuprePD.SideBarStyle = 2
        Me.mnuprePD.Text = "Product Development"
        '
        'mnuSample
        '
        Me.mnuSample.CheckedImageIndex = 0
        Me.mnuSample.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuSample.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuSample.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuSample.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuSample.CheckedMenuItemStyle = 2
        Me.mnuSample.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuSample.FillMenuBarItem = False
        Me.mnuSample.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuSample.HighLightScheme = 0
        Me.mnuSample.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
        Me.mnuSample.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuSample.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuSample.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuSample.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuSample.ImageIndex = 0
        Me.mnuSample.Index = 0
        Me.mnuSample.MakeCheckedMenuItemIconTransparent = False
        Me.mnuSample.MakeTransparentIcon = False
        Me.mnuSample.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuSample.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuSample.MenuBarItemFillingStyle = 0
        Me.mnuSample.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuSample.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuSample.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuSample.MenuName = "X"
        Me.mnuSample.OwnerDraw = True
        Me.mnuSample.PreDefinedHiLiteColors = 1
        Me.mnuSample.PreDefinedHiLiteGradientColors = 0
        Me.mnuSample.PreDefinedSideBarGradientColour = 5
        Me.mnuSample.ShowBorderAroundMenuBar = False
        Me.mnuSample.ShowHiliteOverSideBar = False
        Me.mnuSample.ShowShadowUnderMenuBar = True
        Me.mnuSample.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuSample.SideBarStyle = 2
        Me.mnuSample.Text = "Sampling"
        '
        'mnuOrderMod
        '
        Me.mnuOrderMod.CheckedImageIndex = 0
        Me.mnuOrderMod.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuOrderMod.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuOrderMod.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuOrderMod.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuOrderMod.CheckedMenuItemStyle = 2
        Me.mnuOrderMod.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuOrderMod.FillMenuBarItem = False
        Me.mnuOrderMod.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuOrderMod.HighLightScheme = 0
        Me.mnuOrderMod.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
        Me.mnuOrderMod.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuOrderMod.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuOrderMod.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuOrderMod.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuOrderMod.ImageIndex = 0
        Me.mnuOrderMod.Index = 3
        Me.mnuOrderMod.MakeCheckedMenuItemIconTransparent = False
        Me.mnuOrderMod.MakeTransparentIcon = False
        Me.mnuOrderMod.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuOrderMod.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuOrderMod.MenuBarItemFillingStyle = 0
        Me.mnuOrderMod.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuOrderMod.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuOrderMod.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuOrderMod.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuBuyerOrder, Me.mnuAssortment, Me.mnuSTA, Me.mnuBOSep1, Me.mnuFabSpec, Me.mnuTrimSpec, Me.mnuJobWork, Me.MnuSupplierPI, Me.MnuSupplierPIPayment, Me.MenuItemSupplierPIAdjustment, Me.MnuBudgetIP})
        Me.mnuOrderMod.MenuName = "X"
        Me.mnuOrderMod.OwnerDraw = True
        Me.mnuOrderMod.PreDefinedHiLiteColors = 1
        Me.mnuOrderMod.PreDefinedHiLiteGradientColors = 0
        Me.mnuOrderMod.PreDefinedSideBarGradientColour = 5
        Me.mnuOrderMod.ShowBorderAroundMenuBar = False
        Me.mnuOrderMod.ShowHiliteOverSideBar = False
        Me.mnuOrderMod.ShowShadowUnderMenuBar = True
        Me.mnuOrderMod.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuOrderMod.SideBarStyle = 2
        Me.mnuOrderMod.Text = "Merc&handising"
        '
        'mnuBuyerOrder
        '
        Me.mnuBuyerOrder.CheckedImageIndex = 0
        Me.mnuBuyerOrder.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuBuyerOrder.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuBuyerOrder.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuBuyerOrder.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuBuyerOrder.CheckedMenuItemStyle = 2
        Me.mnuBuyerOrder.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuBuyerOrder.FillMenuBarItem = False
        Me.mnuBuyerOrder.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuBuyerOrder.HighLightScheme = 0
        Me.mnuBuyerOrder.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
        Me.mnuBuyerOrder.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuBuyerOrder.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuBuyerOrder.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuBuyerOrder.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuBuyerOrder.ImageIndex = 0
        Me.mnuBuyerOrder.Index = 0
        Me.mnuBuyerOrder.MakeCheckedMenuItemIconTransparent = False
        Me.mnuBuyerOrder.MakeTransparentIcon = False
        Me.mnuBuyerOrder.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuBuyerOrder.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuBuyerOrder.MenuBarItemFillingStyle = 0
        Me.mnuBuyerOrder.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuBuyerOrder.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuBuyerOrder.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuBuyerOrder.MenuName = "X"
        Me.mnuBuyerOrder.OwnerDraw = True
        Me.mnuBuyerOrder.PreDefinedHiLiteColors = 1
        Me.mnuBuyerOrder.PreDefinedHiLiteGradientColors = 0
        Me.mnuBuyerOrder.PreDefinedSideBarGradientColour = 5
        Me.mnuBuyerOrder.ShowBorderAroundMenuBar = False
        Me.mnuBuyerOrder.ShowHiliteOverSideBar = False
        Me.mnuBuyerOrder.ShowShadowUnderMenuBar = True
        Me.mnuBuyerOrder.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuBuyerOrder.SideBarStyle = 2
        Me.mnuBuyerOrder.Text = "Buyer Order"
        '
        'mnuAssortment
        '
        Me.mnuAssortment.CheckedImageIndex = 0
        Me.mnuAssortment.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuAssortment.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuAssortment.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuAssortment.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuAssortment.CheckedMenuItemStyle = 2
        Me.mnuAssortment.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuAssortment.FillMenuBarItem = False
        Me.mnuAssortment.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuAssortment.HighLightScheme = 0
        Me.mnuAssortment.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
        Me.mnuAssortment.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuAssortment.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuAssortment.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuAssortment.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuAssortment.ImageIndex = 0
        Me.mnuAssortment.Index = 1
        Me.mnuAssortment.MakeCheckedMenuItemIconTransparent = False
        Me.mnuAssortment.MakeTransparentIcon = False
        Me.mnuAssortment.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuAssortment.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuAssortment.MenuBarItemFillingStyle = 0
        Me.mnuAssortment.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuAssortment.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuAssortment.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuAssortment.MenuName = "X"
        Me.mnuAssortment.OwnerDraw = True
        Me.mnuAssortment.PreDefinedHiLiteColors = 1
        Me.mnuAssortment.PreDefinedHiLiteGradientColors = 0
        Me.mnuAssortment.PreDefinedSideBarGradientColour = 5
        Me.mnuAssortment.ShowBorderAroundMenuBar = False
        Me.mnuAssortment.ShowHiliteOverSideBar = False
        Me.mnuAssortment.ShowShadowUnderMenuBar = True
        Me.mnuAssortment.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuAssortment.SideBarStyle = 2
        Me.mnuAssortment.Text = "Assortment Details"
        '
        'mnuSTA
        '
        Me.mnuSTA.CheckedImageIndex = 0
        Me.mnuSTA.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuSTA.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuSTA.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuSTA.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuSTA.CheckedMenuItemStyle = 2
        Me.mnuSTA.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuSTA.FillMenuBarItem = False
        Me.mnuSTA.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuSTA.HighLightScheme = 0
        Me.mnuSTA.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
        Me.mnuSTA.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuSTA.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuSTA.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuSTA.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuSTA.ImageIndex = 0
        Me.mnuSTA.Index = 2
        Me.mnuSTA.MakeCheckedMenuItemIconTransparent = False
        Me.mnuSTA.MakeTransparentIcon = False
        Me.mnuSTA.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuSTA.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuSTA.MenuBarItemFillingStyle = 0
        Me.mnuSTA.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuSTA.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuSTA.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuSTA.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCriticalPathEntry, Me.mnuCriticalPathStatus, Me.mnuCriticalPathView})
        Me.mnuSTA.MenuName = "X"
        Me.mnuSTA.OwnerDraw = True
        Me.mnuSTA.PreDefinedHiLiteColors = 1
        Me.mnuSTA.PreDefinedHiLiteGradientColors = 0
        Me.mnuSTA.PreDefinedSideBarGradientColour = 5
        Me.mnuSTA.ShowBorderAroundMenuBar = False
        Me.mnuSTA.ShowHiliteOverSideBar = False
        Me.mnuSTA.ShowShadowUnderMenuBar = True
        Me.mnuSTA.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuSTA.SideBarStyle = 2
        Me.mnuSTA.Text = "Critical Path"
        '
        'mnuCriticalPathEntry
        '
        Me.mnuCriticalPathEntry.CheckedImageIndex = 0
        Me.mnuCriticalPathEntry.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuCriticalPathEntry.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuCriticalPathEntry.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuCriticalPathEntry.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuCriticalPathEntry.CheckedMenuItemStyle = 2
        Me.mnuCriticalPathEntry.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuCriticalPathEntry.FillMenuBarItem = False
        Me.mnuCriticalPathEntry.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuCriticalPathEntry.HighLightScheme = 0
        Me.mnuCriticalPathEntry.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
        Me.mnuCriticalPathEntry.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuCriticalPathEntry.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuCriticalPathEntry.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuCriticalPathEntry.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuCriticalPathEntry.ImageIndex = 0
        Me.mnuCriticalPathEntry.Index = 0
        Me.mnuCriticalPathEntry.MakeCheckedMenuItemIconTransparent = False
        Me.mnuCriticalPathEntry.MakeTransparentIcon = False
        Me.mnuCriticalPathEntry.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuCriticalPathEntry.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuCriticalPathEntry.MenuBarItemFillingStyle = 0
        Me.mnuCriticalPathEntry.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuCriticalPathEntry.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuCriticalPathEntry.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuCriticalPathEntry.MenuName = "X"
        Me.mnuCriticalPathEntry.OwnerDraw = True
        Me.mnuCriticalPathEntry.PreDefinedHiLiteColors = 1
        Me.mnuCriticalPathEntry.PreDefinedHiLiteGradientColors = 0
        Me.mnuCriticalPathEntry.PreDefinedSideBarGradientColour = 5
        Me.mnuCriticalPathEntry.ShowBorderAroundMenuBar = False
        Me.mnuCriticalPathEntry.ShowHiliteOverSideBar = False
        Me.mnuCriticalPathEntry.ShowShadowUnderMenuBar = True
        Me.mnuCriticalPathEntry.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuCriticalPathEntry.SideBarStyle = 2
        Me.mnuCriticalPathEntry.Text = "Critical Path"
        '
        'mnuCriticalPathStatus
        '
        Me.mnuCriticalPathStatus.CheckedImageIndex = 0
        Me.mnuCriticalPathStatus.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuCriticalPathStatus.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuCriticalPathStatus.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuCriticalPathStatus.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuCriticalPathStatus.CheckedMenuItemStyle = 2
        Me.mnuCriticalPathStatus.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuCriticalPathStatus.FillMenuBarItem = False
        Me.mnuCriticalPathStatus.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuCriticalPathStatus.HighLightScheme = 0
        Me.mnuCriticalPathStatus.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
        Me.mnuCriticalPathStatus.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuCriticalPathStatus.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuCriticalPathStatus.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuCriticalPathStatus.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuCriticalPathStatus.ImageIndex = 0
        Me.mnuCriticalPathStatus.Index = 1
        Me.mnuCriticalPathStatus.MakeCheckedMenuItemIconTransparent = False
        Me.mnuCriticalPathStatus.MakeTransparentIcon = False
        Me.mnuCriticalPathStatus.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuCriticalPathStatus.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuCriticalPathStatus.MenuBarItemFillingStyle = 0
        Me.mnuCriticalPathStatus.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuCriticalPathStatus.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuCriticalPathStatus.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuCriticalPathStatus.MenuName = "X"
        Me.mnuCriticalPathStatus.OwnerDraw = True
        Me.mnuCriticalPathStatus.PreDefinedHiLiteColors = 1
        Me.mnuCriticalPathStatus.PreDefinedHiLiteGradientColors = 0
        Me.mnuCriticalPathStatus.PreDefinedSideBarGradientColour = 5
        Me.mnuCriticalPathStatus.ShowBorderAroundMenuBar = False
        Me.mnuCriticalPathStatus.ShowHiliteOverSideBar = False
        Me.mnuCriticalPathStatus.ShowShadowUnderMenuBar = True
        Me.mnuCriticalPathStatus.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuCriticalPathStatus.SideBarStyle = 2
        Me.mnuCriticalPathStatus.Text = "Update Critical Path"
        '
        'mnuCriticalPathView
        '
        Me.mnuCriticalPathView.CheckedImageIndex = 0
        Me.mnuCriticalPathView.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuCriticalPathView.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
    End Sub

#End Region
End Class
