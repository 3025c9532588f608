Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart8()
        '
        'mnuInventory
        '
        Me.mnuInventory.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuInventory.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuOtherReceipt, Me.mnuOtherIssues})
        Me.mnuInventory.MenuName = "X"
        Me.mnuInventory.OwnerDraw = True
        Me.mnuInventory.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.RoyalBlue
        Me.mnuInventory.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.RoyalBlue
        Me.mnuInventory.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.BlueToPink
        Me.mnuInventory.ShowBorderAroundMenuBar = False
        Me.mnuInventory.ShowHiliteOverSideBar = False
        Me.mnuInventory.ShowShadowUnderMenuBar = True
        Me.mnuInventory.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuInventory.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Standard2
        Me.mnuInventory.Text = "Inventory"
        '
        'mnuOtherReceipt
        '
        Me.mnuOtherReceipt.CheckedImageIndex = 0
        Me.mnuOtherReceipt.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuOtherReceipt.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuOtherReceipt.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.mnuOtherReceipt.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuOtherReceipt.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.XP
        Me.mnuOtherReceipt.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuOtherReceipt.FillMenuBarItem = False
        Me.mnuOtherReceipt.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuOtherReceipt.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Standard
        Me.mnuOtherReceipt.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.mnuOtherReceipt.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuOtherReceipt.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuOtherReceipt.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuOtherReceipt.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuOtherReceipt.ImageIndex = 0
        Me.mnuOtherReceipt.Index = 0
        Me.mnuOtherReceipt.MakeCheckedMenuItemIconTransparent = False
        Me.mnuOtherReceipt.MakeTransparentIcon = False
        Me.mnuOtherReceipt.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuOtherReceipt.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuOtherReceipt.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Solid
        Me.mnuOtherReceipt.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuOtherReceipt.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuOtherReceipt.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuOtherReceipt.MenuName = "X"
        Me.mnuOtherReceipt.OwnerDraw = True
        Me.mnuOtherReceipt.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.RoyalBlue
        Me.mnuOtherReceipt.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.RoyalBlue
        Me.mnuOtherReceipt.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.BlueToPink
        Me.mnuOtherReceipt.ShowBorderAroundMenuBar = False
        Me.mnuOtherReceipt.ShowHiliteOverSideBar = False
        Me.mnuOtherReceipt.ShowShadowUnderMenuBar = True
        Me.mnuOtherReceipt.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuOtherReceipt.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Standard2
        Me.mnuOtherReceipt.Text = "Other Receipt"
        '
        'mnuOtherIssues
        '
        Me.mnuOtherIssues.CheckedImageIndex = 0
        Me.mnuOtherIssues.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuOtherIssues.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuOtherIssues.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.mnuOtherIssues.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuOtherIssues.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.XP
        Me.mnuOtherIssues.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuOtherIssues.FillMenuBarItem = False
        Me.mnuOtherIssues.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuOtherIssues.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Standard
        Me.mnuOtherIssues.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.mnuOtherIssues.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuOtherIssues.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuOtherIssues.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuOtherIssues.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuOtherIssues.ImageIndex = 0
        Me.mnuOtherIssues.Index = 1
        Me.mnuOtherIssues.MakeCheckedMenuItemIconTransparent = False
        Me.mnuOtherIssues.MakeTransparentIcon = False
        Me.mnuOtherIssues.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuOtherIssues.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuOtherIssues.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Solid
        Me.mnuOtherIssues.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuOtherIssues.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuOtherIssues.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuOtherIssues.MenuName = "X"
        Me.mnuOtherIssues.OwnerDraw = True
        Me.mnuOtherIssues.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.RoyalBlue
        Me.mnuOtherIssues.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.RoyalBlue
        Me.mnuOtherIssues.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.BlueToPink
        Me.mnuOtherIssues.ShowBorderAroundMenuBar = False
        Me.mnuOtherIssues.ShowHiliteOverSideBar = False
        Me.mnuOtherIssues.ShowShadowUnderMenuBar = True
        Me.mnuOtherIssues.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuOtherIssues.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Standard2
        Me.mnuOtherIssues.Text = "Other Issues"
        '
        'mnuApprovals
        '
        Me.mnuApprovals.CheckedImageIndex = 0
        Me.mnuApprovals.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuApprovals.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuApprovals.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.mnuApprovals.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuApprovals.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.XP
        Me.mnuApprovals.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuApprovals.FillMenuBarItem = False
        Me.mnuApprovals.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuApprovals.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Standard
        Me.mnuApprovals.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.mnuApprovals.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuApprovals.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuApprovals.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuApprovals.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuApprovals.ImageIndex = 0
        Me.mnuApprovals.Index = 7
        Me.mnuApprovals.MakeCheckedMenuItemIconTransparent = False
        Me.mnuApprovals.MakeTransparentIcon = False
        Me.mnuApprovals.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuApprovals.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuApprovals.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Solid
        Me.mnuApprovals.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuApprovals.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuApprovals.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuApprovals.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAppSep2, Me.mnuApp, Me.MnuApp2, Me.MenuItemSamplingApproval})
        Me.mnuApprovals.MenuName = "X"
        Me.mnuApprovals.OwnerDraw = True
        Me.mnuApprovals.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.RoyalBlue
        Me.mnuApprovals.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.RoyalBlue
        Me.mnuApprovals.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.BlueToPink
        Me.mnuApprovals.ShowBorderAroundMenuBar = False
        Me.mnuApprovals.ShowHiliteOverSideBar = False
        Me.mnuApprovals.ShowShadowUnderMenuBar = True
        Me.mnuApprovals.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuApprovals.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Standard2
        Me.mnuApprovals.Text = "Appro&vals"
        '
        'mnuAppSep2
        '
        Me.mnuAppSep2.CheckedImageIndex = 0
        Me.mnuAppSep2.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuAppSep2.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuAppSep2.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.mnuAppSep2.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuAppSep2.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.XP
        Me.mnuAppSep2.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuAppSep2.FillMenuBarItem = False
        Me.mnuAppSep2.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuAppSep2.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Standard
        Me.mnuAppSep2.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.mnuAppSep2.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuAppSep2.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuAppSep2.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuAppSep2.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuAppSep2.ImageIndex = 0
        Me.mnuAppSep2.Index = 0
        Me.mnuAppSep2.MakeCheckedMenuItemIconTransparent = False
        Me.mnuAppSep2.MakeTransparentIcon = False
        Me.mnuAppSep2.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuAppSep2.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuAppSep2.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Solid
        Me.mnuAppSep2.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuAppSep2.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuAppSep2.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuAppSep2.MenuName = "X"
        Me.mnuAppSep2.OwnerDraw = True
        Me.mnuAppSep2.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.RoyalBlue
        Me.mnuAppSep2.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.RoyalBlue
        Me.mnuAppSep2.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.BlueToPink
        Me.mnuAppSep2.ShowBorderAroundMenuBar = False
        Me.mnuAppSep2.ShowHiliteOverSideBar = False
        Me.mnuAppSep2.ShowShadowUnderMenuBar = True
        Me.mnuAppSep2.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuAppSep2.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Standard2
        Me.mnuAppSep2.Text = "-"
        '
        'mnuApp
        '
        Me.mnuApp.CheckedImageIndex = 0
        Me.mnuApp.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuApp.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuApp.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.mnuApp.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuApp.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.XP
        Me.mnuApp.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuApp.FillMenuBarItem = False
        Me.mnuApp.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuApp.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Standard
        Me.mnuApp.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.mnuApp.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuApp.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuApp.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuApp.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuApp.ImageIndex = 0
        Me.mnuApp.Index = 1
        Me.mnuApp.MakeCheckedMenuItemIconTransparent = False
        Me.mnuApp.MakeTransparentIcon = False
        Me.mnuApp.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuApp.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuApp.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Solid
        Me.mnuApp.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuApp.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuApp.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuApp.MenuName = "X"
        Me.mnuApp.OwnerDraw = True
        Me.mnuApp.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.RoyalBlue
        Me.mnuApp.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.RoyalBlue
        Me.mnuApp.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.BlueToPink
        Me.mnuApp.ShowBorderAroundMenuBar = False
        Me.mnuApp.ShowHiliteOverSideBar = False
        Me.mnuApp.ShowShadowUnderMenuBar = True
        Me.mnuApp.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuApp.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Standard2
        Me.mnuApp.Text = "PreCosting  Approval"
        '
        'MnuApp2
        '
        Me.MnuApp2.CheckedImageIndex = 0
        Me.MnuApp2.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MnuApp2.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MnuApp2.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MnuApp2.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MnuApp2.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.XP
        Me.MnuApp2.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MnuApp2.FillMenuBarItem = False
        Me.MnuApp2.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MnuApp2.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Standard
        Me.MnuApp2.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.MnuApp2.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MnuApp2.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MnuApp2.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MnuApp2.IconShadowColor = System.Drawing.Color.Gray
        Me.MnuApp2.ImageIndex = 0
        Me.MnuApp2.Index = 2
        Me.MnuApp2.MakeCheckedMenuItemIconTransparent = False
        Me.MnuApp2.MakeTransparentIcon = False
        Me.MnuApp2.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MnuApp2.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MnuApp2.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Solid
        Me.MnuApp2.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MnuApp2.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MnuApp2.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MnuApp2.MenuName = "X"
        Me.MnuApp2.OwnerDraw = True
        Me.MnuApp2.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.RoyalBlue
        Me.MnuApp2.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.RoyalBlue
        Me.MnuApp2.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.BlueToPink
        Me.MnuApp2.ShowBorderAroundMenuBar = False
        Me.MnuApp2.ShowHiliteOverSideBar = False
        Me.MnuApp2.ShowShadowUnderMenuBar = True
        Me.MnuApp2.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MnuApp2.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Standard2
        Me.MnuApp2.Text = "FactoryCosting Approval"
        '
        'MenuItemSamplingApproval
        '
        Me.MenuItemSamplingApproval.CheckedImageIndex = 0
        Me.MenuItemSamplingApproval.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemSamplingApproval.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemSamplingApproval.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemSamplingApproval.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemSamplingApproval.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.XP
        Me.MenuItemSamplingApproval.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemSamplingApproval.FillMenuBarItem = False
        Me.MenuItemSamplingApproval.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemSamplingApproval.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Standard
        Me.MenuItemSamplingApproval.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.MenuItemSamplingApproval.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemSamplingApproval.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemSamplingApproval.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemSamplingApproval.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemSamplingApproval.ImageIndex = 0
        Me.MenuItemSamplingApproval.Index = 3
        Me.MenuItemSamplingApproval.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemSamplingApproval.MakeTransparentIcon = False
        Me.MenuItemSamplingApproval.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemSamplingApproval.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemSamplingApproval.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Solid
        Me.MenuItemSamplingApproval.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemSamplingApproval.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemSamplingApproval.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemSamplingApproval.MenuName = "X"
        Me.MenuItemSamplingApproval.OwnerDraw = True
        Me.MenuItemSamplingApproval.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.RoyalBlue
        Me.MenuItemSamplingApproval.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.RoyalBlue
        Me.MenuItemSamplingApproval.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.BlueToPink
        Me.MenuItemSamplingApproval.ShowBorderAroundMenuBar = False
        Me.MenuItemSamplingApproval.ShowHiliteOverSideBar = False
        Me.MenuItemSamplingApproval.ShowShadowUnderMenuBar = True
        Me.MenuItemSamplingApproval.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemSamplingApproval.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Standard2
        Me.MenuItemSamplingApproval.Text = "Sampling Approval"
        '
        'Mnulogistics
        '
        Me.Mnulogistics.CheckedImageIndex = 0
        Me.Mnulogistics.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.Mnulogistics.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.Mnulogistics.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.Mnulogistics.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.Mnulogistics.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.XP
        Me.Mnulogistics.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.Mnulogistics.FillMenuBarItem = False
        Me.Mnulogistics.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.Mnulogistics.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Standard
        Me.Mnulogistics.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.Mnulogistics.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.Mnulogistics.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.Mnulogistics.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.Mnulogistics.IconShadowColor = System.Drawing.Color.Gray
        Me.Mnulogistics.ImageIndex = 0
        Me.Mnulogistics.Index = 8
        Me.Mnulogistics.MakeCheckedMenuItemIconTransparent = False
        Me.Mnulogistics.MakeTransparentIcon = False
        Me.Mnulogistics.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.Mnulogistics.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.Mnulogistics.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Solid
        Me.Mnulogistics.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.Mnulogistics.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.Mnulogistics.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.Mnulogistics.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemLCRequest, Me.MenuItemLCOrderStatus, Me.MenuItemShipmentTracker, Me.ToolStripMenuItemSalesTracker, Me.MenuItemOrderClosing, Me.MenuItemProductionEntry})
        Me.Mnulogistics.MenuName = "X"
        Me.Mnulogistics.OwnerDraw = True
        Me.Mnulogistics.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.RoyalBlue
        Me.Mnulogistics.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.RoyalBlue
        Me.Mnulogistics.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.BlueToPink
        Me.Mnulogistics.ShowBorderAroundMenuBar = False
        Me.Mnulogistics.ShowHiliteOverSideBar = False
        Me.Mnulogistics.ShowShadowUnderMenuBar = True
        Me.Mnulogistics.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.Mnulogistics.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Standard2
        Me.Mnulogistics.Text = "&Logistics"
        '
        'MenuItemLCRequest
        '
        Me.MenuItemLCRequest.CheckedImageIndex = 0
        Me.MenuItemLCRequest.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemLCRequest.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemLCRequest.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemLCRequest.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemLCRequest.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.XP
        Me.MenuItemLCRequest.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemLCRequest.FillMenuBarItem = False
        Me.MenuItemLCRequest.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemLCRequest.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Standard
        Me.MenuItemLCRequest.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.MenuItemLCRequest.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemLCRequest.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemLCRequest.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemLCRequest.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemLCRequest.ImageIndex = 0
        Me.MenuItemLCRequest.Index = 0
        Me.MenuItemLCRequest.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemLCRequest.MakeTransparentIcon = False
        Me.MenuItemLCRequest.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemLCRequest.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemLCRequest.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Solid
        Me.MenuItemLCRequest.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemLCRequest.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemLCRequest.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemLCRequest.MenuName = "X"
        Me.MenuItemLCRequest.OwnerDraw = True
        Me.MenuItemLCRequest.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.RoyalBlue
        Me.MenuItemLCRequest.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.RoyalBlue
        Me.MenuItemLCRequest.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.BlueToPink
        Me.MenuItemLCRequest.ShowBorderAroundMenuBar = False
        Me.MenuItemLCRequest.ShowHiliteOverSideBar = False
        Me.MenuItemLCRequest.ShowShadowUnderMenuBar = True
        Me.MenuItemLCRequest.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemLCRequest.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Standard2
        Me.MenuItemLCRequest.Text = "LC Request "
        '
        'MenuItemLCOrderStatus
        '
        Me.MenuItemLCOrderStatus.CheckedImageIndex = 0
        Me.MenuItemLCOrderStatus.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemLCOrderStatus.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemLCOrderStatus.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemLCOrderStatus.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemLCOrderStatus.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.XP
        Me.MenuItemLCOrderStatus.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemLCOrderStatus.FillMenuBarItem = False
        Me.MenuItemLCOrderStatus.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemLCOrderStatus.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Standard
        Me.MenuItemLCOrderStatus.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.MenuItemLCOrderStatus.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemLCOrderStatus.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemLCOrderStatus.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemLCOrderStatus.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemLCOrderStatus.ImageIndex = 0
        Me.MenuItemLCOrderStatus.Index = 1
        Me.MenuItemLCOrderStatus.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemLCOrderStatus.MakeTransparentIcon = False
        Me.MenuItemLCOrderStatus.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemLCOrderStatus.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemLCOrderStatus.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Solid
        Me.MenuItemLCOrderStatus.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemLCOrderStatus.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemLCOrderStatus.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemLCOrderStatus.MenuName = "X"
        Me.MenuItemLCOrderStatus.OwnerDraw = True
        Me.MenuItemLCOrderStatus.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.RoyalBlue
        Me.MenuItemLCOrderStatus.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.RoyalBlue
        Me.MenuItemLCOrderStatus.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.BlueToPink
        Me.MenuItemLCOrderStatus.ShowBorderAroundMenuBar = False
        Me.MenuItemLCOrderStatus.ShowHiliteOverSideBar = False
        Me.MenuItemLCOrderStatus.ShowShadowUnderMenuBar = True
        Me.MenuItemLCOrderStatus.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemLCOrderStatus.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Standard2
        Me.MenuItemLCOrderStatus.Text = "LC Order Status"
        '
        'MenuItemShipmentTracker
        '
        Me.MenuItemShipmentTracker.CheckedImageIndex = 0
        Me.MenuItemShipmentTracker.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemShipmentTracker.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemShipmentTracker.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemShipmentTracker.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemShipmentTracker.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.XP
        Me.MenuItemShipmentTracker.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemShipmentTracker.FillMenuBarItem = False
        Me.MenuItemShipmentTracker.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemShipmentTracker.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Standard
        Me.MenuItemShipmentTracker.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.MenuItemShipmentTracker.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemShipmentTracker.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemShipmentTracker.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemShipmentTracker.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemShipmentTracker.ImageIndex = 0
        Me.MenuItemShipmentTracker.Index = 2
        Me.MenuItemShipmentTracker.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemShipmentTracker.MakeTransparentIcon = False
        Me.MenuItemShipmentTracker.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemShipmentTracker.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemShipmentTracker.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Solid
        Me.MenuItemShipmentTracker.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemShipmentTracker.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemShipmentTracker.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemShipmentTracker.MenuName = "X"
        Me.MenuItemShipmentTracker.OwnerDraw = True
        Me.MenuItemShipmentTracker.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.RoyalBlue
        Me.MenuItemShipmentTracker.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.RoyalBlue
        Me.MenuItemShipmentTracker.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.BlueToPink
        Me.MenuItemShipmentTracker.ShowBorderAroundMenuBar = False
        Me.MenuItemShipmentTracker.ShowHiliteOverSideBar = False
        Me.MenuItemShipmentTracker.ShowShadowUnderMenuBar = True
        Me.MenuItemShipmentTracker.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemShipmentTracker.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Standard2
        Me.MenuItemShipmentTracker.Text = "Shipment Tracker Status"
        '
        'ToolStripMenuItemSalesTracker
        '
        Me.ToolStripMenuItemSalesTracker.CheckedImageIndex = 0
        Me.ToolStripMenuItemSalesTracker.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItemSalesTracker.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItemSalesTracker.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.ToolStripMenuItemSalesTracker.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.ToolStripMenuItemSalesTracker.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.XP
        Me.ToolStripMenuItemSalesTracker.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItemSalesTracker.FillMenuBarItem = False
        Me.ToolStripMenuItemSalesTracker.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.ToolStripMenuItemSalesTracker.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Standard
        Me.ToolStripMenuItemSalesTracker.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.ToolStripMenuItemSalesTracker.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.ToolStripMenuItemSalesTracker.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.ToolStripMenuItemSalesTracker.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.ToolStripMenuItemSalesTracker.IconShadowColor = System.Drawing.Color.Gray
        Me.ToolStripMenuItemSalesTracker.ImageIndex = 0
        Me.ToolStripMenuItemSalesTracker.Index = 3
        Me.ToolStripMenuItemSalesTracker.MakeCheckedMenuItemIconTransparent = False
        Me.ToolStripMenuItemSalesTracker.MakeTransparentIcon = False
        Me.ToolStripMenuItemSalesTracker.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.ToolStripMenuItemSalesTracker.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.ToolStripMenuItemSalesTracker.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Solid
        Me.ToolStripMenuItemSalesTracker.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.ToolStripMenuItemSalesTracker.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.ToolStripMenuItemSalesTracker.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.ToolStripMenuItemSalesTracker.MenuName = "X"
        Me.ToolStripMenuItemSalesTracker.OwnerDraw = True
        Me.ToolStripMenuItemSalesTracker.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.RoyalBlue
        Me.ToolStripMenuItemSalesTracker.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.RoyalBlue
        Me.ToolStripMenuItemSalesTracker.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.BlueToPink
        Me.ToolStripMenuItemSalesTracker.ShowBorderAroundMenuBar = False
        Me.ToolStripMenuItemSalesTracker.ShowHiliteOverSideBar = False
        Me.ToolStripMenuItemSalesTracker.ShowShadowUnderMenuBar = True
        Me.ToolStripMenuItemSalesTracker.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.ToolStripMenuItemSalesTracker.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Standard2
        Me.ToolStripMenuItemSalesTracker.Text = "Sales Register"
        '
        'MenuItemOrderClosing
        '
        Me.MenuItemOrderClosing.CheckedImageIndex = 0
        Me.MenuItemOrderClosing.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemOrderClosing.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemOrderClosing.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemOrderClosing.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemOrderClosing.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.XP
        Me.MenuItemOrderClosing.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
    End Sub

#End Region
End Class
