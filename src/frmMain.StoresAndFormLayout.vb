Option Strict Off
Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart14()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.mnuBOMTrimIssue.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuBOMTrimIssue.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuBOMTrimIssue.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb((CType(197, Byte)), (CType(194, Byte)), (CType(184, Byte)))
        Me.mnuBOMTrimIssue.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuBOMTrimIssue.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.TickOnly
        Me.mnuBOMTrimIssue.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuBOMTrimIssue.FillMenuBarItem = False
        Me.mnuBOMTrimIssue.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuBOMTrimIssue.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.VS2017
        Me.mnuBOMTrimIssue.HiliteColor = System.Drawing.Color.FromArgb((CType(0, Byte)), (CType(120, Byte)), (CType(215, Byte)))
        Me.mnuBOMTrimIssue.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuBOMTrimIssue.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuBOMTrimIssue.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuBOMTrimIssue.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuBOMTrimIssue.ImageIndex = 0
        Me.mnuBOMTrimIssue.Index = -1
        Me.mnuBOMTrimIssue.MakeCheckedMenuItemIconTransparent = False
        Me.mnuBOMTrimIssue.MakeTransparentIcon = False
        Me.mnuBOMTrimIssue.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuBOMTrimIssue.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuBOMTrimIssue.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Solid
        Me.mnuBOMTrimIssue.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuBOMTrimIssue.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuBOMTrimIssue.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuBOMTrimIssue.MenuName = "X"
        Me.mnuBOMTrimIssue.OwnerDraw = True
        Me.mnuBOMTrimIssue.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.VS2017
        Me.mnuBOMTrimIssue.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.VS2003
        Me.mnuBOMTrimIssue.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.VS2017
        Me.mnuBOMTrimIssue.ShowBorderAroundMenuBar = False
        Me.mnuBOMTrimIssue.ShowHiliteOverSideBar = False
        Me.mnuBOMTrimIssue.ShowShadowUnderMenuBar = True
        Me.mnuBOMTrimIssue.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuBOMTrimIssue.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Normal
        Me.mnuBOMTrimIssue.Text = "Issues"
        Me.mnuBOMTrimRet.CheckedImageIndex = 0
        Me.mnuBOMTrimRet.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuBOMTrimRet.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuBOMTrimRet.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb((CType(197, Byte)), (CType(194, Byte)), (CType(184, Byte)))
        Me.mnuBOMTrimRet.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuBOMTrimRet.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.TickOnly
        Me.mnuBOMTrimRet.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuBOMTrimRet.FillMenuBarItem = False
        Me.mnuBOMTrimRet.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuBOMTrimRet.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.VS2017
        Me.mnuBOMTrimRet.HiliteColor = System.Drawing.Color.FromArgb((CType(0, Byte)), (CType(120, Byte)), (CType(215, Byte)))
        Me.mnuBOMTrimRet.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuBOMTrimRet.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuBOMTrimRet.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuBOMTrimRet.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuBOMTrimRet.ImageIndex = 0
        Me.mnuBOMTrimRet.Index = -1
        Me.mnuBOMTrimRet.MakeCheckedMenuItemIconTransparent = False
        Me.mnuBOMTrimRet.MakeTransparentIcon = False
        Me.mnuBOMTrimRet.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuBOMTrimRet.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuBOMTrimRet.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Solid
        Me.mnuBOMTrimRet.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuBOMTrimRet.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuBOMTrimRet.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuBOMTrimRet.MenuName = "X"
        Me.mnuBOMTrimRet.OwnerDraw = True
        Me.mnuBOMTrimRet.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.VS2017
        Me.mnuBOMTrimRet.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.VS2003
        Me.mnuBOMTrimRet.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.VS2017
        Me.mnuBOMTrimRet.ShowBorderAroundMenuBar = False
        Me.mnuBOMTrimRet.ShowHiliteOverSideBar = False
        Me.mnuBOMTrimRet.ShowShadowUnderMenuBar = True
        Me.mnuBOMTrimRet.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuBOMTrimRet.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Normal
        Me.mnuBOMTrimRet.Text = "Return"
        Me.mnuMDCOUT.CheckedImageIndex = 0
        Me.mnuMDCOUT.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuMDCOUT.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuMDCOUT.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb((CType(197, Byte)), (CType(194, Byte)), (CType(184, Byte)))
        Me.mnuMDCOUT.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuMDCOUT.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.TickOnly
        Me.mnuMDCOUT.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuMDCOUT.FillMenuBarItem = False
        Me.mnuMDCOUT.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuMDCOUT.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.VS2017
        Me.mnuMDCOUT.HiliteColor = System.Drawing.Color.FromArgb((CType(0, Byte)), (CType(120, Byte)), (CType(215, Byte)))
        Me.mnuMDCOUT.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuMDCOUT.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuMDCOUT.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuMDCOUT.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuMDCOUT.ImageIndex = 0
        Me.mnuMDCOUT.Index = -1
        Me.mnuMDCOUT.MakeCheckedMenuItemIconTransparent = False
        Me.mnuMDCOUT.MakeTransparentIcon = False
        Me.mnuMDCOUT.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuMDCOUT.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuMDCOUT.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Solid
        Me.mnuMDCOUT.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuMDCOUT.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuMDCOUT.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuMDCOUT.MenuName = "X"
        Me.mnuMDCOUT.OwnerDraw = True
        Me.mnuMDCOUT.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.VS2017
        Me.mnuMDCOUT.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.VS2003
        Me.mnuMDCOUT.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.VS2017
        Me.mnuMDCOUT.ShowBorderAroundMenuBar = False
        Me.mnuMDCOUT.ShowHiliteOverSideBar = False
        Me.mnuMDCOUT.ShowShadowUnderMenuBar = True
        Me.mnuMDCOUT.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuMDCOUT.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Normal
        Me.mnuMDCOUT.Text = "Machine DC OUT"
        Me.mnuMDCIN.CheckedImageIndex = 0
        Me.mnuMDCIN.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuMDCIN.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuMDCIN.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb((CType(197, Byte)), (CType(194, Byte)), (CType(184, Byte)))
        Me.mnuMDCIN.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuMDCIN.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.TickOnly
        Me.mnuMDCIN.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuMDCIN.FillMenuBarItem = False
        Me.mnuMDCIN.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuMDCIN.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.VS2017
        Me.mnuMDCIN.HiliteColor = System.Drawing.Color.FromArgb((CType(0, Byte)), (CType(120, Byte)), (CType(215, Byte)))
        Me.mnuMDCIN.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuMDCIN.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuMDCIN.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuMDCIN.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuMDCIN.ImageIndex = 0
        Me.mnuMDCIN.Index = -1
        Me.mnuMDCIN.MakeCheckedMenuItemIconTransparent = False
        Me.mnuMDCIN.MakeTransparentIcon = False
        Me.mnuMDCIN.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuMDCIN.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuMDCIN.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Solid
        Me.mnuMDCIN.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuMDCIN.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuMDCIN.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuMDCIN.MenuName = "X"
        Me.mnuMDCIN.OwnerDraw = True
        Me.mnuMDCIN.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.VS2017
        Me.mnuMDCIN.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.VS2003
        Me.mnuMDCIN.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.VS2017
        Me.mnuMDCIN.ShowBorderAroundMenuBar = False
        Me.mnuMDCIN.ShowHiliteOverSideBar = False
        Me.mnuMDCIN.ShowShadowUnderMenuBar = True
        Me.mnuMDCIN.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuMDCIN.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Normal
        Me.mnuMDCIN.Text = "Machine DC IN"
        Me.mnuLotClose.CheckedImageIndex = 0
        Me.mnuLotClose.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuLotClose.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuLotClose.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb((CType(197, Byte)), (CType(194, Byte)), (CType(184, Byte)))
        Me.mnuLotClose.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuLotClose.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.TickOnly
        Me.mnuLotClose.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuLotClose.FillMenuBarItem = False
        Me.mnuLotClose.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuLotClose.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.VS2017
        Me.mnuLotClose.HiliteColor = System.Drawing.Color.FromArgb((CType(0, Byte)), (CType(120, Byte)), (CType(215, Byte)))
        Me.mnuLotClose.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuLotClose.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuLotClose.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuLotClose.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuLotClose.ImageIndex = 0
        Me.mnuLotClose.Index = -1
        Me.mnuLotClose.MakeCheckedMenuItemIconTransparent = False
        Me.mnuLotClose.MakeTransparentIcon = False
        Me.mnuLotClose.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuLotClose.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuLotClose.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Solid
        Me.mnuLotClose.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuLotClose.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuLotClose.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuLotClose.MenuName = "X"
        Me.mnuLotClose.OwnerDraw = True
        Me.mnuLotClose.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.VS2017
        Me.mnuLotClose.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.VS2003
        Me.mnuLotClose.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.VS2017
        Me.mnuLotClose.ShowBorderAroundMenuBar = False
        Me.mnuLotClose.ShowHiliteOverSideBar = False
        Me.mnuLotClose.ShowShadowUnderMenuBar = True
        Me.mnuLotClose.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuLotClose.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Normal
        Me.mnuLotClose.Text = "Lot Closing"
        Me.mnuLotClosingdet.CheckedImageIndex = 0
        Me.mnuLotClosingdet.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuLotClosingdet.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuLotClosingdet.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb((CType(197, Byte)), (CType(194, Byte)), (CType(184, Byte)))
        Me.mnuLotClosingdet.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuLotClosingdet.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.TickOnly
        Me.mnuLotClosingdet.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuLotClosingdet.FillMenuBarItem = False
        Me.mnuLotClosingdet.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuLotClosingdet.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.VS2017
        Me.mnuLotClosingdet.HiliteColor = System.Drawing.Color.FromArgb((CType(0, Byte)), (CType(120, Byte)), (CType(215, Byte)))
        Me.mnuLotClosingdet.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuLotClosingdet.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuLotClosingdet.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuLotClosingdet.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuLotClosingdet.ImageIndex = 0
        Me.mnuLotClosingdet.Index = -1
        Me.mnuLotClosingdet.MakeCheckedMenuItemIconTransparent = False
        Me.mnuLotClosingdet.MakeTransparentIcon = False
        Me.mnuLotClosingdet.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuLotClosingdet.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuLotClosingdet.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Solid
        Me.mnuLotClosingdet.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuLotClosingdet.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuLotClosingdet.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuLotClosingdet.MenuName = "X"
        Me.mnuLotClosingdet.OwnerDraw = True
        Me.mnuLotClosingdet.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.VS2017
        Me.mnuLotClosingdet.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.VS2003
        Me.mnuLotClosingdet.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.VS2017
        Me.mnuLotClosingdet.ShowBorderAroundMenuBar = False
        Me.mnuLotClosingdet.ShowHiliteOverSideBar = False
        Me.mnuLotClosingdet.ShowShadowUnderMenuBar = True
        Me.mnuLotClosingdet.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuLotClosingdet.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Normal
        Me.mnuLotClosingdet.Text = "Lot Closing Details"
        Me.mnuPurTermsLocal.CheckedImageIndex = 0
        Me.mnuPurTermsLocal.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuPurTermsLocal.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuPurTermsLocal.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb((CType(197, Byte)), (CType(194, Byte)), (CType(184, Byte)))
        Me.mnuPurTermsLocal.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuPurTermsLocal.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.TickOnly
        Me.mnuPurTermsLocal.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuPurTermsLocal.FillMenuBarItem = False
        Me.mnuPurTermsLocal.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuPurTermsLocal.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.VS2017
        Me.mnuPurTermsLocal.HiliteColor = System.Drawing.Color.FromArgb((CType(0, Byte)), (CType(120, Byte)), (CType(215, Byte)))
        Me.mnuPurTermsLocal.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuPurTermsLocal.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuPurTermsLocal.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuPurTermsLocal.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuPurTermsLocal.ImageIndex = 0
        Me.mnuPurTermsLocal.Index = -1
        Me.mnuPurTermsLocal.MakeCheckedMenuItemIconTransparent = False
        Me.mnuPurTermsLocal.MakeTransparentIcon = False
        Me.mnuPurTermsLocal.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuPurTermsLocal.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuPurTermsLocal.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Solid
        Me.mnuPurTermsLocal.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuPurTermsLocal.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuPurTermsLocal.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuPurTermsLocal.MenuName = "X"
        Me.mnuPurTermsLocal.OwnerDraw = True
        Me.mnuPurTermsLocal.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.VS2017
        Me.mnuPurTermsLocal.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.VS2003
        Me.mnuPurTermsLocal.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.VS2017
        Me.mnuPurTermsLocal.ShowBorderAroundMenuBar = False
        Me.mnuPurTermsLocal.ShowHiliteOverSideBar = False
        Me.mnuPurTermsLocal.ShowShadowUnderMenuBar = True
        Me.mnuPurTermsLocal.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuPurTermsLocal.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Normal
        Me.mnuPurTermsLocal.Text = ""
        Me.mnuInsCost.CheckedImageIndex = 0
        Me.mnuInsCost.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuInsCost.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuInsCost.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb((CType(197, Byte)), (CType(194, Byte)), (CType(184, Byte)))
        Me.mnuInsCost.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuInsCost.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.TickOnly
        Me.mnuInsCost.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuInsCost.FillMenuBarItem = False
        Me.mnuInsCost.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.mnuInsCost.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.VS2017
        Me.mnuInsCost.HiliteColor = System.Drawing.Color.FromArgb((CType(0, Byte)), (CType(120, Byte)), (CType(215, Byte)))
        Me.mnuInsCost.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuInsCost.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuInsCost.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuInsCost.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuInsCost.ImageIndex = 0
        Me.mnuInsCost.Index = -1
        Me.mnuInsCost.MakeCheckedMenuItemIconTransparent = False
        Me.mnuInsCost.MakeTransparentIcon = False
        Me.mnuInsCost.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuInsCost.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuInsCost.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.Solid
        Me.mnuInsCost.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuInsCost.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuInsCost.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuInsCost.MenuName = "X"
        Me.mnuInsCost.OwnerDraw = True
        Me.mnuInsCost.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.VS2017
        Me.mnuInsCost.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.VS2003
        Me.mnuInsCost.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.VS2017
        Me.mnuInsCost.ShowBorderAroundMenuBar = False
        Me.mnuInsCost.ShowHiliteOverSideBar = False
        Me.mnuInsCost.ShowShadowUnderMenuBar = True
        Me.mnuInsCost.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuInsCost.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Normal
        Me.mnuInsCost.Text = ""
        Me.imgIcon.ImageStream = CType(resources.GetObject("imgIcon.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgIcon.TransparentColor = System.Drawing.Color.Transparent
        Me.imgIcon.Images.SetKeyName(0, "orangeaddbt.png")
        Me.imgIcon.Images.SetKeyName(1, "orgedit2.png")
        Me.imgIcon.Images.SetKeyName(2, "orangedel-button.png")
        Me.imgIcon.Images.SetKeyName(3, "orangesave.png")
        Me.imgIcon.Images.SetKeyName(4, "orangedel.png")
        Me.imgIcon.Images.SetKeyName(5, "close.png")
        Me.imgIcon.Images.SetKeyName(6, "orangesearch1.png")
        Me.imgIcon.Images.SetKeyName(7, "")
        Me.imgIcon.Images.SetKeyName(8, "")
        Me.imgIcon.Images.SetKeyName(9, "orangeprintbt.png")
        Me.imgIcon.Images.SetKeyName(10, "")
        Me.imgIcon.Images.SetKeyName(11, "")
        Me.imgIcon.Images.SetKeyName(12, "")
        Me.imgIcon.Images.SetKeyName(13, "")
        Me.imgIcon.Images.SetKeyName(14, "")
        Me.imgIcon.Images.SetKeyName(15, "")
        Me.imgIcon.Images.SetKeyName(16, "")
        Me.imgHelp.ImageStream = CType(resources.GetObject("imgHelp.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgHelp.TransparentColor = System.Drawing.Color.Transparent
        Me.imgHelp.Images.SetKeyName(0, "")
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.Blue_Grad_with_Name_copy
        Me.ClientSize = New System.Drawing.Size(925, 0)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Menu = Me.MainMnu
        Me.Name = "frmMain"
        Me.Text = "TARGET"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
