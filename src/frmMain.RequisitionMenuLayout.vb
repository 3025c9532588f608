Option Strict Off
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Me.mnuFactoryCostingRep.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Red
        Me.mnuFactoryCostingRep.ShowBorderAroundMenuBar = False
        Me.mnuFactoryCostingRep.ShowHiliteOverSideBar = False
        Me.mnuFactoryCostingRep.ShowShadowUnderMenuBar = True
        Me.mnuFactoryCostingRep.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuFactoryCostingRep.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.GradientForHighLite
        Me.mnuFactoryCostingRep.Text = "Factory Costing Print"
        '
        'MenuItemFactoryCostingReview
        '
        Me.MenuItemFactoryCostingReview.CheckedImageIndex = 0
        Me.MenuItemFactoryCostingReview.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemFactoryCostingReview.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemFactoryCostingReview.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.MenuItemFactoryCostingReview.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemFactoryCostingReview.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.CheckedWithHorizontalGradientBackground
        Me.MenuItemFactoryCostingReview.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemFactoryCostingReview.FillMenuBarItem = False
        Me.MenuItemFactoryCostingReview.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemFactoryCostingReview.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.DefinedInternally
        Me.MenuItemFactoryCostingReview.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
        Me.MenuItemFactoryCostingReview.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemFactoryCostingReview.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemFactoryCostingReview.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemFactoryCostingReview.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemFactoryCostingReview.ImageIndex = 0
        Me.MenuItemFactoryCostingReview.Index = 3
        Me.MenuItemFactoryCostingReview.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemFactoryCostingReview.MakeTransparentIcon = False
        Me.MenuItemFactoryCostingReview.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemFactoryCostingReview.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemFactoryCostingReview.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidFill
        Me.MenuItemFactoryCostingReview.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemFactoryCostingReview.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemFactoryCostingReview.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemFactoryCostingReview.MenuName = "X"
        Me.MenuItemFactoryCostingReview.OwnerDraw = True
        Me.MenuItemFactoryCostingReview.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.MarakeshSoft
        Me.MenuItemFactoryCostingReview.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.PinkFont
        Me.MenuItemFactoryCostingReview.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Red
        Me.MenuItemFactoryCostingReview.ShowBorderAroundMenuBar = False
        Me.MenuItemFactoryCostingReview.ShowHiliteOverSideBar = False
        Me.MenuItemFactoryCostingReview.ShowShadowUnderMenuBar = True
        Me.MenuItemFactoryCostingReview.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemFactoryCostingReview.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.GradientForHighLite
        Me.MenuItemFactoryCostingReview.Text = "Factory Costing Review"
        '
        'mnuSampleReq
        '
        Me.mnuSampleReq.CheckedImageIndex = 0
        Me.mnuSampleReq.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuSampleReq.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuSampleReq.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuSampleReq.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuSampleReq.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.CheckedWithHorizontalGradientBackground
        Me.mnuSampleReq.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuSampleReq.FillMenuBarItem = False
        Me.mnuSampleReq.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuSampleReq.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.DefinedInternally
        Me.mnuSampleReq.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
        Me.mnuSampleReq.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuSampleReq.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuSampleReq.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuSampleReq.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuSampleReq.ImageIndex = 0
        Me.mnuSampleReq.Index = 4
        Me.mnuSampleReq.MakeCheckedMenuItemIconTransparent = False
        Me.mnuSampleReq.MakeTransparentIcon = False
        Me.mnuSampleReq.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuSampleReq.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuSampleReq.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidFill
        Me.mnuSampleReq.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuSampleReq.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuSampleReq.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuSampleReq.MenuName = "X"
        Me.mnuSampleReq.OwnerDraw = True
        Me.mnuSampleReq.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.MarakeshSoft
        Me.mnuSampleReq.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.PinkFont
        Me.mnuSampleReq.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Red
        Me.mnuSampleReq.ShowBorderAroundMenuBar = False
        Me.mnuSampleReq.ShowHiliteOverSideBar = False
        Me.mnuSampleReq.ShowShadowUnderMenuBar = True
        Me.mnuSampleReq.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuSampleReq.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.GradientForHighLite
        Me.mnuSampleReq.Text = "Sample Requisition"
        '
        'mnuReqSep3
        '
        Me.mnuReqSep3.CheckedImageIndex = 0
        Me.mnuReqSep3.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuReqSep3.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuReqSep3.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuReqSep3.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuReqSep3.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.CheckedWithHorizontalGradientBackground
        Me.mnuReqSep3.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuReqSep3.FillMenuBarItem = False
        Me.mnuReqSep3.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuReqSep3.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.DefinedInternally
        Me.mnuReqSep3.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
        Me.mnuReqSep3.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuReqSep3.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuReqSep3.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuReqSep3.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuReqSep3.ImageIndex = 0
        Me.mnuReqSep3.Index = 5
        Me.mnuReqSep3.MakeCheckedMenuItemIconTransparent = False
        Me.mnuReqSep3.MakeTransparentIcon = False
        Me.mnuReqSep3.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuReqSep3.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuReqSep3.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidFill
        Me.mnuReqSep3.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuReqSep3.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuReqSep3.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuReqSep3.MenuName = "X"
        Me.mnuReqSep3.OwnerDraw = True
        Me.mnuReqSep3.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.MarakeshSoft
        Me.mnuReqSep3.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.PinkFont
        Me.mnuReqSep3.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Red
        Me.mnuReqSep3.ShowBorderAroundMenuBar = False
        Me.mnuReqSep3.ShowHiliteOverSideBar = False
        Me.mnuReqSep3.ShowShadowUnderMenuBar = True
        Me.mnuReqSep3.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuReqSep3.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.GradientForHighLite
        Me.mnuReqSep3.Text = "-"
        '
        'mnuformat2
        '
        Me.mnuformat2.CheckedImageIndex = 0
        Me.mnuformat2.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuformat2.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuformat2.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuformat2.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuformat2.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.CheckedWithHorizontalGradientBackground
        Me.mnuformat2.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuformat2.FillMenuBarItem = False
        Me.mnuformat2.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuformat2.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.DefinedInternally
        Me.mnuformat2.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
        Me.mnuformat2.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuformat2.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuformat2.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuformat2.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuformat2.ImageIndex = 0
        Me.mnuformat2.Index = 6
        Me.mnuformat2.MakeCheckedMenuItemIconTransparent = False
        Me.mnuformat2.MakeTransparentIcon = False
        Me.mnuformat2.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuformat2.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuformat2.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidFill
        Me.mnuformat2.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuformat2.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuformat2.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuformat2.MenuName = "X"
        Me.mnuformat2.OwnerDraw = True
        Me.mnuformat2.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.MarakeshSoft
        Me.mnuformat2.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.PinkFont
        Me.mnuformat2.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Red
        Me.mnuformat2.ShowBorderAroundMenuBar = False
        Me.mnuformat2.ShowHiliteOverSideBar = False
        Me.mnuformat2.ShowShadowUnderMenuBar = True
        Me.mnuformat2.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuformat2.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.GradientForHighLite
        Me.mnuformat2.Text = "Order Sheet"
        '
        'mnuFabReq
        '
        Me.mnuFabReq.CheckedImageIndex = 0
        Me.mnuFabReq.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuFabReq.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuFabReq.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuFabReq.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuFabReq.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.CheckedWithHorizontalGradientBackground
        Me.mnuFabReq.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuFabReq.FillMenuBarItem = False
        Me.mnuFabReq.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuFabReq.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.DefinedInternally
        Me.mnuFabReq.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
        Me.mnuFabReq.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuFabReq.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuFabReq.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuFabReq.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuFabReq.ImageIndex = 0
        Me.mnuFabReq.Index = 7
        Me.mnuFabReq.MakeCheckedMenuItemIconTransparent = False
        Me.mnuFabReq.MakeTransparentIcon = False
        Me.mnuFabReq.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuFabReq.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuFabReq.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidFill
        Me.mnuFabReq.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuFabReq.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuFabReq.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuFabReq.MenuName = "X"
        Me.mnuFabReq.OwnerDraw = True
        Me.mnuFabReq.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.MarakeshSoft
        Me.mnuFabReq.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.PinkFont
        Me.mnuFabReq.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Red
        Me.mnuFabReq.ShowBorderAroundMenuBar = False
        Me.mnuFabReq.ShowHiliteOverSideBar = False
        Me.mnuFabReq.ShowShadowUnderMenuBar = True
        Me.mnuFabReq.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuFabReq.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.GradientForHighLite
        Me.mnuFabReq.Text = "Fabric Requisition"
        '
        'mnuTrimReq
        '
        Me.mnuTrimReq.CheckedImageIndex = 0
        Me.mnuTrimReq.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuTrimReq.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuTrimReq.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuTrimReq.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuTrimReq.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.CheckedWithHorizontalGradientBackground
        Me.mnuTrimReq.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuTrimReq.FillMenuBarItem = False
        Me.mnuTrimReq.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuTrimReq.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.DefinedInternally
        Me.mnuTrimReq.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
        Me.mnuTrimReq.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuTrimReq.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuTrimReq.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuTrimReq.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuTrimReq.ImageIndex = 0
        Me.mnuTrimReq.Index = 8
        Me.mnuTrimReq.MakeCheckedMenuItemIconTransparent = False
        Me.mnuTrimReq.MakeTransparentIcon = False
        Me.mnuTrimReq.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuTrimReq.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuTrimReq.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidFill
        Me.mnuTrimReq.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuTrimReq.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuTrimReq.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuTrimReq.MenuName = "X"
        Me.mnuTrimReq.OwnerDraw = True
        Me.mnuTrimReq.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.MarakeshSoft
        Me.mnuTrimReq.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.PinkFont
        Me.mnuTrimReq.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Red
        Me.mnuTrimReq.ShowBorderAroundMenuBar = False
        Me.mnuTrimReq.ShowHiliteOverSideBar = False
        Me.mnuTrimReq.ShowShadowUnderMenuBar = True
        Me.mnuTrimReq.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuTrimReq.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.GradientForHighLite
        Me.mnuTrimReq.Text = "Trim Requisition"
        '
        'mnuWorkOrderReq
        '
        Me.mnuWorkOrderReq.CheckedImageIndex = 0
        Me.mnuWorkOrderReq.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuWorkOrderReq.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuWorkOrderReq.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuWorkOrderReq.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuWorkOrderReq.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.CheckedWithHorizontalGradientBackground
        Me.mnuWorkOrderReq.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuWorkOrderReq.FillMenuBarItem = False
        Me.mnuWorkOrderReq.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuWorkOrderReq.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.DefinedInternally
        Me.mnuWorkOrderReq.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
        Me.mnuWorkOrderReq.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuWorkOrderReq.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuWorkOrderReq.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuWorkOrderReq.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuWorkOrderReq.ImageIndex = 0
        Me.mnuWorkOrderReq.Index = 9
        Me.mnuWorkOrderReq.MakeCheckedMenuItemIconTransparent = False
        Me.mnuWorkOrderReq.MakeTransparentIcon = False
        Me.mnuWorkOrderReq.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuWorkOrderReq.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuWorkOrderReq.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidFill
        Me.mnuWorkOrderReq.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuWorkOrderReq.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuWorkOrderReq.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuWorkOrderReq.MenuName = "X"
        Me.mnuWorkOrderReq.OwnerDraw = True
        Me.mnuWorkOrderReq.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.MarakeshSoft
        Me.mnuWorkOrderReq.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.PinkFont
        Me.mnuWorkOrderReq.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Red
        Me.mnuWorkOrderReq.ShowBorderAroundMenuBar = False
        Me.mnuWorkOrderReq.ShowHiliteOverSideBar = False
        Me.mnuWorkOrderReq.ShowShadowUnderMenuBar = True
        Me.mnuWorkOrderReq.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuWorkOrderReq.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.GradientForHighLite
        Me.mnuWorkOrderReq.Text = "Factory Order Sheet"
        '
        'MNULCRequestPrint
        '
        Me.MNULCRequestPrint.CheckedImageIndex = 0
        Me.MNULCRequestPrint.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MNULCRequestPrint.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MNULCRequestPrint.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.MNULCRequestPrint.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MNULCRequestPrint.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.CheckedWithHorizontalGradientBackground
        Me.MNULCRequestPrint.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MNULCRequestPrint.FillMenuBarItem = False
        Me.MNULCRequestPrint.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MNULCRequestPrint.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.DefinedInternally
        Me.MNULCRequestPrint.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
        Me.MNULCRequestPrint.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MNULCRequestPrint.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MNULCRequestPrint.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MNULCRequestPrint.IconShadowColor = System.Drawing.Color.Gray
        Me.MNULCRequestPrint.ImageIndex = 0
        Me.MNULCRequestPrint.Index = 10
        Me.MNULCRequestPrint.MakeCheckedMenuItemIconTransparent = False
        Me.MNULCRequestPrint.MakeTransparentIcon = False
        Me.MNULCRequestPrint.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MNULCRequestPrint.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MNULCRequestPrint.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidFill
        Me.MNULCRequestPrint.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MNULCRequestPrint.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MNULCRequestPrint.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MNULCRequestPrint.MenuName = "X"
        Me.MNULCRequestPrint.OwnerDraw = True
        Me.MNULCRequestPrint.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.MarakeshSoft
        Me.MNULCRequestPrint.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.PinkFont
        Me.MNULCRequestPrint.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Red
        Me.MNULCRequestPrint.ShowBorderAroundMenuBar = False
        Me.MNULCRequestPrint.ShowHiliteOverSideBar = False
        Me.MNULCRequestPrint.ShowShadowUnderMenuBar = True
        Me.MNULCRequestPrint.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MNULCRequestPrint.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.GradientForHighLite
        Me.MNULCRequestPrint.Text = "LC Request  Print"
        '
        'mnuPlanning
        '
        Me.mnuPlanning.CheckedImageIndex = 0
        Me.mnuPlanning.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuPlanning.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuPlanning.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuPlanning.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuPlanning.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.CheckedWithHorizontalGradientBackground
        Me.mnuPlanning.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuPlanning.FillMenuBarItem = False
        Me.mnuPlanning.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuPlanning.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.DefinedInternally
        Me.mnuPlanning.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
        Me.mnuPlanning.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuPlanning.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuPlanning.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuPlanning.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuPlanning.ImageIndex = 0
        Me.mnuPlanning.Index = 5
        Me.mnuPlanning.MakeCheckedMenuItemIconTransparent = False
        Me.mnuPlanning.MakeTransparentIcon = False
        Me.mnuPlanning.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuPlanning.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuPlanning.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidFill
        Me.mnuPlanning.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuPlanning.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuPlanning.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuPlanning.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTrimPurchase, Me.mnuTrimPurchaseStatus, Me.mnuOtherPurchase})
        Me.mnuPlanning.MenuName = "X"
        Me.mnuPlanning.OwnerDraw = True
        Me.mnuPlanning.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.MarakeshSoft
        Me.mnuPlanning.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.PinkFont
        Me.mnuPlanning.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Red
        Me.mnuPlanning.ShowBorderAroundMenuBar = False
        Me.mnuPlanning.ShowHiliteOverSideBar = False
        Me.mnuPlanning.ShowShadowUnderMenuBar = True
        Me.mnuPlanning.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuPlanning.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.GradientForHighLite
        Me.mnuPlanning.Text = "Purchase"
        '
        'mnuTrimPurchase
        '
        Me.mnuTrimPurchase.CheckedImageIndex = 0
        Me.mnuTrimPurchase.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuTrimPurchase.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuTrimPurchase.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuTrimPurchase.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuTrimPurchase.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.CheckedWithHorizontalGradientBackground
        Me.mnuTrimPurchase.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuTrimPurchase.FillMenuBarItem = False
        Me.mnuTrimPurchase.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuTrimPurchase.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.DefinedInternally
        Me.mnuTrimPurchase.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
        Me.mnuTrimPurchase.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuTrimPurchase.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuTrimPurchase.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuTrimPurchase.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuTrimPurchase.ImageIndex = 0
        Me.mnuTrimPurchase.Index = 0
        Me.mnuTrimPurchase.MakeCheckedMenuItemIconTransparent = False
        Me.mnuTrimPurchase.MakeTransparentIcon = False
        Me.mnuTrimPurchase.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuTrimPurchase.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuTrimPurchase.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidFill
        Me.mnuTrimPurchase.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuTrimPurchase.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuTrimPurchase.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuTrimPurchase.MenuName = "mnuTrimPurchase"
        Me.mnuTrimPurchase.OwnerDraw = True
        Me.mnuTrimPurchase.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.MarakeshSoft
        Me.mnuTrimPurchase.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.PinkFont
        Me.mnuTrimPurchase.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Red
        Me.mnuTrimPurchase.ShowBorderAroundMenuBar = False
        Me.mnuTrimPurchase.ShowHiliteOverSideBar = False
        Me.mnuTrimPurchase.ShowShadowUnderMenuBar = True
        Me.mnuTrimPurchase.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuTrimPurchase.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.GradientForHighLite
        Me.mnuTrimPurchase.Text = "Trim Purchase"
        '
        'mnuTrimPurchaseStatus
        '
        Me.mnuTrimPurchaseStatus.CheckedImageIndex = 0
        Me.mnuTrimPurchaseStatus.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuTrimPurchaseStatus.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuTrimPurchaseStatus.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuTrimPurchaseStatus.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuTrimPurchaseStatus.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.CheckedWithHorizontalGradientBackground
        Me.mnuTrimPurchaseStatus.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuTrimPurchaseStatus.FillMenuBarItem = False
        Me.mnuTrimPurchaseStatus.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuTrimPurchaseStatus.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.DefinedInternally
        Me.mnuTrimPurchaseStatus.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
        Me.mnuTrimPurchaseStatus.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuTrimPurchaseStatus.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuTrimPurchaseStatus.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuTrimPurchaseStatus.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuTrimPurchaseStatus.ImageIndex = 0
        Me.mnuTrimPurchaseStatus.Index = 1
        Me.mnuTrimPurchaseStatus.MakeCheckedMenuItemIconTransparent = False
        Me.mnuTrimPurchaseStatus.MakeTransparentIcon = False
        Me.mnuTrimPurchaseStatus.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuTrimPurchaseStatus.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuTrimPurchaseStatus.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidFill
        Me.mnuTrimPurchaseStatus.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuTrimPurchaseStatus.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuTrimPurchaseStatus.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuTrimPurchaseStatus.MenuName = "mnuTrimPurchaseStatus"
        Me.mnuTrimPurchaseStatus.OwnerDraw = True
        Me.mnuTrimPurchaseStatus.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.MarakeshSoft
        Me.mnuTrimPurchaseStatus.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.PinkFont
        Me.mnuTrimPurchaseStatus.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Red
        Me.mnuTrimPurchaseStatus.ShowBorderAroundMenuBar = False
        Me.mnuTrimPurchaseStatus.ShowHiliteOverSideBar = False
        Me.mnuTrimPurchaseStatus.ShowShadowUnderMenuBar = True
        Me.mnuTrimPurchaseStatus.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuTrimPurchaseStatus.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.GradientForHighLite
        Me.mnuTrimPurchaseStatus.Text = "Trim Purchase Status"
        '
        'mnuOtherPurchase
        '
        Me.mnuOtherPurchase.CheckedImageIndex = 0
        Me.mnuOtherPurchase.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuOtherPurchase.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuOtherPurchase.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuOtherPurchase.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuOtherPurchase.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.CheckedWithHorizontalGradientBackground
        Me.mnuOtherPurchase.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuOtherPurchase.FillMenuBarItem = False
        Me.mnuOtherPurchase.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuOtherPurchase.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.DefinedInternally
        Me.mnuOtherPurchase.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
        Me.mnuOtherPurchase.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuOtherPurchase.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuOtherPurchase.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuOtherPurchase.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuOtherPurchase.ImageIndex = 0
        Me.mnuOtherPurchase.Index = 2
        Me.mnuOtherPurchase.MakeCheckedMenuItemIconTransparent = False
        Me.mnuOtherPurchase.MakeTransparentIcon = False
        Me.mnuOtherPurchase.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuOtherPurchase.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuOtherPurchase.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidFill
        Me.mnuOtherPurchase.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuOtherPurchase.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuOtherPurchase.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuOtherPurchase.MenuName = "X"
        Me.mnuOtherPurchase.OwnerDraw = True
        Me.mnuOtherPurchase.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.MarakeshSoft
        Me.mnuOtherPurchase.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.PinkFont
        Me.mnuOtherPurchase.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.Red
        Me.mnuOtherPurchase.ShowBorderAroundMenuBar = False
        Me.mnuOtherPurchase.ShowHiliteOverSideBar = False
        Me.mnuOtherPurchase.ShowShadowUnderMenuBar = True
        Me.mnuOtherPurchase.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuOtherPurchase.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.GradientForHighLite
        Me.mnuOtherPurchase.Text = "Other Purchase"
        '
        'mnuInventory
        '
        Me.mnuInventory.CheckedImageIndex = 0
        Me.mnuInventory.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuInventory.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuInventory.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuInventory.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuInventory.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.CheckedWithHorizontalGradientBackground
        Me.mnuInventory.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuInventory.FillMenuBarItem = False
        Me.mnuInventory.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuInventory.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.DefinedInternally
        Me.mnuInventory.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
        Me.mnuInventory.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuInventory.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuInventory.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuInventory.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuInventory.ImageIndex = 0
        Me.mnuInventory.Index = 6
        Me.mnuInventory.MakeCheckedMenuItemIconTransparent = False
        Me.mnuInventory.MakeTransparentIcon = False
        Me.mnuInventory.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuInventory.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuInventory.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidFill
        Me.mnuInventory.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuInventory.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu

    End Sub

#End Region

End Class
