' Sums the amount column of the process grid into the grand process total, then adds the net
' percentage on top to give the net process total. The factory variant does the same but counts
' only some rows. Both fill txtNetProc before calling MISCalculations, and any exception is shown
' in a message box instead of being raised.
Imports ADODB
Partial Public Class FrmPreCosting
    Inherits System.Windows.Forms.Form

    Private Sub ProcCalculations()
        Dim I As Integer
        Dim RecvAmount As Double = 0
        Dim NetFigure As Double
        Dim Netpercent As Double
        Try
            With GrdProcess
                ' Grid rows start at 1, so a MaxRows of 0 leaves the total at 0.
                For I = 1 To .MaxRows
                    .Row = I : .Col = 4
                    RecvAmount = RecvAmount + Val(.Text)
                Next
            End With
            txtgrandProc.Text = Format(RecvAmount, "#0.000")
            txtNetProc.Text = Format(RecvAmount, "#0.000")

            Netpercent = Val(txtNetPerProc.Text)
            ' NetFigure is read back from the formatted text, so it is already rounded to three
            ' decimals.
            NetFigure = Val(txtgrandProc.Text)

            If Netpercent > 0 And NetFigure > 0 Then
                ' For example, a total of 200 with 5 percent gives 200 + 10 = 210.000.
                txtNetProc.Text = Format(Val(NetFigure) + Val(NetFigure * Netpercent / 100), "#0.000")
            Else
                txtNetProc.Text = Format(NetFigure, "#0.000")
            End If
            MISCalculations()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub ProcCalculationsFactory()
        Dim I As Integer
        Dim RecvAmount As Double = 0
        Dim NetFigure As Double
        Dim Netpercent As Double
        Try
            With GrdProcess
                For I = 1 To .MaxRows
                    .Row = I : .Col = 9
                    ' Only rows whose column 9 reads as 0 add to the total, and blank text counts
                    ' as 0.
                    If Val(.Text) = 0 Then
                        .Col = 4
                        RecvAmount = RecvAmount + Val(.Text)
                    End If
                Next
            End With
            txtgrandProc.Text = Format(RecvAmount, "#0.000")
            txtNetProc.Text = Format(RecvAmount, "#0.000")

            Netpercent = Val(txtNetPerProc.Text)
            NetFigure = Val(txtgrandProc.Text)

            ' A zero or negative percent, or a total that is not above zero, leaves net equal to
            ' grand.
            If Netpercent > 0 And NetFigure > 0 Then
                txtNetProc.Text = Format(Val(NetFigure) + Val(NetFigure * Netpercent / 100), "#0.000")
            Else
                txtNetProc.Text = Format(NetFigure, "#0.000")
            End If
            MISCalculations()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

End Class
