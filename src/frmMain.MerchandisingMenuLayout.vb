Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        
        '
        'mnuCriticalPathView
        '
        Me.mnuCriticalPathView.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuCriticalPathView.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuCriticalPathView.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.ThreeDcard
        Me.mnuCriticalPathView.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuCriticalPathView.FillMenuBarItem = False
        Me.mnuCriticalPathView.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuCriticalPathView.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Office2007
        Me.mnuCriticalPathView.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.mnuCriticalPathView.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuCriticalPathView.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuCriticalPathView.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuCriticalPathView.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuCriticalPathView.ImageIndex = 0
        Me.mnuCriticalPathView.Index = 2
        Me.mnuCriticalPathView.MakeCheckedMenuItemIconTransparent = False
        Me.mnuCriticalPathView.MakeTransparentIcon = False
        Me.mnuCriticalPathView.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuCriticalPathView.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuCriticalPathView.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Color_Fill
        Me.mnuCriticalPathView.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuCriticalPathView.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuCriticalPathView.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuCriticalPathView.MenuName = "X"
        Me.mnuCriticalPathView.OwnerDraw = True
        Me.mnuCriticalPathView.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.NoHighLight
        Me.mnuCriticalPathView.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.GrHiLite_Blue_Maroon
        Me.mnuCriticalPathView.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Violet_LightBlue_GradientColors
        Me.mnuCriticalPathView.ShowBorderAroundMenuBar = False
        Me.mnuCriticalPathView.ShowHiliteOverSideBar = False
        Me.mnuCriticalPathView.ShowShadowUnderMenuBar = True
        Me.mnuCriticalPathView.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuCriticalPathView.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Color_Fill
        Me.mnuCriticalPathView.Text = "Critical Path View"
        '
        'mnuBOSep1
        '
        Me.mnuBOSep1.CheckedImageIndex = 0
        Me.mnuBOSep1.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuBOSep1.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuBOSep1.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuBOSep1.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuBOSep1.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.ThreeDcard
        Me.mnuBOSep1.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuBOSep1.FillMenuBarItem = False
        Me.mnuBOSep1.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuBOSep1.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Office2007
        Me.mnuBOSep1.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.mnuBOSep1.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuBOSep1.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuBOSep1.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuBOSep1.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuBOSep1.ImageIndex = 0
        Me.mnuBOSep1.Index = 3
        Me.mnuBOSep1.MakeCheckedMenuItemIconTransparent = False
        Me.mnuBOSep1.MakeTransparentIcon = False
        Me.mnuBOSep1.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuBOSep1.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuBOSep1.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Color_Fill
        Me.mnuBOSep1.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuBOSep1.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuBOSep1.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuBOSep1.MenuName = "X"
        Me.mnuBOSep1.OwnerDraw = True
        Me.mnuBOSep1.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.NoHighLight
        Me.mnuBOSep1.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.GrHiLite_Blue_Maroon
        Me.mnuBOSep1.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Violet_LightBlue_GradientColors
        Me.mnuBOSep1.ShowBorderAroundMenuBar = False
        Me.mnuBOSep1.ShowHiliteOverSideBar = False
        Me.mnuBOSep1.ShowShadowUnderMenuBar = True
        Me.mnuBOSep1.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuBOSep1.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Color_Fill
        Me.mnuBOSep1.Text = "----Material-----------"
        '
        'mnuFabSpec
        '
        Me.mnuFabSpec.CheckedImageIndex = 0
        Me.mnuFabSpec.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuFabSpec.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuFabSpec.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuFabSpec.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuFabSpec.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.ThreeDcard
        Me.mnuFabSpec.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuFabSpec.FillMenuBarItem = False
        Me.mnuFabSpec.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuFabSpec.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Office2007
        Me.mnuFabSpec.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.mnuFabSpec.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuFabSpec.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuFabSpec.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuFabSpec.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuFabSpec.ImageIndex = 0
        Me.mnuFabSpec.Index = 4
        Me.mnuFabSpec.MakeCheckedMenuItemIconTransparent = False
        Me.mnuFabSpec.MakeTransparentIcon = False
        Me.mnuFabSpec.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuFabSpec.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuFabSpec.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Color_Fill
        Me.mnuFabSpec.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuFabSpec.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuFabSpec.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuFabSpec.MenuName = "X"
        Me.mnuFabSpec.OwnerDraw = True
        Me.mnuFabSpec.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.NoHighLight
        Me.mnuFabSpec.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.GrHiLite_Blue_Maroon
        Me.mnuFabSpec.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Violet_LightBlue_GradientColors
        Me.mnuFabSpec.ShowBorderAroundMenuBar = False
        Me.mnuFabSpec.ShowHiliteOverSideBar = False
        Me.mnuFabSpec.ShowShadowUnderMenuBar = True
        Me.mnuFabSpec.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuFabSpec.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Color_Fill
        Me.mnuFabSpec.Text = "Fabric Specification"
        '
        'mnuTrimSpec
        '
        Me.mnuTrimSpec.CheckedImageIndex = 0
        Me.mnuTrimSpec.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuTrimSpec.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuTrimSpec.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuTrimSpec.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuTrimSpec.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.ThreeDcard
        Me.mnuTrimSpec.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuTrimSpec.FillMenuBarItem = False
        Me.mnuTrimSpec.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuTrimSpec.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Office2007
        Me.mnuTrimSpec.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.mnuTrimSpec.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuTrimSpec.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuTrimSpec.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuTrimSpec.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuTrimSpec.ImageIndex = 0
        Me.mnuTrimSpec.Index = 5
        Me.mnuTrimSpec.MakeCheckedMenuItemIconTransparent = False
        Me.mnuTrimSpec.MakeTransparentIcon = False
        Me.mnuTrimSpec.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuTrimSpec.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuTrimSpec.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Color_Fill
        Me.mnuTrimSpec.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuTrimSpec.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuTrimSpec.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuTrimSpec.MenuName = "X"
        Me.mnuTrimSpec.OwnerDraw = True
        Me.mnuTrimSpec.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.NoHighLight
        Me.mnuTrimSpec.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.GrHiLite_Blue_Maroon
        Me.mnuTrimSpec.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Violet_LightBlue_GradientColors
        Me.mnuTrimSpec.ShowBorderAroundMenuBar = False
        Me.mnuTrimSpec.ShowHiliteOverSideBar = False
        Me.mnuTrimSpec.ShowShadowUnderMenuBar = True
        Me.mnuTrimSpec.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuTrimSpec.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Color_Fill
        Me.mnuTrimSpec.Text = "Trim Specification"
        '
        'mnuJobWork
        '
        Me.mnuJobWork.CheckedImageIndex = 0
        Me.mnuJobWork.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuJobWork.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuJobWork.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuJobWork.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuJobWork.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.ThreeDcard
        Me.mnuJobWork.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuJobWork.FillMenuBarItem = False
        Me.mnuJobWork.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuJobWork.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Office2007
        Me.mnuJobWork.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.mnuJobWork.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuJobWork.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuJobWork.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuJobWork.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuJobWork.ImageIndex = 0
        Me.mnuJobWork.Index = 6
        Me.mnuJobWork.MakeCheckedMenuItemIconTransparent = False
        Me.mnuJobWork.MakeTransparentIcon = False
        Me.mnuJobWork.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuJobWork.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuJobWork.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Color_Fill
        Me.mnuJobWork.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuJobWork.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuJobWork.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuJobWork.MenuName = "X"
        Me.mnuJobWork.OwnerDraw = True
        Me.mnuJobWork.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.NoHighLight
        Me.mnuJobWork.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.GrHiLite_Blue_Maroon
        Me.mnuJobWork.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Violet_LightBlue_GradientColors
        Me.mnuJobWork.ShowBorderAroundMenuBar = False
        Me.mnuJobWork.ShowHiliteOverSideBar = False
        Me.mnuJobWork.ShowShadowUnderMenuBar = True
        Me.mnuJobWork.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuJobWork.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Color_Fill
        Me.mnuJobWork.Text = "Factory Order Sheet"
        '
        'MnuSupplierPI
        '
        Me.MnuSupplierPI.CheckedImageIndex = 0
        Me.MnuSupplierPI.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MnuSupplierPI.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MnuSupplierPI.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.MnuSupplierPI.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MnuSupplierPI.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.ThreeDcard
        Me.MnuSupplierPI.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MnuSupplierPI.FillMenuBarItem = False
        Me.MnuSupplierPI.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MnuSupplierPI.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Office2007
        Me.MnuSupplierPI.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.MnuSupplierPI.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MnuSupplierPI.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MnuSupplierPI.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MnuSupplierPI.IconShadowColor = System.Drawing.Color.Gray
        Me.MnuSupplierPI.ImageIndex = 0
        Me.MnuSupplierPI.Index = 7
        Me.MnuSupplierPI.MakeCheckedMenuItemIconTransparent = False
        Me.MnuSupplierPI.MakeTransparentIcon = False
        Me.MnuSupplierPI.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MnuSupplierPI.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MnuSupplierPI.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Color_Fill
        Me.MnuSupplierPI.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MnuSupplierPI.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MnuSupplierPI.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MnuSupplierPI.MenuName = "MnuSupplierPI"
        Me.MnuSupplierPI.OwnerDraw = True
        Me.MnuSupplierPI.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.NoHighLight
        Me.MnuSupplierPI.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.GrHiLite_Blue_Maroon
        Me.MnuSupplierPI.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Violet_LightBlue_GradientColors
        Me.MnuSupplierPI.ShowBorderAroundMenuBar = False
        Me.MnuSupplierPI.ShowHiliteOverSideBar = False
        Me.MnuSupplierPI.ShowShadowUnderMenuBar = True
        Me.MnuSupplierPI.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MnuSupplierPI.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Color_Fill
        Me.MnuSupplierPI.Text = "Supplier PI"
        '
        'MnuSupplierPIPayment
        '
        Me.MnuSupplierPIPayment.CheckedImageIndex = 0
        Me.MnuSupplierPIPayment.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MnuSupplierPIPayment.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MnuSupplierPIPayment.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.MnuSupplierPIPayment.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MnuSupplierPIPayment.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.ThreeDcard
        Me.MnuSupplierPIPayment.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MnuSupplierPIPayment.FillMenuBarItem = False
        Me.MnuSupplierPIPayment.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MnuSupplierPIPayment.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Office2007
        Me.MnuSupplierPIPayment.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.MnuSupplierPIPayment.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MnuSupplierPIPayment.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MnuSupplierPIPayment.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MnuSupplierPIPayment.IconShadowColor = System.Drawing.Color.Gray
        Me.MnuSupplierPIPayment.ImageIndex = 0
        Me.MnuSupplierPIPayment.Index = 8
        Me.MnuSupplierPIPayment.MakeCheckedMenuItemIconTransparent = False
        Me.MnuSupplierPIPayment.MakeTransparentIcon = False
        Me.MnuSupplierPIPayment.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MnuSupplierPIPayment.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MnuSupplierPIPayment.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Color_Fill
        Me.MnuSupplierPIPayment.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MnuSupplierPIPayment.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MnuSupplierPIPayment.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MnuSupplierPIPayment.MenuName = "MnuSupplierPIPayment"
        Me.MnuSupplierPIPayment.OwnerDraw = True
        Me.MnuSupplierPIPayment.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.NoHighLight
        Me.MnuSupplierPIPayment.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.GrHiLite_Blue_Maroon
        Me.MnuSupplierPIPayment.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Violet_LightBlue_GradientColors
        Me.MnuSupplierPIPayment.ShowBorderAroundMenuBar = False
        Me.MnuSupplierPIPayment.ShowHiliteOverSideBar = False
        Me.MnuSupplierPIPayment.ShowShadowUnderMenuBar = True
        Me.MnuSupplierPIPayment.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MnuSupplierPIPayment.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Color_Fill
        Me.MnuSupplierPIPayment.Text = "Supplier PI Payment"
        '
        'MenuItemSupplierPIAdjustment
        '
        Me.MenuItemSupplierPIAdjustment.CheckedImageIndex = 0
        Me.MenuItemSupplierPIAdjustment.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemSupplierPIAdjustment.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemSupplierPIAdjustment.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.MenuItemSupplierPIAdjustment.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemSupplierPIAdjustment.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.ThreeDcard
        Me.MenuItemSupplierPIAdjustment.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemSupplierPIAdjustment.FillMenuBarItem = False
        Me.MenuItemSupplierPIAdjustment.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemSupplierPIAdjustment.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Office2007
        Me.MenuItemSupplierPIAdjustment.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.MenuItemSupplierPIAdjustment.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemSupplierPIAdjustment.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemSupplierPIAdjustment.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemSupplierPIAdjustment.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemSupplierPIAdjustment.ImageIndex = 0
        Me.MenuItemSupplierPIAdjustment.Index = 9
        Me.MenuItemSupplierPIAdjustment.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemSupplierPIAdjustment.MakeTransparentIcon = False
        Me.MenuItemSupplierPIAdjustment.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemSupplierPIAdjustment.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemSupplierPIAdjustment.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Color_Fill
        Me.MenuItemSupplierPIAdjustment.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemSupplierPIAdjustment.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemSupplierPIAdjustment.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemSupplierPIAdjustment.MenuName = "MenuItemSupplierPIAdjustment"
        Me.MenuItemSupplierPIAdjustment.OwnerDraw = True
        Me.MenuItemSupplierPIAdjustment.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.NoHighLight
        Me.MenuItemSupplierPIAdjustment.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.GrHiLite_Blue_Maroon
        Me.MenuItemSupplierPIAdjustment.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Violet_LightBlue_GradientColors
        Me.MenuItemSupplierPIAdjustment.ShowBorderAroundMenuBar = False
        Me.MenuItemSupplierPIAdjustment.ShowHiliteOverSideBar = False
        Me.MenuItemSupplierPIAdjustment.ShowShadowUnderMenuBar = True
        Me.MenuItemSupplierPIAdjustment.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemSupplierPIAdjustment.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Color_Fill
        Me.MenuItemSupplierPIAdjustment.Text = "Supplier PI Adjustment"
        '
        'MnuBudgetIP
        '
        Me.MnuBudgetIP.CheckedImageIndex = 0
        Me.MnuBudgetIP.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MnuBudgetIP.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MnuBudgetIP.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.MnuBudgetIP.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MnuBudgetIP.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.ThreeDcard
        Me.MnuBudgetIP.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MnuBudgetIP.FillMenuBarItem = False
        Me.MnuBudgetIP.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MnuBudgetIP.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Office2007
        Me.MnuBudgetIP.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.MnuBudgetIP.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MnuBudgetIP.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MnuBudgetIP.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MnuBudgetIP.IconShadowColor = System.Drawing.Color.Gray
        Me.MnuBudgetIP.ImageIndex = 0
        Me.MnuBudgetIP.Index = 10
        Me.MnuBudgetIP.MakeCheckedMenuItemIconTransparent = False
        Me.MnuBudgetIP.MakeTransparentIcon = False
        Me.MnuBudgetIP.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MnuBudgetIP.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MnuBudgetIP.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Color_Fill
        Me.MnuBudgetIP.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MnuBudgetIP.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MnuBudgetIP.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MnuBudgetIP.MenuName = "MnuBudgetIP"
        Me.MnuBudgetIP.OwnerDraw = True
        Me.MnuBudgetIP.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.NoHighLight
        Me.MnuBudgetIP.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.GrHiLite_Blue_Maroon
        Me.MnuBudgetIP.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Violet_LightBlue_GradientColors
        Me.MnuBudgetIP.ShowBorderAroundMenuBar = False
        Me.MnuBudgetIP.ShowHiliteOverSideBar = False
        Me.MnuBudgetIP.ShowShadowUnderMenuBar = True
        Me.MnuBudgetIP.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MnuBudgetIP.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Color_Fill
        Me.MnuBudgetIP.Text = "Budget Input"
        '
        'mnuRequisation
        '
        Me.mnuRequisation.CheckedImageIndex = 0
        Me.mnuRequisation.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuRequisation.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuRequisation.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuRequisation.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuRequisation.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.ThreeDcard
        Me.mnuRequisation.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuRequisation.FillMenuBarItem = False
        Me.mnuRequisation.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuRequisation.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Office2007
        Me.mnuRequisation.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.mnuRequisation.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuRequisation.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuRequisation.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuRequisation.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuRequisation.ImageIndex = 0
        Me.mnuRequisation.Index = 4
        Me.mnuRequisation.MakeCheckedMenuItemIconTransparent = False
        Me.mnuRequisation.MakeTransparentIcon = False
        Me.mnuRequisation.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuRequisation.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuRequisation.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Color_Fill
        Me.mnuRequisation.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuRequisation.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuRequisation.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuRequisation.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCostingRep, Me.mnuCostReview, Me.mnuFactoryCostingRep, Me.MenuItemFactoryCostingReview, Me.mnuSampleReq, Me.mnuReqSep3, Me.mnuformat2, Me.mnuFabReq, Me.mnuTrimReq, Me.mnuWorkOrderReq, Me.MNULCRequestPrint})
        Me.mnuRequisation.MenuName = "X"
        Me.mnuRequisation.OwnerDraw = True
        Me.mnuRequisation.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.NoHighLight
        Me.mnuRequisation.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.GrHiLite_Blue_Maroon
        Me.mnuRequisation.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Violet_LightBlue_GradientColors
        Me.mnuRequisation.ShowBorderAroundMenuBar = False
        Me.mnuRequisation.ShowHiliteOverSideBar = False
        Me.mnuRequisation.ShowShadowUnderMenuBar = True
        Me.mnuRequisation.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuRequisation.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Color_Fill
        Me.mnuRequisation.Text = "&Request Prn"
        '
        'mnuCostingRep
        '
        Me.mnuCostingRep.CheckedImageIndex = 0
        Me.mnuCostingRep.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuCostingRep.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuCostingRep.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuCostingRep.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuCostingRep.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.ThreeDcard
        Me.mnuCostingRep.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuCostingRep.FillMenuBarItem = False
        Me.mnuCostingRep.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuCostingRep.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Office2007
        Me.mnuCostingRep.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.mnuCostingRep.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuCostingRep.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuCostingRep.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuCostingRep.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuCostingRep.ImageIndex = 0
        Me.mnuCostingRep.Index = 0
        Me.mnuCostingRep.MakeCheckedMenuItemIconTransparent = False
        Me.mnuCostingRep.MakeTransparentIcon = False
        Me.mnuCostingRep.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuCostingRep.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuCostingRep.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Color_Fill
        Me.mnuCostingRep.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuCostingRep.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuCostingRep.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuCostingRep.MenuName = "X"
        Me.mnuCostingRep.OwnerDraw = True
        Me.mnuCostingRep.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.NoHighLight
        Me.mnuCostingRep.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.GrHiLite_Blue_Maroon
        Me.mnuCostingRep.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Violet_LightBlue_GradientColors
        Me.mnuCostingRep.ShowBorderAroundMenuBar = False
        Me.mnuCostingRep.ShowHiliteOverSideBar = False
        Me.mnuCostingRep.ShowShadowUnderMenuBar = True
        Me.mnuCostingRep.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuCostingRep.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Color_Fill
        Me.mnuCostingRep.Text = "Pre Costing Print"
        '
        'mnuCostReview
        '
        Me.mnuCostReview.CheckedImageIndex = 0
        Me.mnuCostReview.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuCostReview.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuCostReview.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuCostReview.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuCostReview.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.ThreeDcard
        Me.mnuCostReview.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuCostReview.FillMenuBarItem = False
        Me.mnuCostReview.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuCostReview.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Office2007
        Me.mnuCostReview.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.mnuCostReview.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuCostReview.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuCostReview.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuCostReview.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuCostReview.ImageIndex = 0
        Me.mnuCostReview.Index = 1
        Me.mnuCostReview.MakeCheckedMenuItemIconTransparent = False
        Me.mnuCostReview.MakeTransparentIcon = False
        Me.mnuCostReview.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuCostReview.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuCostReview.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Color_Fill
        Me.mnuCostReview.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuCostReview.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuCostReview.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuCostReview.MenuName = "X"
        Me.mnuCostReview.OwnerDraw = True
        Me.mnuCostReview.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.NoHighLight
        Me.mnuCostReview.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.GrHiLite_Blue_Maroon
        Me.mnuCostReview.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Violet_LightBlue_GradientColors
        Me.mnuCostReview.ShowBorderAroundMenuBar = False
        Me.mnuCostReview.ShowHiliteOverSideBar = False
        Me.mnuCostReview.ShowShadowUnderMenuBar = True
        Me.mnuCostReview.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuCostReview.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Color_Fill
        Me.mnuCostReview.Text = "Pre Costing Review"
        '
        'mnuFactoryCostingRep
        '
        Me.mnuFactoryCostingRep.CheckedImageIndex = 0
        Me.mnuFactoryCostingRep.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuFactoryCostingRep.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuFactoryCostingRep.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuFactoryCostingRep.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuFactoryCostingRep.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.ThreeDcard
        Me.mnuFactoryCostingRep.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuFactoryCostingRep.FillMenuBarItem = False
        Me.mnuFactoryCostingRep.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuFactoryCostingRep.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Office2007
        Me.mnuFactoryCostingRep.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.mnuFactoryCostingRep.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuFactoryCostingRep.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuFactoryCostingRep.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuFactoryCostingRep.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuFactoryCostingRep.ImageIndex = 0
        Me.mnuFactoryCostingRep.Index = 2
        Me.mnuFactoryCostingRep.MakeCheckedMenuItemIconTransparent = False
        Me.mnuFactoryCostingRep.MakeTransparentIcon = False
        Me.mnuFactoryCostingRep.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuFactoryCostingRep.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuFactoryCostingRep.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Color_Fill
        Me.mnuFactoryCostingRep.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuFactoryCostingRep.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuFactoryCostingRep.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuFactoryCostingRep.MenuName = "X"
        Me.mnuFactoryCostingRep.OwnerDraw = True
        Me.mnuFactoryCostingRep.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.NoHighLight
        Me.mnuFactoryCostingRep.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.GrHiLite_Blue_Maroon
    End Sub
#End Region

End Class
