' Declares, as one part of a form class, a single image list field for holding images.
Imports System
Imports Microsoft.VisualBasic
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports ADODB
Imports Microsoft.Office.Interop
Imports BusinessObjects = Kokarako.ImageMarker.Business
Imports Kokarako.ImageMarker.UIHost
Partial Public Class FrmPreCosting
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Public and WithEvents: Handles clauses can bind its events, and it is Nothing until
    ''' assigned.
    ''' </summary>
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
