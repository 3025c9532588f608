Imports System
Imports System.Data.SqlClient
Imports System.Diagnostics.Process
Imports System.Drawing.Printing
Imports Microsoft.office.Core
Imports excel = Microsoft.office.Interop.excel
Imports word = microsoft.office.Interop.word


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Me.mnuTrimDtl.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuTrimDtl.MenuName = "X"
        Me.mnuTrimDtl.OwnerDraw = True
        Me.mnuTrimDtl.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Mouse
        Me.mnuTrimDtl.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors._Mouse
        Me.mnuTrimDtl.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors._Default
        Me.mnuTrimDtl.ShowBorderAroundMenuBar = False
        Me.mnuTrimDtl.ShowHiliteOverSideBar = False
        Me.mnuTrimDtl.ShowShadowUnderMenuBar = True
        Me.mnuTrimDtl.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuTrimDtl.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Circular3DEffect
        Me.mnuTrimDtl.Text = "&Trim Details"
        '
        'MenuItemBasicTrimTemplate
        '
        Me.MenuItemBasicTrimTemplate.BackColor = System.Drawing.Color.White
        Me.MenuItemBasicTrimTemplate.CheckedImageIndex = 0
        Me.MenuItemBasicTrimTemplate.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemBasicTrimTemplate.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemBasicTrimTemplate.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemBasicTrimTemplate.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemBasicTrimTemplate.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.XPStyle
        Me.MenuItemBasicTrimTemplate.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemBasicTrimTemplate.FillMenuBarItem = False
        Me.MenuItemBasicTrimTemplate.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemBasicTrimTemplate.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Window
        Me.MenuItemBasicTrimTemplate.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.MenuItemBasicTrimTemplate.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemBasicTrimTemplate.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemBasicTrimTemplate.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemBasicTrimTemplate.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemBasicTrimTemplate.ImageIndex = 0
        Me.MenuItemBasicTrimTemplate.Index = 1
        Me.MenuItemBasicTrimTemplate.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemBasicTrimTemplate.MakeTransparentIcon = False
        Me.MenuItemBasicTrimTemplate.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemBasicTrimTemplate.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemBasicTrimTemplate.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Gradient
        Me.MenuItemBasicTrimTemplate.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemBasicTrimTemplate.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemBasicTrimTemplate.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemBasicTrimTemplate.MenuName = "X"
        Me.MenuItemBasicTrimTemplate.OwnerDraw = True
        Me.MenuItemBasicTrimTemplate.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Mouse
        Me.MenuItemBasicTrimTemplate.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors._Mouse
        Me.MenuItemBasicTrimTemplate.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors._Default
        Me.MenuItemBasicTrimTemplate.ShowBorderAroundMenuBar = False
        Me.MenuItemBasicTrimTemplate.ShowHiliteOverSideBar = False
        Me.MenuItemBasicTrimTemplate.ShowShadowUnderMenuBar = True
        Me.MenuItemBasicTrimTemplate.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemBasicTrimTemplate.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Circular3DEffect
        Me.MenuItemBasicTrimTemplate.Text = "Basic Trim Template"
        '
        'MenuItemCat
        '
        Me.MenuItemCat.BackColor = System.Drawing.Color.White
        Me.MenuItemCat.CheckedImageIndex = 0
        Me.MenuItemCat.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemCat.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemCat.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemCat.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemCat.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.XPStyle
        Me.MenuItemCat.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemCat.FillMenuBarItem = False
        Me.MenuItemCat.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemCat.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Window
        Me.MenuItemCat.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.MenuItemCat.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemCat.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemCat.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemCat.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemCat.ImageIndex = 0
        Me.MenuItemCat.Index = 2
        Me.MenuItemCat.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemCat.MakeTransparentIcon = False
        Me.MenuItemCat.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemCat.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemCat.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Gradient
        Me.MenuItemCat.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemCat.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemCat.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemCat.MenuName = "X"
        Me.MenuItemCat.OwnerDraw = True
        Me.MenuItemCat.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Mouse
        Me.MenuItemCat.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors._Mouse
        Me.MenuItemCat.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors._Default
        Me.MenuItemCat.ShowBorderAroundMenuBar = False
        Me.MenuItemCat.ShowHiliteOverSideBar = False
        Me.MenuItemCat.ShowShadowUnderMenuBar = True
        Me.MenuItemCat.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemCat.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Circular3DEffect
        Me.MenuItemCat.Text = "Category"
        '
        'mnuMstSep4
        '
        Me.mnuMstSep4.CheckedImageIndex = 0
        Me.mnuMstSep4.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuMstSep4.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuMstSep4.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.mnuMstSep4.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuMstSep4.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.XPStyle
        Me.mnuMstSep4.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuMstSep4.FillMenuBarItem = False
        Me.mnuMstSep4.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuMstSep4.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Window
        Me.mnuMstSep4.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.mnuMstSep4.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuMstSep4.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuMstSep4.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuMstSep4.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuMstSep4.ImageIndex = 0
        Me.mnuMstSep4.Index = 20
        Me.mnuMstSep4.MakeCheckedMenuItemIconTransparent = False
        Me.mnuMstSep4.MakeTransparentIcon = False
        Me.mnuMstSep4.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuMstSep4.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuMstSep4.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Gradient
        Me.mnuMstSep4.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuMstSep4.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuMstSep4.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuMstSep4.MenuName = "X"
        Me.mnuMstSep4.OwnerDraw = True
        Me.mnuMstSep4.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Mouse
        Me.mnuMstSep4.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors._Mouse
        Me.mnuMstSep4.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors._Default
        Me.mnuMstSep4.ShowBorderAroundMenuBar = False
        Me.mnuMstSep4.ShowHiliteOverSideBar = False
        Me.mnuMstSep4.ShowShadowUnderMenuBar = True
        Me.mnuMstSep4.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuMstSep4.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Circular3DEffect
        Me.mnuMstSep4.Text = "-"
        '
        'mnuBuyerLogMst
        '
        Me.mnuBuyerLogMst.CheckedImageIndex = 0
        Me.mnuBuyerLogMst.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuBuyerLogMst.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuBuyerLogMst.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.mnuBuyerLogMst.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuBuyerLogMst.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.XPStyle
        Me.mnuBuyerLogMst.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuBuyerLogMst.FillMenuBarItem = False
        Me.mnuBuyerLogMst.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuBuyerLogMst.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Window
        Me.mnuBuyerLogMst.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.mnuBuyerLogMst.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuBuyerLogMst.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuBuyerLogMst.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuBuyerLogMst.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuBuyerLogMst.ImageIndex = 0
        Me.mnuBuyerLogMst.Index = 21
        Me.mnuBuyerLogMst.MakeCheckedMenuItemIconTransparent = False
        Me.mnuBuyerLogMst.MakeTransparentIcon = False
        Me.mnuBuyerLogMst.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuBuyerLogMst.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuBuyerLogMst.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Gradient
        Me.mnuBuyerLogMst.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuBuyerLogMst.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuBuyerLogMst.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuBuyerLogMst.MenuName = "X"
        Me.mnuBuyerLogMst.OwnerDraw = True
        Me.mnuBuyerLogMst.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Mouse
        Me.mnuBuyerLogMst.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors._Mouse
        Me.mnuBuyerLogMst.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors._Default
        Me.mnuBuyerLogMst.ShowBorderAroundMenuBar = False
        Me.mnuBuyerLogMst.ShowHiliteOverSideBar = False
        Me.mnuBuyerLogMst.ShowShadowUnderMenuBar = True
        Me.mnuBuyerLogMst.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuBuyerLogMst.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Circular3DEffect
        Me.mnuBuyerLogMst.Text = "&Buyer Log"
        '
        'MenuItemTermsAndConditions
        '
        Me.MenuItemTermsAndConditions.CheckedImageIndex = 0
        Me.MenuItemTermsAndConditions.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemTermsAndConditions.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemTermsAndConditions.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemTermsAndConditions.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemTermsAndConditions.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.XPStyle
        Me.MenuItemTermsAndConditions.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemTermsAndConditions.FillMenuBarItem = False
        Me.MenuItemTermsAndConditions.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemTermsAndConditions.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Window
        Me.MenuItemTermsAndConditions.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.MenuItemTermsAndConditions.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemTermsAndConditions.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemTermsAndConditions.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemTermsAndConditions.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemTermsAndConditions.ImageIndex = 0
        Me.MenuItemTermsAndConditions.Index = 22
        Me.MenuItemTermsAndConditions.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemTermsAndConditions.MakeTransparentIcon = False
        Me.MenuItemTermsAndConditions.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemTermsAndConditions.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemTermsAndConditions.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Gradient
        Me.MenuItemTermsAndConditions.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemTermsAndConditions.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemTermsAndConditions.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemTermsAndConditions.MenuName = "X"
        Me.MenuItemTermsAndConditions.OwnerDraw = True
        Me.MenuItemTermsAndConditions.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Mouse
        Me.MenuItemTermsAndConditions.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors._Mouse
        Me.MenuItemTermsAndConditions.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors._Default
        Me.MenuItemTermsAndConditions.ShowBorderAroundMenuBar = False
        Me.MenuItemTermsAndConditions.ShowHiliteOverSideBar = False
        Me.MenuItemTermsAndConditions.ShowShadowUnderMenuBar = True
        Me.MenuItemTermsAndConditions.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemTermsAndConditions.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Circular3DEffect
        Me.MenuItemTermsAndConditions.Text = "Terms And Conditions"
        '
        'mnuMstSep5
        '
        Me.mnuMstSep5.CheckedImageIndex = 0
        Me.mnuMstSep5.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuMstSep5.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuMstSep5.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.mnuMstSep5.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuMstSep5.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.XPStyle
        Me.mnuMstSep5.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuMstSep5.FillMenuBarItem = False
        Me.mnuMstSep5.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuMstSep5.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Window
        Me.mnuMstSep5.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.mnuMstSep5.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuMstSep5.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuMstSep5.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuMstSep5.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuMstSep5.ImageIndex = 0
        Me.mnuMstSep5.Index = 23
        Me.mnuMstSep5.MakeCheckedMenuItemIconTransparent = False
        Me.mnuMstSep5.MakeTransparentIcon = False
        Me.mnuMstSep5.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuMstSep5.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuMstSep5.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Gradient
        Me.mnuMstSep5.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuMstSep5.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuMstSep5.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuMstSep5.MenuName = "X"
        Me.mnuMstSep5.OwnerDraw = True
        Me.mnuMstSep5.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Mouse
        Me.mnuMstSep5.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors._Mouse
        Me.mnuMstSep5.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors._Default
        Me.mnuMstSep5.ShowBorderAroundMenuBar = False
        Me.mnuMstSep5.ShowHiliteOverSideBar = False
        Me.mnuMstSep5.ShowShadowUnderMenuBar = True
        Me.mnuMstSep5.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuMstSep5.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Circular3DEffect
        Me.mnuMstSep5.Text = "-"
        '
        'mnuProdProc
        '
        Me.mnuProdProc.CheckedImageIndex = 0
        Me.mnuProdProc.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuProdProc.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuProdProc.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.mnuProdProc.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuProdProc.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.XPStyle
        Me.mnuProdProc.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuProdProc.FillMenuBarItem = False
        Me.mnuProdProc.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuProdProc.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Window
        Me.mnuProdProc.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.mnuProdProc.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuProdProc.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuProdProc.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuProdProc.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuProdProc.ImageIndex = 0
        Me.mnuProdProc.Index = 24
        Me.mnuProdProc.MakeCheckedMenuItemIconTransparent = False
        Me.mnuProdProc.MakeTransparentIcon = False
        Me.mnuProdProc.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuProdProc.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuProdProc.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Gradient
        Me.mnuProdProc.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuProdProc.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuProdProc.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuProdProc.MenuName = "X"
        Me.mnuProdProc.OwnerDraw = True
        Me.mnuProdProc.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Mouse
        Me.mnuProdProc.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors._Mouse
        Me.mnuProdProc.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors._Default
        Me.mnuProdProc.ShowBorderAroundMenuBar = False
        Me.mnuProdProc.ShowHiliteOverSideBar = False
        Me.mnuProdProc.ShowShadowUnderMenuBar = True
        Me.mnuProdProc.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuProdProc.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Circular3DEffect
        Me.mnuProdProc.Text = "Production Process Master"
        '
        'mnuSampleType
        '
        Me.mnuSampleType.CheckedImageIndex = 0
        Me.mnuSampleType.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuSampleType.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuSampleType.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.mnuSampleType.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuSampleType.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.XPStyle
        Me.mnuSampleType.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuSampleType.FillMenuBarItem = False
        Me.mnuSampleType.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuSampleType.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Window
        Me.mnuSampleType.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.mnuSampleType.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuSampleType.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuSampleType.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuSampleType.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuSampleType.ImageIndex = 0
        Me.mnuSampleType.Index = 25
        Me.mnuSampleType.MakeCheckedMenuItemIconTransparent = False
        Me.mnuSampleType.MakeTransparentIcon = False
        Me.mnuSampleType.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuSampleType.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuSampleType.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Gradient
        Me.mnuSampleType.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuSampleType.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuSampleType.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuSampleType.MenuName = "X"
        Me.mnuSampleType.OwnerDraw = True
        Me.mnuSampleType.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Mouse
        Me.mnuSampleType.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors._Mouse
        Me.mnuSampleType.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors._Default
        Me.mnuSampleType.ShowBorderAroundMenuBar = False
        Me.mnuSampleType.ShowHiliteOverSideBar = False
        Me.mnuSampleType.ShowShadowUnderMenuBar = True
        Me.mnuSampleType.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuSampleType.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Circular3DEffect
        Me.mnuSampleType.Text = "Sample Type"
        '
        'mnuHolidayMst
        '
        Me.mnuHolidayMst.CheckedImageIndex = 0
        Me.mnuHolidayMst.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuHolidayMst.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuHolidayMst.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.mnuHolidayMst.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuHolidayMst.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.XPStyle
        Me.mnuHolidayMst.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuHolidayMst.FillMenuBarItem = False
        Me.mnuHolidayMst.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuHolidayMst.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Window
        Me.mnuHolidayMst.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.mnuHolidayMst.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuHolidayMst.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuHolidayMst.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuHolidayMst.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuHolidayMst.ImageIndex = 0
        Me.mnuHolidayMst.Index = 26
        Me.mnuHolidayMst.MakeCheckedMenuItemIconTransparent = False
        Me.mnuHolidayMst.MakeTransparentIcon = False
        Me.mnuHolidayMst.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuHolidayMst.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuHolidayMst.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Gradient
        Me.mnuHolidayMst.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuHolidayMst.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuHolidayMst.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuHolidayMst.MenuName = "X"
        Me.mnuHolidayMst.OwnerDraw = True
        Me.mnuHolidayMst.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Mouse
        Me.mnuHolidayMst.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors._Mouse
        Me.mnuHolidayMst.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors._Default
        Me.mnuHolidayMst.ShowBorderAroundMenuBar = False
        Me.mnuHolidayMst.ShowHiliteOverSideBar = False
        Me.mnuHolidayMst.ShowShadowUnderMenuBar = True
        Me.mnuHolidayMst.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuHolidayMst.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Circular3DEffect
        Me.mnuHolidayMst.Text = "Holiday Master"
        '
        'MenuItemCountryMapping
        '
        Me.MenuItemCountryMapping.CheckedImageIndex = 0
        Me.MenuItemCountryMapping.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemCountryMapping.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemCountryMapping.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemCountryMapping.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemCountryMapping.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.XPStyle
        Me.MenuItemCountryMapping.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemCountryMapping.FillMenuBarItem = False
        Me.MenuItemCountryMapping.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemCountryMapping.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Window
        Me.MenuItemCountryMapping.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.MenuItemCountryMapping.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemCountryMapping.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemCountryMapping.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemCountryMapping.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemCountryMapping.ImageIndex = 0
        Me.MenuItemCountryMapping.Index = 27
        Me.MenuItemCountryMapping.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemCountryMapping.MakeTransparentIcon = False
        Me.MenuItemCountryMapping.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemCountryMapping.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemCountryMapping.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Gradient
        Me.MenuItemCountryMapping.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemCountryMapping.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemCountryMapping.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemCountryMapping.MenuName = "X"
        Me.MenuItemCountryMapping.OwnerDraw = True
        Me.MenuItemCountryMapping.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Mouse
        Me.MenuItemCountryMapping.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors._Mouse
        Me.MenuItemCountryMapping.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors._Default
        Me.MenuItemCountryMapping.ShowBorderAroundMenuBar = False
        Me.MenuItemCountryMapping.ShowHiliteOverSideBar = False
        Me.MenuItemCountryMapping.ShowShadowUnderMenuBar = True
        Me.MenuItemCountryMapping.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemCountryMapping.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Circular3DEffect
        Me.MenuItemCountryMapping.Text = "Country Mapping"
        '
        'MnuSalesCtry
        '
        Me.MnuSalesCtry.CheckedImageIndex = 0
        Me.MnuSalesCtry.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MnuSalesCtry.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MnuSalesCtry.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MnuSalesCtry.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MnuSalesCtry.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.XPStyle
        Me.MnuSalesCtry.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MnuSalesCtry.FillMenuBarItem = False
        Me.MnuSalesCtry.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MnuSalesCtry.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Window
        Me.MnuSalesCtry.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.MnuSalesCtry.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MnuSalesCtry.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MnuSalesCtry.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MnuSalesCtry.IconShadowColor = System.Drawing.Color.Gray
        Me.MnuSalesCtry.ImageIndex = 0
        Me.MnuSalesCtry.Index = 28
        Me.MnuSalesCtry.MakeCheckedMenuItemIconTransparent = False
        Me.MnuSalesCtry.MakeTransparentIcon = False
        Me.MnuSalesCtry.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MnuSalesCtry.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MnuSalesCtry.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Gradient
        Me.MnuSalesCtry.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MnuSalesCtry.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MnuSalesCtry.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MnuSalesCtry.MenuName = "MnuSalesCtry"
        Me.MnuSalesCtry.OwnerDraw = True
        Me.MnuSalesCtry.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Mouse
        Me.MnuSalesCtry.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors._Mouse
        Me.MnuSalesCtry.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors._Default
        Me.MnuSalesCtry.ShowBorderAroundMenuBar = False
        Me.MnuSalesCtry.ShowHiliteOverSideBar = False
        Me.MnuSalesCtry.ShowShadowUnderMenuBar = True
        Me.MnuSalesCtry.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MnuSalesCtry.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Circular3DEffect
        Me.MnuSalesCtry.Text = "Sales Country"
        '
        'MenuItemDepartmentMaster
        '
        Me.MenuItemDepartmentMaster.CheckedImageIndex = 0
        Me.MenuItemDepartmentMaster.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemDepartmentMaster.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemDepartmentMaster.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemDepartmentMaster.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemDepartmentMaster.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.XPStyle
        Me.MenuItemDepartmentMaster.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemDepartmentMaster.FillMenuBarItem = False
        Me.MenuItemDepartmentMaster.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemDepartmentMaster.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Window
        Me.MenuItemDepartmentMaster.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.MenuItemDepartmentMaster.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemDepartmentMaster.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemDepartmentMaster.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemDepartmentMaster.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemDepartmentMaster.ImageIndex = 0
        Me.MenuItemDepartmentMaster.Index = 29
        Me.MenuItemDepartmentMaster.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemDepartmentMaster.MakeTransparentIcon = False
        Me.MenuItemDepartmentMaster.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemDepartmentMaster.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemDepartmentMaster.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Gradient
        Me.MenuItemDepartmentMaster.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemDepartmentMaster.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemDepartmentMaster.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemDepartmentMaster.MenuName = "MenuItemDepartmentMaster"
        Me.MenuItemDepartmentMaster.OwnerDraw = True
        Me.MenuItemDepartmentMaster.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Mouse
        Me.MenuItemDepartmentMaster.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors._Mouse
        Me.MenuItemDepartmentMaster.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors._Default
        Me.MenuItemDepartmentMaster.ShowBorderAroundMenuBar = False
        Me.MenuItemDepartmentMaster.ShowHiliteOverSideBar = False
        Me.MenuItemDepartmentMaster.ShowShadowUnderMenuBar = True
        Me.MenuItemDepartmentMaster.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemDepartmentMaster.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Circular3DEffect
        Me.MenuItemDepartmentMaster.Text = "Department Master"
        '
        'MenuItemDesignationMaster
        '
        Me.MenuItemDesignationMaster.CheckedImageIndex = 0
        Me.MenuItemDesignationMaster.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemDesignationMaster.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemDesignationMaster.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemDesignationMaster.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemDesignationMaster.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.XPStyle
        Me.MenuItemDesignationMaster.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemDesignationMaster.FillMenuBarItem = False
        Me.MenuItemDesignationMaster.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemDesignationMaster.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.Window
        Me.MenuItemDesignationMaster.HiliteColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.MenuItemDesignationMaster.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemDesignationMaster.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
    End Sub

#End Region

End Class
