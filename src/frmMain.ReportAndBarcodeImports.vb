#Region "Imports"
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Reporting.WinForms
Imports System.Web.Services
Imports zxing
Imports zxing.qrcode
Imports zxing.aztec
Imports zxing.datamatrix
Imports zxing.oned
Imports zxing.common
Imports zxing.client
Imports zxing.pdf417
Imports IsstNumberintoWords

#End Region


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


End Class
