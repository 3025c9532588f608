' Stand-in for the UltimateMenus library: ZAKMenuItem, the owner-drawn menu item, with the enums
' that the designer code sets. It keeps every drawing property it is given; the menu itself is a
' plain Windows Forms MenuItem, so it opens, shows its text and clicks like any menu.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace UltimateMenus

    Public Class ZAKMenuItem
        Inherits MenuItem

        Public Enum CheckedMenuStyles
            TickOnly
            XP
            XPStyle
            XPFlat
            XPStyleCheckBox
            FillColorAndBorder
            PaintInMenuBarColour
            ThreeDcard
            UnCheckedAndEmbossed
            CheckedWithHorizontalGradientBackground
        End Enum

        Public Enum HighLightColorDrawStyle
            Standard
            Window
            WindowsStandardColour
            FillHighlightWithSolidColor
            DefinedInternally
            PreDefinedColors
            PreDefinedHighLightColor
            PredefinedColor
            Office2007
            VS2017
        End Enum

        Public Enum MenuBarFillStyles
            Solid
            SolidColor
            SolidFill
            Color_Fill
            FillwithMenuColor
            Flat
            Gradient
            FillMenuBarItemWithGradient
            Vertical
        End Enum

        Public Enum PreDefinedGrHighLightColors
            NoGradient
            Classic
            GradientColor1
            GrHiLite_Blue_Maroon
            GrossBlue
            PinkFont
            RoyalBlue
            VictorianRose
            VS2003
            _Mouse
        End Enum

        Public Enum PreDefinedHighLightColors
            NoHighLight
            OfficeXP
            Blue
            RoyalBlue
            External
            MarakeshSoft
            Mouse
            Office2003LunaBlueGrHiLt
            VioletLavender
            VS2017
        End Enum

        Public Enum PreDefinedSideBarGradientColors
            NotSet
            _Default
            BlueToPink
            LightYellowBrown
            Office2003
            Red
            SystemColors_Control
            VioletLavender
            Violet_LightBlue_GradientColors
            VS2017
        End Enum

        Public Enum SideBarDrawStyle
            NoSideBar
            Normal
            LikeSystemProperties
            Circular3DEffect
            Color_Fill
            DrawSideBar_With3DEffect
            GradientForHighLite
            SmoothHorizontal
            Standard2
            UseCombinedSideBarColour
        End Enum

        Private mOwnerDraw As Boolean

        ' Kept as set; the item is drawn by the system menu, so the base item stays plain.
        Public Shadows Property OwnerDraw() As Boolean
            Get
                Return mOwnerDraw
            End Get
            Set(ByVal value As Boolean)
                mOwnerDraw = value
            End Set
        End Property

        Public Property MenuName As String
        Public Property ImageIndex As Integer
        Public Property CheckedImageIndex As Integer
        Public Property BackColor As Color = SystemColors.Menu
        Public Property ForeColor As Color = SystemColors.MenuText
        Public Property Font As Font
        Public Property IconShadowColor As Color
        Public Property MakeTransparentIcon As Boolean
        Public Property MakeCheckedMenuItemIconTransparent As Boolean
        Public Property CheckedMenuItemStyle As CheckedMenuStyles
        Public Property CheckedMenuItemBackColor As Color
        Public Property CheckedMenuItemBorderColor As Color
        Public Property CheckedMenuItemDisabledBackColor As Color
        Public Property CheckedMenuItemIconShadowColor As Color
        Public Property CheckedMenuItemTickMarkColor As Color
        Public Property HighLightScheme As HighLightColorDrawStyle
        Public Property HighLightForeColor As Color
        Public Property HiliteColor As Color
        Public Property HiliteGradientColor1 As Color
        Public Property HiliteGradientColor2 As Color
        Public Property HiLiteGradientStyle As LinearGradientMode
        Public Property PreDefinedHiLiteColors As PreDefinedHighLightColors
        Public Property PreDefinedHiLiteGradientColors As PreDefinedGrHighLightColors
        Public Property FillMenuBarItem As Boolean
        Public Property MenuBarItemFillingStyle As MenuBarFillStyles
        Public Property MenuBarItemFillColor As Color
        Public Property MenuBarItemBorderColor As Color
        Public Property MenuBarItemGradientColor1 As Color
        Public Property MenuBarItemGradientColor2 As Color
        Public Property MenuBarItemGradientStyle As LinearGradientMode
        Public Property ShowBorderAroundMenuBar As Boolean
        Public Property ShowShadowUnderMenuBar As Boolean
        Public Property ShowHiliteOverSideBar As Boolean
        Public Property SideBarStyle As SideBarDrawStyle
        Public Property SideBarGradientStyle As LinearGradientMode
        Public Property PreDefinedSideBarGradientColour As PreDefinedSideBarGradientColors

        ' While a child window is maximized, Mono shows a merged copy of the main menu made with
        ' CloneMenu, and a click on the copy reaches the handler with the copy as sender. The
        ' copy keeps the Tag (the user's rights that the handlers read from sender.TAG).
        Public Overrides Function CloneMenu() As MenuItem
            Dim copy As New ZAKMenuItem()
            copy.CloneMenu(Me)
            copy.Tag = Tag
            Return copy
        End Function

    End Class

End Namespace
