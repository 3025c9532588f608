' Windows Forms form that keeps a component container and exposes one control through the public
' field Acc.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Private components As System.ComponentModel.IContainer

    Public Acc As System.Windows.Forms.Control
End Class
