' Declares form-wide fields shared by the form's other partial files, builds the designer controls
' on construction, and frees the designer component container on dispose.
#Region "Imports"
Imports System.Drawing.Imaging
Imports ADODB
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.IO.File
Imports System.Drawing.Drawing2D

#End Region

Partial Public Class frmBuyerOrder

    Inherits System.Windows.Forms.Form
#Region "Global Variable Declarations"

    'Declaration for Help
    Dim HelpColor As Color = Color.FromArgb(247, 254, 214)

    ''' <summary>
    ''' Both tables exist, empty, as soon as the form is created, so they start out non-Nothing.
    ''' </summary>
    Dim gblDs As New DataTable
    Dim DestDt As New DataTable
    Dim BoolCostRate As Boolean = False 'usd to eur conversion 
    Dim BoolCostRateConfrm As Boolean = False

    'Image Preview
    Dim PicDc As New DataColumn("Image")

    Dim InitialDir As String = "C:\"

    Dim ImgLstt As New ImageList

#End Region

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is released only on an explicit dispose, not on the finalizer
        ' path.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
