' Adds to the form a public text box whose events the class can handle with Handles clauses.
Partial Public Class frmTrimPurchaseOrder
    Inherits System.Windows.Forms.Form

    Public WithEvents txtExQty As System.Windows.Forms.TextBox
End Class
