' Stand-in for IsstControls.IsstMenu, the owner-drawn menu item of frmMain and the screens: the
' UltimateMenus menu item (ZAKMenuItem.vb beside this file) under the name the designer code uses.
Namespace IsstControls

    Public Class IsstMenu
        Inherits UltimateMenus.ZAKMenuItem
    End Class

End Namespace
