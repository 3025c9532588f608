' Builds an HTML trim-details table in which runs of adjacent trim rows are collapsed into single
' lines. A checkbox picks whether rows come from the TrimSize or the Trims table of the passed
' dataset. The form's Tag decides whether actual figures (ActCons, ActTotalQty) or planned ones
' (Cons, TotalQty) are read. Adjacent rows merge only when both trim id and unit quantity match,
' so rows must arrive ordered for grouping; the same trim split by other rows yields separate
' lines. Two flags, ShowConsEst and ShowCons, add the estimated and consumption columns to the
' header and the body alike.
Partial Public Class frmWO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns only the heading when the chosen table has no rows. A missing table or column raises
    ''' an exception, which the Catch shows in a message box.
    ''' </summary>
    Private Function TrimDetailFormat2(ByVal WoDs As DataSet) As String 'WoDs is holds WODetail's information
        Dim TrimStr As String = ""
        Dim iCurTrimId As Integer
        Dim dCurUnitCons As Double
        Dim dCurUnitQty As Double
        Dim dTrimTotalCons As Double
        Dim dTrimTotalQty As Double
        Dim sSize As String
        Dim i As Integer

        Dim GSDS As String
        ' When checked, per-size rows are read from TrimSize; otherwise Trims is used. Both tables
        ' must carry every column read below.
        If chkTrimSize.Checked Then
            GSDS = "TrimSize"
        Else
            GSDS = "Trims"
        End If

        Try
            TrimStr = "<h6><U><B>Trim Details</B></U></h6>"
            If WoDs.Tables(GSDS).Rows.Count <> 0 Then

                TrimStr = TrimStr & "<TABLE border=1 cellspacing = 0  cellPadding=0  width=675 bordercolordark=white bordercolorlight=gray>"
                TrimStr = TrimStr & "<TR bordercolordark=White  bordercolorlight=Gray><TD> <Font Face=Verdana size=1 color=Black>Type/Content</FONT> </TD> "
                TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>Item Desc</FONT> </TD> "
                TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>ItStyle</FONT> </TD> "
                TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>Color</FONT> </TD> "
                TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>Size</FONT> </TD> "
                ' The header columns must line up with the cells written for each row below, which
                ' test the same ShowConsEst and ShowCons flags.
                If Me.Tag = "FBOM" Then
                    If ShowConsEst Then
                        TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>EstCons</FONT></TD> "
                    End If
                    If ShowCons Then
                        TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>Cons</FONT></TD> "
                    End If
                    TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>Order</FONT></TD> "
                    TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>Required</FONT></TD> "
                Else
                    If ShowConsEst Then
                        TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>EstCons</FONT></TD> "
                    End If
                    If ShowCons Then
                        TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>Cons</FONT></TD> "
                    End If
                    TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>Order</FONT></TD> "
                    TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>Required</FONT></TD> "
                End If

                TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>Unit</FONT></TD></TR> "
                ' Seeds the running group from row 0; the loop compares each following row against
                ' these values.
                iCurTrimId = Val(WoDs.Tables(GSDS).Rows(0).Item("TrimId"))
                dCurUnitCons = Val(WoDs.Tables(GSDS).Rows(0).Item("Cons"))
                ' IIf evaluates both of its arguments, so the ActCons and Cons columns must both
                ' exist even though only one is used.
                dCurUnitQty = Val(IIf(Me.Tag = "FBOM", Val(WoDs.Tables(GSDS).Rows(0).Item("ActCons")), Val(WoDs.Tables(GSDS).Rows(0).Item("Cons"))))

                ' dTrimTotalCons sums QtyPcs for the Order column, while dTrimTotalQty sums
                ' ActTotalQty or TotalQty for the Required column.
                dTrimTotalCons = Val(WoDs.Tables(GSDS).Rows(0).Item("QtyPcs"))
                If Me.Tag = "FBOM" Then
                    dTrimTotalQty = Val(WoDs.Tables(GSDS).Rows(0).Item("ActTotalQty"))
                Else
                    dTrimTotalQty = Val(WoDs.Tables(GSDS).Rows(0).Item("TotalQty"))
                End If
                sSize = Trim(WoDs.Tables(GSDS).Rows(0).Item("ITGRSize").ToString)
                ' The loop stops one short of the last row because each pass looks ahead at row
                ' i+1. Example: the rows are (TrimId 5, Cons 0.5, QtyPcs 100, TotalQty 50, size
                ' S), then (5, 0.5, 200, 100, M), then (7, ...). At i=0, row 1 matches, giving
                ' totals of 300 and 150 and sizes "S,M". At i=1, row 2 differs, so one line is
                ' written with Order 300, Required 150.00 and Size S,M, and the group restarts
                ' from row 2.
                For i = 0 To WoDs.Tables(GSDS).Rows.Count - 2
                    With WoDs.Tables(GSDS).Rows(i)
                        ' The merge test compares only trim id and unit quantity, not Cons, so the
                        ' EstCons cell shows the value from the group's first row.
                        If iCurTrimId = Val(WoDs.Tables(GSDS).Rows(i + 1).Item("TrimId")) And dCurUnitQty = Val(IIf(Me.Tag = "FBOM", Val(WoDs.Tables(GSDS).Rows(i + 1).Item("ActCons")), Val(WoDs.Tables(GSDS).Rows(i + 1).Item("Cons")))) Then
                            dTrimTotalCons = dTrimTotalCons + Val(WoDs.Tables(GSDS).Rows(i + 1).Item("QtyPcs"))
                            If Me.Tag = "FBOM" Then
                                dTrimTotalQty = dTrimTotalQty + Val(WoDs.Tables(GSDS).Rows(i + 1).Item("ActTotalQty"))
                            Else
                                dTrimTotalQty = dTrimTotalQty + Val(WoDs.Tables(GSDS).Rows(i + 1).Item("TotalQty"))
                            End If
                            sSize = sSize & "," & Trim(WoDs.Tables(GSDS).Rows(i + 1).Item("ITGRSize").ToString)
                        Else
                            ' The group has ended. Its text fields come from row i, the group's
                            ' last row, while the totals and sizes cover the whole group.
                            TrimStr = TrimStr & "<TR bordercolordark=White  bordercolorlight=Gray>"
                            ' Type and Content are joined with a slash when either one is present;
                            ' otherwise the cell holds only a non-breaking space.
                            If Trim(.Item("Type").ToString).Length > 0 Or Trim(.Item("Content").ToString).Length > 0 Then
                                TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(.Item("Type").ToString) & "/" & Trim(.Item("Content").ToString) & "&nbsp;</FONT> </TD> "
                            Else
                                TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                            End If
                            TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(.Item("ItemDesc").ToString) & "&nbsp;</FONT> </TD> "
                            TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(.Item("ITStyle").ToString) & "&nbsp;</FONT> </TD> "
                            TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(.Item("ITGRColor").ToString) & "&nbsp;</FONT> </TD> "
                            TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(sSize) & "&nbsp;</FONT> </TD> "
                            If ShowConsEst Then
                                TrimStr = TrimStr & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(dCurUnitCons), "#0.000") & "&nbsp;</FONT> </TD> "
                            End If
                            If ShowCons Then
                                TrimStr = TrimStr & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(dCurUnitQty), "#0.000") & "&nbsp;</FONT> </TD> "
                            End If
                            ' The Order total uses default number formatting, unlike the fixed
                            ' decimals of the other numeric cells.
                            TrimStr = TrimStr & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Val(dTrimTotalCons) & "&nbsp;</FONT> </TD> "
                            TrimStr = TrimStr & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(dTrimTotalQty), "#0.00") & "&nbsp;</FONT> </TD> "
                            TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(.Item("unit").ToString) & "&nbsp;</FONT> </TD></TR> "

                            ' Restarts the running group from the look-ahead row, so the next pass
                            ' compares against it.
                            iCurTrimId = Val(WoDs.Tables(GSDS).Rows(i + 1).Item("TrimId"))
                            dCurUnitQty = Val(IIf(Me.Tag = "FBOM", Val(WoDs.Tables(GSDS).Rows(i + 1).Item("ActCons")), Val(WoDs.Tables(GSDS).Rows(i + 1).Item("Cons"))))
                            dCurUnitCons = Val(WoDs.Tables(GSDS).Rows(i + 1).Item("Cons"))
                            dTrimTotalCons = Val(WoDs.Tables(GSDS).Rows(i + 1).Item("QtyPcs"))
                            If Me.Tag = "FBOM" Then
                                dTrimTotalQty = Val(WoDs.Tables(GSDS).Rows(i + 1).Item("ActTotalQty"))
                            Else
                                dTrimTotalQty = Val(WoDs.Tables(GSDS).Rows(i + 1).Item("TotalQty"))
                            End If
                            sSize = Trim(WoDs.Tables(GSDS).Rows(i + 1).Item("ITGRSize").ToString)
                        End If
                    End With
                Next
                ' After the loop, i equals Rows.Count - 1, so this writes the group still open at
                ' the last row. With a single row the loop body never runs and i stays 0, so row 0
                ' is written alone.
                TrimStr = TrimStr & "<TR bordercolordark=White  bordercolorlight=Gray>"
                If Trim(WoDs.Tables(GSDS).Rows(i).Item("Type").ToString).Length > 0 Or Trim(WoDs.Tables(GSDS).Rows(i).Item("Content").ToString).Length > 0 Then
                    TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(WoDs.Tables(GSDS).Rows(i).Item("Type").ToString) & "/" & Trim(WoDs.Tables(GSDS).Rows(i).Item("Content").ToString) & "&nbsp;</FONT> </TD> "
                Else
                    TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                End If
                TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(WoDs.Tables(GSDS).Rows(i).Item("ItemDesc").ToString) & "&nbsp;</FONT> </TD> "
                TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(WoDs.Tables(GSDS).Rows(i).Item("ITStyle").ToString) & "&nbsp;</FONT> </TD> "
                TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(WoDs.Tables(GSDS).Rows(i).Item("ITGRColor").ToString) & "&nbsp;</FONT> </TD> "
                TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(sSize) & "&nbsp;</FONT> </TD> "
                If ShowConsEst Then
                    TrimStr = TrimStr & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(dCurUnitCons), "#0.000") & "&nbsp;</FONT> </TD> "
                End If
                If ShowCons Then
                    TrimStr = TrimStr & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(dCurUnitQty), "#0.000") & "&nbsp;</FONT> </TD> "
                End If
                TrimStr = TrimStr & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Val(dTrimTotalCons) & "&nbsp;</FONT> </TD> "
                TrimStr = TrimStr & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(dTrimTotalQty), "#0.00") & "&nbsp;</FONT> </TD> "
                TrimStr = TrimStr & "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(WoDs.Tables(GSDS).Rows(i).Item("unit").ToString) & "&nbsp;</FONT> </TD></TR> "
                ' The table is closed here only when no exception occurred.
                TrimStr = TrimStr & " </Table><P></P>"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
        ' Any exception ends the build early with its message shown, and the HTML built up to that
        ' point is returned. That output may lack the closing table tag.
        Return TrimStr
    End Function
End Class
