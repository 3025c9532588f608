Partial Class frmCutSlips
    Inherits System.Windows.Forms.Form

    Friend WithEvents OFDImage As System.Windows.Forms.OpenFileDialog
End Class
