' Holds the form's shared field state and its sets of integer position constants, all declared in
' this part of the partial class, so every other part of frmSample can read them.
Imports System.Data.SqlClient
Imports ADODB
Imports Microsoft.Office.Interop
Imports Word = Microsoft.Office.Interop.Word


Partial Public Class frmSample
    Inherits System.Windows.Forms.Form

#Region "Declaration Section"
    ''' <summary>
    ''' Dim at class level makes these fields Private, so only code inside frmSample can reach them.
    ''' </summary>
    Dim strType As String
    Dim strUser As String
    Dim strSysinfo As String
    Dim blnView As Boolean
    Dim finyear As Long

    ''' <summary>
    ''' Several groups reuse the value 1, so constants from different groups can't be told apart by
    ''' value alone.
    ''' </summary>
    Private Const ColColor As Integer = 1
    ''' <summary>
    ''' This group runs without gaps from 1 to 16, so inserting a position means renumbering every
    ''' constant after it.
    ''' </summary>
    Private Const COLFABSel As Integer = 1
    Private Const COLFABFabric As Integer = 2
    Private Const COLFABComposition As Integer = 3
    Private Const COLFABGsm As Integer = 4
    Private Const COLFABPositon As Integer = 5
    Private Const COLFABFabricColor As Integer = 6
    Private Const COLFABGarmentColor As Integer = 7
    Private Const ColFabQty As Integer = 8
    Private Const COLFABConsumption As Integer = 9
    Private Const COLFABDzn As Integer = 10
    Private Const colFabAllow As Integer = 11
    Private Const COLFABTotalCons As Integer = 12
    Private Const COLFABStylish As Integer = 13
    Private Const COLFABFromTorsatra As Integer = 14
    Private Const COLFABMainFabric As Integer = 15
    Private Const ColFABSource As Integer = 16

    ''' <summary>
    ''' This group runs from 1 to 14.
    ''' </summary>
    Private Const COLTSel As Integer = 1
    Private Const COLTTrimDescription As Integer = 2
    Private Const COLTGarmentColor As Integer = 3
    Private Const COLTGarmentSize As Integer = 4
    Private Const COLTQty As Integer = 5
    Private Const COLTConsumption As Integer = 6
    Private Const COLTDzn As Integer = 7
    Private Const COLTAllow As Integer = 8
    Private Const COLTTotalCons As Integer = 9
    Private Const COLTStylish As Integer = 10
    Private Const COLTFromTorsatra As Integer = 11
    Private Const COLTSource As Integer = 12
    Private Const COLTSupplier As Integer = 13
    Private Const COLTRemarks As Integer = 14

    Private Const COLPROCESS As Integer = 1

    ''' <summary>
    ''' This group runs from 1 to 4.
    ''' </summary>
    Private Const COLAPPDESC As Integer = 1
    Private Const COLEXPDT As Integer = 2
    Private Const COLSTARTDT As Integer = 3
    Private Const COLREMARKS As Integer = 4

#End Region

End Class
