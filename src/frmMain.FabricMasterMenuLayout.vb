Option Strict Off
Option Explicit On
Imports System.Security.Cryptography.CryptoStream
Imports System.Security.Cryptography
Imports System.Web.Mail
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Collections.Generic
Imports OutLook = Microsoft.Office.Interop.Outlook
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
		'
		'mnuCountryMst
		'
		Me.mnuCountryMst.ImageIndex = 0
		Me.mnuCountryMst.Index = 11
		Me.mnuCountryMst.MakeCheckedMenuItemIconTransparent = False
		Me.mnuCountryMst.MakeTransparentIcon = False
		Me.mnuCountryMst.MenuBarItemBorderColor = System.Drawing.Color.Black
		Me.mnuCountryMst.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
		Me.mnuCountryMst.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillMenuBarItemWithGradient
		Me.mnuCountryMst.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
		Me.mnuCountryMst.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
		Me.mnuCountryMst.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
		Me.mnuCountryMst.MenuName = "X"
		Me.mnuCountryMst.OwnerDraw = True
		Me.mnuCountryMst.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Office2003LunaBlueGrHiLt
		Me.mnuCountryMst.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.VictorianRose
		Me.mnuCountryMst.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.SystemColors_Control
		Me.mnuCountryMst.ShowBorderAroundMenuBar = False
		Me.mnuCountryMst.ShowHiliteOverSideBar = False
		Me.mnuCountryMst.ShowShadowUnderMenuBar = True
		Me.mnuCountryMst.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.mnuCountryMst.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.DrawSideBar_With3DEffect
		Me.mnuCountryMst.Text = "&Country "
		'
		'mnuStylish
		'
		Me.mnuStylish.CheckedImageIndex = 0
		Me.mnuStylish.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
		Me.mnuStylish.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
		Me.mnuStylish.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
		Me.mnuStylish.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
		Me.mnuStylish.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.FillColorAndBorder
		Me.mnuStylish.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
		Me.mnuStylish.FillMenuBarItem = False
		Me.mnuStylish.HighLightForeColor = System.Drawing.SystemColors.HighlightText
		Me.mnuStylish.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.FillHighlightWithSolidColor
		Me.mnuStylish.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
		Me.mnuStylish.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
		Me.mnuStylish.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
		Me.mnuStylish.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.mnuStylish.IconShadowColor = System.Drawing.Color.Gray
		Me.mnuStylish.ImageIndex = 0
		Me.mnuStylish.Index = 12
		Me.mnuStylish.MakeCheckedMenuItemIconTransparent = False
		Me.mnuStylish.MakeTransparentIcon = False
		Me.mnuStylish.MenuBarItemBorderColor = System.Drawing.Color.Black
		Me.mnuStylish.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
		Me.mnuStylish.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillMenuBarItemWithGradient
		Me.mnuStylish.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
		Me.mnuStylish.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
		Me.mnuStylish.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
		Me.mnuStylish.MenuName = "X"
		Me.mnuStylish.OwnerDraw = True
		Me.mnuStylish.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Office2003LunaBlueGrHiLt
		Me.mnuStylish.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.VictorianRose
		Me.mnuStylish.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.SystemColors_Control
		Me.mnuStylish.ShowBorderAroundMenuBar = False
		Me.mnuStylish.ShowHiliteOverSideBar = False
		Me.mnuStylish.ShowShadowUnderMenuBar = True
		Me.mnuStylish.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.mnuStylish.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.DrawSideBar_With3DEffect
		Me.mnuStylish.Text = "Stylish Master"
		'
		'mnuSeasonMst
		'
		Me.mnuSeasonMst.CheckedImageIndex = 0
		Me.mnuSeasonMst.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
		Me.mnuSeasonMst.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
		Me.mnuSeasonMst.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
		Me.mnuSeasonMst.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
		Me.mnuSeasonMst.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.FillColorAndBorder
		Me.mnuSeasonMst.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
		Me.mnuSeasonMst.FillMenuBarItem = False
		Me.mnuSeasonMst.HighLightForeColor = System.Drawing.SystemColors.HighlightText
		Me.mnuSeasonMst.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.FillHighlightWithSolidColor
		Me.mnuSeasonMst.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
		Me.mnuSeasonMst.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
		Me.mnuSeasonMst.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
		Me.mnuSeasonMst.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.mnuSeasonMst.IconShadowColor = System.Drawing.Color.Gray
		Me.mnuSeasonMst.ImageIndex = 0
		Me.mnuSeasonMst.Index = 13
		Me.mnuSeasonMst.MakeCheckedMenuItemIconTransparent = False
		Me.mnuSeasonMst.MakeTransparentIcon = False
		Me.mnuSeasonMst.MenuBarItemBorderColor = System.Drawing.Color.Black
		Me.mnuSeasonMst.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
		Me.mnuSeasonMst.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillMenuBarItemWithGradient
		Me.mnuSeasonMst.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
		Me.mnuSeasonMst.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
		Me.mnuSeasonMst.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
		Me.mnuSeasonMst.MenuName = "X"
		Me.mnuSeasonMst.OwnerDraw = True
		Me.mnuSeasonMst.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Office2003LunaBlueGrHiLt
		Me.mnuSeasonMst.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.VictorianRose
		Me.mnuSeasonMst.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.SystemColors_Control
		Me.mnuSeasonMst.ShowBorderAroundMenuBar = False
		Me.mnuSeasonMst.ShowHiliteOverSideBar = False
		Me.mnuSeasonMst.ShowShadowUnderMenuBar = True
		Me.mnuSeasonMst.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.mnuSeasonMst.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.DrawSideBar_With3DEffect
		Me.mnuSeasonMst.Text = "&Season "
		'
		'mnuTrackMstlst
		'
		Me.mnuTrackMstlst.CheckedImageIndex = 0
		Me.mnuTrackMstlst.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
		Me.mnuTrackMstlst.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
		Me.mnuTrackMstlst.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
		Me.mnuTrackMstlst.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
		Me.mnuTrackMstlst.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.FillColorAndBorder
		Me.mnuTrackMstlst.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
		Me.mnuTrackMstlst.FillMenuBarItem = False
		Me.mnuTrackMstlst.HighLightForeColor = System.Drawing.SystemColors.HighlightText
		Me.mnuTrackMstlst.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.FillHighlightWithSolidColor
		Me.mnuTrackMstlst.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
		Me.mnuTrackMstlst.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
		Me.mnuTrackMstlst.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
		Me.mnuTrackMstlst.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.mnuTrackMstlst.IconShadowColor = System.Drawing.Color.Gray
		Me.mnuTrackMstlst.ImageIndex = 0
		Me.mnuTrackMstlst.Index = 14
		Me.mnuTrackMstlst.MakeCheckedMenuItemIconTransparent = False
		Me.mnuTrackMstlst.MakeTransparentIcon = False
		Me.mnuTrackMstlst.MenuBarItemBorderColor = System.Drawing.Color.Black
		Me.mnuTrackMstlst.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
		Me.mnuTrackMstlst.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillMenuBarItemWithGradient
		Me.mnuTrackMstlst.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
		Me.mnuTrackMstlst.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
		Me.mnuTrackMstlst.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
		Me.mnuTrackMstlst.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuTrackMst, Me.Mnutatemp})
		Me.mnuTrackMstlst.MenuName = "X"
		Me.mnuTrackMstlst.OwnerDraw = True
		Me.mnuTrackMstlst.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Office2003LunaBlueGrHiLt
		Me.mnuTrackMstlst.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.VictorianRose
		Me.mnuTrackMstlst.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.SystemColors_Control
		Me.mnuTrackMstlst.ShowBorderAroundMenuBar = False
		Me.mnuTrackMstlst.ShowHiliteOverSideBar = False
		Me.mnuTrackMstlst.ShowShadowUnderMenuBar = True
		Me.mnuTrackMstlst.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.mnuTrackMstlst.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.DrawSideBar_With3DEffect
		Me.mnuTrackMstlst.Text = "&Task Masters"
		'
		'MnuTrackMst
		'
		Me.MnuTrackMst.CheckedImageIndex = 0
		Me.MnuTrackMst.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
		Me.MnuTrackMst.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
		Me.MnuTrackMst.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
		Me.MnuTrackMst.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
		Me.MnuTrackMst.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.FillColorAndBorder
		Me.MnuTrackMst.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
		Me.MnuTrackMst.FillMenuBarItem = False
		Me.MnuTrackMst.HighLightForeColor = System.Drawing.SystemColors.HighlightText
		Me.MnuTrackMst.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.FillHighlightWithSolidColor
		Me.MnuTrackMst.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
		Me.MnuTrackMst.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
		Me.MnuTrackMst.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
		Me.MnuTrackMst.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.MnuTrackMst.IconShadowColor = System.Drawing.Color.Gray
		Me.MnuTrackMst.ImageIndex = 0
		Me.MnuTrackMst.Index = 0
		Me.MnuTrackMst.MakeCheckedMenuItemIconTransparent = False
		Me.MnuTrackMst.MakeTransparentIcon = False
		Me.MnuTrackMst.MenuBarItemBorderColor = System.Drawing.Color.Black
		Me.MnuTrackMst.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
		Me.MnuTrackMst.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillMenuBarItemWithGradient
		Me.MnuTrackMst.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
		Me.MnuTrackMst.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
		Me.MnuTrackMst.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
		Me.MnuTrackMst.MenuName = "X"
		Me.MnuTrackMst.OwnerDraw = True
		Me.MnuTrackMst.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Office2003LunaBlueGrHiLt
		Me.MnuTrackMst.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.VictorianRose
		Me.MnuTrackMst.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.SystemColors_Control
		Me.MnuTrackMst.ShowBorderAroundMenuBar = False
		Me.MnuTrackMst.ShowHiliteOverSideBar = False
		Me.MnuTrackMst.ShowShadowUnderMenuBar = True
		Me.MnuTrackMst.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.MnuTrackMst.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.DrawSideBar_With3DEffect
		Me.MnuTrackMst.Text = "Task Master"
		'
		'Mnutatemp
		'
		Me.Mnutatemp.CheckedImageIndex = 0
		Me.Mnutatemp.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
		Me.Mnutatemp.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
		Me.Mnutatemp.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
		Me.Mnutatemp.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
		Me.Mnutatemp.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.FillColorAndBorder
		Me.Mnutatemp.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
		Me.Mnutatemp.FillMenuBarItem = False
		Me.Mnutatemp.HighLightForeColor = System.Drawing.SystemColors.HighlightText
		Me.Mnutatemp.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.FillHighlightWithSolidColor
		Me.Mnutatemp.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
		Me.Mnutatemp.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
		Me.Mnutatemp.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
		Me.Mnutatemp.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.Mnutatemp.IconShadowColor = System.Drawing.Color.Gray
		Me.Mnutatemp.ImageIndex = 0
		Me.Mnutatemp.Index = 1
		Me.Mnutatemp.MakeCheckedMenuItemIconTransparent = False
		Me.Mnutatemp.MakeTransparentIcon = False
		Me.Mnutatemp.MenuBarItemBorderColor = System.Drawing.Color.Black
		Me.Mnutatemp.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
		Me.Mnutatemp.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillMenuBarItemWithGradient
		Me.Mnutatemp.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
		Me.Mnutatemp.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
		Me.Mnutatemp.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
		Me.Mnutatemp.MenuName = "X"
		Me.Mnutatemp.OwnerDraw = True
		Me.Mnutatemp.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Office2003LunaBlueGrHiLt
		Me.Mnutatemp.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.VictorianRose
		Me.Mnutatemp.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.SystemColors_Control
		Me.Mnutatemp.ShowBorderAroundMenuBar = False
		Me.Mnutatemp.ShowHiliteOverSideBar = False
		Me.Mnutatemp.ShowShadowUnderMenuBar = True
		Me.Mnutatemp.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.Mnutatemp.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.DrawSideBar_With3DEffect
		Me.Mnutatemp.Text = "T&A Templates"
		'
		'mnuMstSep3
		'
		Me.mnuMstSep3.CheckedImageIndex = 0
		Me.mnuMstSep3.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
		Me.mnuMstSep3.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
		Me.mnuMstSep3.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
		Me.mnuMstSep3.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
		Me.mnuMstSep3.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.FillColorAndBorder
		Me.mnuMstSep3.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
		Me.mnuMstSep3.FillMenuBarItem = False
		Me.mnuMstSep3.HighLightForeColor = System.Drawing.SystemColors.HighlightText
		Me.mnuMstSep3.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.FillHighlightWithSolidColor
		Me.mnuMstSep3.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
		Me.mnuMstSep3.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
		Me.mnuMstSep3.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
		Me.mnuMstSep3.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.mnuMstSep3.IconShadowColor = System.Drawing.Color.Gray
		Me.mnuMstSep3.ImageIndex = 0
		Me.mnuMstSep3.Index = 15
		Me.mnuMstSep3.MakeCheckedMenuItemIconTransparent = False
		Me.mnuMstSep3.MakeTransparentIcon = False
		Me.mnuMstSep3.MenuBarItemBorderColor = System.Drawing.Color.Black
		Me.mnuMstSep3.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
		Me.mnuMstSep3.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillMenuBarItemWithGradient
		Me.mnuMstSep3.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
		Me.mnuMstSep3.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
		Me.mnuMstSep3.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
		Me.mnuMstSep3.MenuName = "X"
		Me.mnuMstSep3.OwnerDraw = True
		Me.mnuMstSep3.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Office2003LunaBlueGrHiLt
		Me.mnuMstSep3.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.VictorianRose
		Me.mnuMstSep3.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.SystemColors_Control
		Me.mnuMstSep3.ShowBorderAroundMenuBar = False
		Me.mnuMstSep3.ShowHiliteOverSideBar = False
		Me.mnuMstSep3.ShowShadowUnderMenuBar = True
		Me.mnuMstSep3.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.mnuMstSep3.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.DrawSideBar_With3DEffect
		Me.mnuMstSep3.Text = "-"
		'
		'mnuContent
		'
		Me.mnuContent.CheckedImageIndex = 0
		Me.mnuContent.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
		Me.mnuContent.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
		Me.mnuContent.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
		Me.mnuContent.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
		Me.mnuContent.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.FillColorAndBorder
		Me.mnuContent.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
		Me.mnuContent.FillMenuBarItem = False
		Me.mnuContent.HighLightForeColor = System.Drawing.SystemColors.HighlightText
		Me.mnuContent.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.FillHighlightWithSolidColor
		Me.mnuContent.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
		Me.mnuContent.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
		Me.mnuContent.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
		Me.mnuContent.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.mnuContent.IconShadowColor = System.Drawing.Color.Gray
		Me.mnuContent.ImageIndex = 0
		Me.mnuContent.Index = 16
		Me.mnuContent.MakeCheckedMenuItemIconTransparent = False
		Me.mnuContent.MakeTransparentIcon = False
		Me.mnuContent.MenuBarItemBorderColor = System.Drawing.Color.Black
		Me.mnuContent.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
		Me.mnuContent.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillMenuBarItemWithGradient
		Me.mnuContent.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
		Me.mnuContent.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
		Me.mnuContent.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
		Me.mnuContent.MenuName = "X"
		Me.mnuContent.OwnerDraw = True
		Me.mnuContent.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Office2003LunaBlueGrHiLt
		Me.mnuContent.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.VictorianRose
		Me.mnuContent.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.SystemColors_Control
		Me.mnuContent.ShowBorderAroundMenuBar = False
		Me.mnuContent.ShowHiliteOverSideBar = False
		Me.mnuContent.ShowShadowUnderMenuBar = True
		Me.mnuContent.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.mnuContent.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.DrawSideBar_With3DEffect
		Me.mnuContent.Text = "&Composition Master"
		'
		'mnuSizeMst
		'
		Me.mnuSizeMst.CheckedImageIndex = 0
		Me.mnuSizeMst.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
		Me.mnuSizeMst.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
		Me.mnuSizeMst.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
		Me.mnuSizeMst.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
		Me.mnuSizeMst.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.FillColorAndBorder
		Me.mnuSizeMst.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
		Me.mnuSizeMst.FillMenuBarItem = False
		Me.mnuSizeMst.HighLightForeColor = System.Drawing.SystemColors.HighlightText
		Me.mnuSizeMst.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.FillHighlightWithSolidColor
		Me.mnuSizeMst.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
		Me.mnuSizeMst.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
		Me.mnuSizeMst.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
		Me.mnuSizeMst.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.mnuSizeMst.IconShadowColor = System.Drawing.Color.Gray
		Me.mnuSizeMst.ImageIndex = 0
		Me.mnuSizeMst.Index = 17
		Me.mnuSizeMst.MakeCheckedMenuItemIconTransparent = False
		Me.mnuSizeMst.MakeTransparentIcon = False
		Me.mnuSizeMst.MenuBarItemBorderColor = System.Drawing.Color.Black
		Me.mnuSizeMst.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
		Me.mnuSizeMst.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillMenuBarItemWithGradient
		Me.mnuSizeMst.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
		Me.mnuSizeMst.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
		Me.mnuSizeMst.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
		Me.mnuSizeMst.MenuName = "X"
		Me.mnuSizeMst.OwnerDraw = True
		Me.mnuSizeMst.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Office2003LunaBlueGrHiLt
		Me.mnuSizeMst.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.VictorianRose
		Me.mnuSizeMst.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.SystemColors_Control
		Me.mnuSizeMst.ShowBorderAroundMenuBar = False
		Me.mnuSizeMst.ShowHiliteOverSideBar = False
		Me.mnuSizeMst.ShowShadowUnderMenuBar = True
		Me.mnuSizeMst.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.mnuSizeMst.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.DrawSideBar_With3DEffect
		Me.mnuSizeMst.Text = "Size "
		'
		'mnuFabric
		'
		Me.mnuFabric.CheckedImageIndex = 0
		Me.mnuFabric.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
		Me.mnuFabric.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
		Me.mnuFabric.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
		Me.mnuFabric.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
		Me.mnuFabric.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.FillColorAndBorder
		Me.mnuFabric.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
		Me.mnuFabric.FillMenuBarItem = False
		Me.mnuFabric.HighLightForeColor = System.Drawing.SystemColors.HighlightText
		Me.mnuFabric.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.FillHighlightWithSolidColor
		Me.mnuFabric.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
		Me.mnuFabric.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
		Me.mnuFabric.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
		Me.mnuFabric.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.mnuFabric.IconShadowColor = System.Drawing.Color.Gray
		Me.mnuFabric.ImageIndex = 0
		Me.mnuFabric.Index = 18
		Me.mnuFabric.MakeCheckedMenuItemIconTransparent = False
		Me.mnuFabric.MakeTransparentIcon = False
		Me.mnuFabric.MenuBarItemBorderColor = System.Drawing.Color.Black
		Me.mnuFabric.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
		Me.mnuFabric.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillMenuBarItemWithGradient
		Me.mnuFabric.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
		Me.mnuFabric.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
		Me.mnuFabric.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
		Me.mnuFabric.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFabType, Me.mnuFabricDet})
		Me.mnuFabric.MenuName = "X"
		Me.mnuFabric.OwnerDraw = True
		Me.mnuFabric.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Office2003LunaBlueGrHiLt
		Me.mnuFabric.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.VictorianRose
		Me.mnuFabric.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.SystemColors_Control
		Me.mnuFabric.ShowBorderAroundMenuBar = False
		Me.mnuFabric.ShowHiliteOverSideBar = False
		Me.mnuFabric.ShowShadowUnderMenuBar = True
		Me.mnuFabric.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.mnuFabric.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.DrawSideBar_With3DEffect
		Me.mnuFabric.Text = "Fabric"
		'
		'mnuFabType
		'
		Me.mnuFabType.CheckedImageIndex = 0
		Me.mnuFabType.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
		Me.mnuFabType.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
		Me.mnuFabType.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
		Me.mnuFabType.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
		Me.mnuFabType.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.FillColorAndBorder
		Me.mnuFabType.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
		Me.mnuFabType.FillMenuBarItem = False
		Me.mnuFabType.HighLightForeColor = System.Drawing.SystemColors.HighlightText
		Me.mnuFabType.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.FillHighlightWithSolidColor
		Me.mnuFabType.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
		Me.mnuFabType.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
		Me.mnuFabType.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
		Me.mnuFabType.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.mnuFabType.IconShadowColor = System.Drawing.Color.Gray
		Me.mnuFabType.ImageIndex = 0
		Me.mnuFabType.Index = 0
		Me.mnuFabType.MakeCheckedMenuItemIconTransparent = False
		Me.mnuFabType.MakeTransparentIcon = False
		Me.mnuFabType.MenuBarItemBorderColor = System.Drawing.Color.Black
		Me.mnuFabType.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
		Me.mnuFabType.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillMenuBarItemWithGradient
		Me.mnuFabType.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
		Me.mnuFabType.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
		Me.mnuFabType.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
		Me.mnuFabType.MenuName = "X"
		Me.mnuFabType.OwnerDraw = True
		Me.mnuFabType.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Office2003LunaBlueGrHiLt
		Me.mnuFabType.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.VictorianRose
		Me.mnuFabType.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.SystemColors_Control
		Me.mnuFabType.ShowBorderAroundMenuBar = False
		Me.mnuFabType.ShowHiliteOverSideBar = False
		Me.mnuFabType.ShowShadowUnderMenuBar = True
		Me.mnuFabType.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.mnuFabType.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.DrawSideBar_With3DEffect
		Me.mnuFabType.Text = "Fabric"
		'
		'mnuFabricDet
		'
		Me.mnuFabricDet.CheckedImageIndex = 0
		Me.mnuFabricDet.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
		Me.mnuFabricDet.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
		Me.mnuFabricDet.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
		Me.mnuFabricDet.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
		Me.mnuFabricDet.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.FillColorAndBorder
		Me.mnuFabricDet.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
		Me.mnuFabricDet.FillMenuBarItem = False
		Me.mnuFabricDet.HighLightForeColor = System.Drawing.SystemColors.HighlightText
		Me.mnuFabricDet.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.FillHighlightWithSolidColor
		Me.mnuFabricDet.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
		Me.mnuFabricDet.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
		Me.mnuFabricDet.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
		Me.mnuFabricDet.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.mnuFabricDet.IconShadowColor = System.Drawing.Color.Gray
		Me.mnuFabricDet.ImageIndex = 0
		Me.mnuFabricDet.Index = 1
		Me.mnuFabricDet.MakeCheckedMenuItemIconTransparent = False
		Me.mnuFabricDet.MakeTransparentIcon = False
		Me.mnuFabricDet.MenuBarItemBorderColor = System.Drawing.Color.Black
		Me.mnuFabricDet.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
		Me.mnuFabricDet.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillMenuBarItemWithGradient
		Me.mnuFabricDet.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
		Me.mnuFabricDet.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
		Me.mnuFabricDet.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
		Me.mnuFabricDet.MenuName = "X"
		Me.mnuFabricDet.OwnerDraw = True
		Me.mnuFabricDet.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Office2003LunaBlueGrHiLt
		Me.mnuFabricDet.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.VictorianRose
		Me.mnuFabricDet.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.SystemColors_Control
		Me.mnuFabricDet.ShowBorderAroundMenuBar = False
		Me.mnuFabricDet.ShowHiliteOverSideBar = False
		Me.mnuFabricDet.ShowShadowUnderMenuBar = True
		Me.mnuFabricDet.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.mnuFabricDet.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.DrawSideBar_With3DEffect
		Me.mnuFabricDet.Text = "&Fabric Details"
		'
		'mnuTrims
		'
		Me.mnuTrims.CheckedImageIndex = 0
		Me.mnuTrims.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
		Me.mnuTrims.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
		Me.mnuTrims.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
		Me.mnuTrims.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
		Me.mnuTrims.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.FillColorAndBorder
		Me.mnuTrims.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
		Me.mnuTrims.FillMenuBarItem = False
		Me.mnuTrims.HighLightForeColor = System.Drawing.SystemColors.HighlightText
		Me.mnuTrims.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.FillHighlightWithSolidColor
		Me.mnuTrims.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
		Me.mnuTrims.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
		Me.mnuTrims.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
		Me.mnuTrims.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.mnuTrims.IconShadowColor = System.Drawing.Color.Gray
		Me.mnuTrims.ImageIndex = 0
		Me.mnuTrims.Index = 19
		Me.mnuTrims.MakeCheckedMenuItemIconTransparent = False
		Me.mnuTrims.MakeTransparentIcon = False
		Me.mnuTrims.MenuBarItemBorderColor = System.Drawing.Color.Black
		Me.mnuTrims.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
		Me.mnuTrims.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillMenuBarItemWithGradient
		Me.mnuTrims.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
		Me.mnuTrims.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
		Me.mnuTrims.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
		Me.mnuTrims.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTrimDtl, Me.MenuItemBasicTrimTemplate, Me.MenuItemCat})
		Me.mnuTrims.MenuName = "X"
		Me.mnuTrims.OwnerDraw = True
		Me.mnuTrims.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Office2003LunaBlueGrHiLt
		Me.mnuTrims.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.VictorianRose
		Me.mnuTrims.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.SystemColors_Control
		Me.mnuTrims.ShowBorderAroundMenuBar = False
		Me.mnuTrims.ShowHiliteOverSideBar = False
		Me.mnuTrims.ShowShadowUnderMenuBar = True
		Me.mnuTrims.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.mnuTrims.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.DrawSideBar_With3DEffect
		Me.mnuTrims.Text = "Trims"
		'
		'mnuTrimDtl
		'
		Me.mnuTrimDtl.CheckedImageIndex = 0
		Me.mnuTrimDtl.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
		Me.mnuTrimDtl.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
		Me.mnuTrimDtl.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
		Me.mnuTrimDtl.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
		Me.mnuTrimDtl.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.FillColorAndBorder
		Me.mnuTrimDtl.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
		Me.mnuTrimDtl.FillMenuBarItem = False
		Me.mnuTrimDtl.HighLightForeColor = System.Drawing.SystemColors.HighlightText
		Me.mnuTrimDtl.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.FillHighlightWithSolidColor
		Me.mnuTrimDtl.HiliteColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(120, Byte), CType(215, Byte))
		Me.mnuTrimDtl.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
		Me.mnuTrimDtl.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
		Me.mnuTrimDtl.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.mnuTrimDtl.IconShadowColor = System.Drawing.Color.Gray
		Me.mnuTrimDtl.ImageIndex = 0
		Me.mnuTrimDtl.Index = 0
		Me.mnuTrimDtl.MakeCheckedMenuItemIconTransparent = False
		Me.mnuTrimDtl.MakeTransparentIcon = False
		Me.mnuTrimDtl.MenuBarItemBorderColor = System.Drawing.Color.Black
		Me.mnuTrimDtl.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
		Me.mnuTrimDtl.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillMenuBarItemWithGradient
		Me.mnuTrimDtl.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
		Me.mnuTrimDtl.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
	End Sub
#End Region
End Class
