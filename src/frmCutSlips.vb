' Declares the fields, column-number constants, constructors and disposal logic for a Windows
' Forms form. The second constructor calls GenRetrieve with a number at construction time, then
' switches the form into view mode.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Object
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class frmCutSlips
    Inherits System.Windows.Forms.Form
    Dim InitialDir As String = "C:\"
    Dim TempImg As System.Drawing.Image
    Dim OpType As String
    Dim strType As String
    Dim strUser As String
    Dim StrSizeCap() As String
    Dim strSysinfo As String
    Dim blnView As Boolean = False
    Dim AssDt As DataTable
    Dim finyear As Long
    Dim StrReason As String
    Dim gReportPath As String

    ''' <summary>
    ''' Both constant groups number columns from 1, so their values coincide (COLFABSel and ColSel
    ''' are both 1); each group only makes sense against its own column layout.
    ''' </summary>
    Const COLFABSel = 1
    Const COLBarCode = 2
    Const COLFABFabricType = 3
    Const COLFABQuality = 4
    Const COLFABComposition = 5
    Const COLFABGsm = 6
    Const COLFABWidth = 7
    Const COLFABFabricColor = 8
    Const COLFABHOD = 9
    Const ColSel = 1
    Const ColColor = 2
    Const colSize = 3
    Const ColQty = 4
    Const ColABarCode = 5

    Public Sub New()

        MyBase.New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' GenRetrieve runs before blnView is set, so blnView is still False during that call.
    ''' </summary>
    Public Sub New(ByVal lngSampleNo As Long)
        MyBase.New()
        InitializeComponent()
        GenRetrieve(lngSampleNo, True)
        blnView = True
    End Sub
    ''' <summary>
    ''' The components container is released only on explicit disposal (disposing True); the base
    ''' form is disposed in either case.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer

End Class
