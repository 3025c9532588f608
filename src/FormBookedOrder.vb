' Declares the form's string, flag, array and DataSet fields, and supplies its constructor and
' disposal; the constructor builds the designer-made controls, and disposal releases the component
' container before the base form.
#Region " A S S E M B L Y    D E P E N D E C I E S "

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop
Imports Microsoft.office.Core
Imports System.Runtime.InteropServices.Marshal
Imports MailItem = Microsoft.Office.Interop.Outlook.MailItem

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Public Class FormBookedOrder
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim qryDet As String
    Dim HeaderTag As String
    Dim qryHead As String
    Dim reportHeading As String
    ''' <summary>
    ''' The bound 15 is an upper index, so this holds 16 Booleans (0 to 15).
    ''' </summary>
    Dim ArrayValue(15) As Boolean
    Dim DsReport As New Data.DataSet
    ''' <summary>
    ''' Upper bound 2 gives three slots, 0 to 2, here and in StrFldCap.
    ''' </summary>
    Dim StrFldName(2) As String
    Dim StrFldCap(2) As String
    Dim StrCaption, StrSel, StrFields, StrAlias As String
    Dim blnGraph As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit Dispose, not from finalization.
            If disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            ' Inside Finally, base disposal still runs if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
