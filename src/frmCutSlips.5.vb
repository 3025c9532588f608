Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports bcl = BarcodeLib.Barcode
Imports IsstProductionControlNet

Partial Public Class frmCutSlips
	Inherits System.Windows.Forms.Form

    Private Sub GrdAssort_KeyDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles GrdAssort.KeyDownEvent
        With GrdAssort
            ' 113 is F2 and 13 is Enter. Enter on the colour column opens the help list instead of
            ' moving on.
            If eventArgs.keyCode = 113 Or (eventArgs.keyCode = 13 And GrdAssort.ActiveCol = 2) Then
                GetDetails(Val(CStr(GrdAssort.ActiveRow)), Val(CStr(GrdAssort.ActiveCol))) 'F2 Button
                GrdAssort.Focus()
            ElseIf eventArgs.keyCode = 37 Then
                .SetActiveCell((.ActiveCol - 1), .ActiveRow)
                ' Clearing the key code stops the grid's own Left-arrow handling, so the cursor
                ' moves only one cell.
                eventArgs.keyCode = 0
            ElseIf eventArgs.keyCode = 13 Then

                ' Enter on column 4 wraps to the colour column of the next row.
                If .ActiveCol = 4 Then
                    .SetActiveCell(2, .ActiveRow + 1)
                    .Focus()
                Else
                    .SetActiveCell(.ActiveCol + 1, .ActiveRow)
                    .Focus()
                End If
            End If
        End With
    End Sub


#Region "F2 Help  detail"

    Private Function GetDetails(ByVal Actrow As Integer, ByVal ActCol As Integer)

        Try
            Dim StrDefText As String : StrDefText = ""
            Dim Semicount As Integer : Semicount = 0
            With GrdAssort
                .Row = Actrow : .Col = ActCol
                Select Case ActCol
                    Case 2
                        ColorMasterhelp(Trim(.Text), Actrow, ActCol)
                End Select
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Function

    Private Sub ColorMasterhelp(Optional ByVal StrDefText As String = "", Optional ByVal Actrow As Integer = 1, Optional ByVal ActCol As Integer = 1)
        Dim objclsGblSearchHelp As clsGblSearch : objclsGblSearchHelp = New clsGblSearch
        Dim Condition As String : Condition = ""
        Dim ColorCode As New clsGblSearch.ColorCode : ColorCode = Nothing
        ColorCode = objclsGblSearchHelp.ColorDescHelp(Trim(StrDefText), Condition, 1)
        If ColorCode.Ret = True Then
            With Me.GrdAssort
                ' Help succeeded, so the cell left of the colour column is set to 1.
                .Row = Actrow : .Col = ActCol - 1 : .Text = 1
                ' The cell shows the description and keeps the colour id in CellTag.
                .Col = ActCol : .Text = ColorCode.ColorDesc : .CellTag = ColorCode.ColorId
                .Row = Actrow
                .Col = 3
                .Focus()
                .Row = Actrow
                .Col = 3
                .SetActiveCell(3, Actrow)
                .Focus()
            End With
        End If
    End Sub
#End Region

    Private Sub GrdAssort_KeyUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpreadADO._DSpreadEvents_KeyUpEvent) Handles GrdAssort.KeyUpEvent
        With GrdAssort
            ' Spread reads Text from the current Row and Col, so they must be set first.
            .Row = .ActiveRow
            .Col = 2

            ' A blank colour cell clears columns 2 to 4 on every key release.
            If .text = "" Then
                .Row = .ActiveRow
                .Col = 2
                .Text = ""
                .Tag = 0
                .Row = .ActiveRow
                .Col = 3
                .text = ""
                .Row = .ActiveRow
                .Col = 4
                .Text = ""
            End If
        End With
    End Sub

End Class
