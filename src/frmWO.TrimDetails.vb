' Builds the trims section of a printed work-order document as one HTML string. TrimDetailFormat1
' reads rows from either the TrimSize or the Trims table of the passed DataSet, depending on
' chkTrimSize. It writes a header row and then one table row per trim. When chkPageBrk is on and
' txtTrimsBreak holds a positive count, it closes the table after that many rows, inserts a
' page-break block with Nextpagedetails, and reopens the table with TrimHeader. Both methods read
' the same form state (Tag, ShowConsEst, ShowCons), so the header cells and the row cells stay in
' step.
Imports System.Data.SqlClient
Imports System.drawing.printing

Partial Public Class frmWO
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "


#End Region

#Region "Private Function"


    ''' <summary>
    ''' Returns the trims section as HTML: a heading, then one table row per trim. The table is
    ''' split across pages when paging is on. If an exception is thrown part-way through, its message
    ''' is shown and the HTML built up to that point is returned.
    ''' </summary>
    Private Function TrimDetailFormat1(ByVal WoDs As System.Data.DataSet) As String
        ' Accumulates the whole section and is returned on every path, including after a caught
        ' exception.
        Dim ss1 As String = ""
        Dim i As Integer
        Dim r As DataRow
        Dim r1 As DataRow
        Try
            ss1 = "<h6><U><B>Trim Details</B></U></h6>"
            ' Whether the table is written at all depends on the table that supplies the rows
            ' below having rows. With no such rows, only the heading is
            ' returned.
            If WoDs.Tables(IIf(chkTrimSize.Checked = True, "TrimSize", "Trims")).Rows.Count <> 0 Then
                ' Opens the first table. Each later page-break block closes the current table and
                ' TrimHeader opens the next, so exactly one table is open when the loop ends.
                ss1 = ss1 & "<TABLE border=1 cellspacing = 0  cellPadding=0  width=675 bordercolordark=white bordercolorlight=gray>"
                ss1 = ss1 & "<TR bordercolordark=White bordercolorlight=Gray><TD> <Font Face=Verdana size=1 color=Black>Type/Content</FONT> </TD> "
                ss1 = ss1 & "<TD> <Font Face=Verdana size=1 color=Black>Item Desc</FONT> </TD> "
                ss1 = ss1 & "<TD> <Font Face=Verdana size=1 color=Black>ItStyle</FONT> </TD> "
                ss1 = ss1 & "<TD> <Font Face=Verdana size=1 color=Black>Color</FONT> </TD> "
                ss1 = ss1 & "<TD> <Font Face=Verdana size=1 color=Black>Size</FONT> </TD> "

                ' Both branches of the Tag test write the same header cells. Tag only changes
                ' which row fields fill the EstCons, Cons, Order and Required columns further
                ' down.
                If Me.Tag = "FBOM" Then
                    If ShowConsEst Then
                        ss1 = ss1 & "<TD> <Font Face=Verdana size=1 color=Black>EstCons</FONT></TD> "
                    End If
                    If ShowCons Then
                        ss1 = ss1 & "<TD> <Font Face=Verdana size=1 color=Black>Cons</FONT></TD> "
                    End If

                    ss1 = ss1 & "<TD> <Font Face=Verdana size=1 color=Black>Order</FONT></TD> "
                    ss1 = ss1 & "<TD> <Font Face=Verdana size=1 color=Black>Required</FONT></TD> "
                Else
                    If ShowConsEst Then
                        ss1 = ss1 & "<TD> <Font Face=Verdana size=1 color=Black>EstCons</FONT></TD> "
                    End If
                    If ShowCons Then
                        ss1 = ss1 & "<TD> <Font Face=Verdana size=1 color=Black>Cons</FONT></TD> "
                    End If

                    ss1 = ss1 & "<TD> <Font Face=Verdana size=1 color=Black>Order</FONT></TD> "
                    ss1 = ss1 & "<TD> <Font Face=Verdana size=1 color=Black>Required</FONT></TD> "
                End If

                ' The header has 5 fixed cells, 0 to 2 optional ones, and Order, Required and
                ' Unit. With ShowConsEst and ShowCons both on that is 10 columns, with both off it
                ' is 8. Every data row must produce the same count.
                ss1 = ss1 & "<TD> <Font Face=Verdana size=1 color=Black>Unit</FONT></TD></TR> "

                ' This uses the same checkbox that picked the table in the row-count test above,
                ' so the loop runs over the table that was found to have rows.
                If chkTrimSize.Checked = True Then
                    For i = 0 To WoDs.Tables("TrimSize").Rows.Count - 1
                        ' A break happens before row i when i is a multiple of the break count.
                        ' With a count of 10 and 25 rows, the table is split before rows 10 and
                        ' 20, and i > 0 stops a break before the first row. Val returns a Double,
                        ' so a count of 0 makes the Mod give NaN instead of throwing. The Val > 0
                        ' test then rejects it, since And evaluates all three tests.
                        If i Mod Val(Me.txtTrimsBreak.Text) = 0 And Val(Me.txtTrimsBreak.Text) > 0 And i > 0 Then
                            If chkPageBrk.Checked = True Then
                                ss1 = ss1 & " </Table><P></P>"
                                ' The page-break-after style on this paragraph pushes everything
                                ' after it, including the repeated heading, onto a new printed
                                ' page.
                                ss1 = ss1 & "<P STYLE=""page-break-after:always""><font Size=1 face=verdana>Final Bill of Material Contined On Next Page</p>"
                                ss1 = ss1 & "<H5 Align=Center > <Font Face=Verdana> Final Bill Of Material</Font></H5>"
                                ss1 = ss1 & "<P><font Size=1 face=verdana>Trim Continues......</p>"
                                ss1 = ss1 & Nextpagedetails
                                ' TrimHeader rebuilds the header from the same Tag and Show flags,
                                ' so the continued table keeps the same columns as the first.
                                ss1 = ss1 & TrimHeader()
                                ss1 = ss1 & "<BR>"
                            End If
                        End If
                        r = WoDs.Tables("TrimSize").Rows(i)
                        ss1 = ss1 & "<TR bordercolordark=White bordercolorlight=Gray>"
                        ' A blank cell is written only when both Type and Content are empty after
                        ' trimming. One non-empty value still gives a slash, for example
                        ' "Button/".
                        If Trim(r("Type").ToString).Length > 0 Or Trim(r("Content").ToString).Length > 0 Then
                            ss1 = ss1 & "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(r("Type").ToString) & "/" & Trim(r("Content").ToString) & "&nbsp;</FONT> </TD> "
                        Else
                            ss1 = ss1 & "<TD> <Font Face=Verdana size=1 color=Black>&nbsp;</FONT> </TD> "
                        End If
                        ' The trailing &nbsp; keeps every cell non-empty, so that cells with no
                        ' value still draw their borders.
                        ss1 = ss1 & "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(r("ItemDesc").ToString) & "&nbsp;</FONT> </TD> "
                        ss1 = ss1 & "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(r("ITStyle").ToString) & "&nbsp;</FONT> </TD> "
                        ss1 = ss1 & "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(r("ITGRColor").ToString) & "&nbsp;</FONT> </TD> "
                        ss1 = ss1 & "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(r("ITGRSize").ToString) & "&nbsp;</FONT> </TD> "

                        ' For FBOM the consumption and required columns use the actual fields
                        ' (ActCons, ActTotalQty) in place of Cons and TotalQty. EstCons and QtyPcs
                        ' are used either way.
                        If Me.Tag = "FBOM" Then
                            If ShowConsEst Then
                                ' Format with "#0.000" always shows three decimals and at least
                                ' one integer digit, so 1.5 prints as 1.500 and 0.25 as 0.250.
                                ss1 = ss1 & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(CType(r("EstCons"), Object)), "#0.000") & "&nbsp;</FONT> </TD> "
                            End If
                            If ShowCons Then
                                ss1 = ss1 & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(CType(r("ActCons"), Object)), "#0.000") & "&nbsp;</FONT> </TD> "
                            End If

                            ' The order quantity is written as Val returns it, with no fixed
                            ' decimals, so 12 prints as 12 and 12.5 as 12.5.
                            ss1 = ss1 & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Val(CType(r("QtyPcs"), Object)) & "&nbsp;</FONT> </TD> "
                            ss1 = ss1 & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(CType(r("ActTotalQty"), Object)), "#0.00") & "&nbsp;</FONT> </TD> "
                        Else
                            If ShowConsEst Then
                                ss1 = ss1 & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(CType(r("EstCons"), Object)), "#0.000") & "&nbsp;</FONT> </TD> "
                            End If
                            If ShowCons Then
                                ss1 = ss1 & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(CType(r("Cons"), Object)), "#0.000") & "&nbsp;</FONT> </TD> "
                            End If

                            ss1 = ss1 & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Val(CType(r("QtyPcs"), Object)) & "&nbsp;</FONT> </TD> "
                            ss1 = ss1 & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(CType(r("TotalQty"), Object)), "#0.00") & "&nbsp;</FONT> </TD> "
                        End If

                        ss1 = ss1 & "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(r("unit").ToString) & "&nbsp;</FONT> </TD></TR> "

                        r = Nothing
                    Next i
                Else
                    For i = 0 To WoDs.Tables("Trims").Rows.Count - 1
                        ' The page-break tests are nested in the other order here, but give the
                        ' same result as in the TrimSize loop.
                        If Me.chkPageBrk.Checked = True Then
                            If i Mod Val(Me.txtTrimsBreak.Text) = 0 And Val(Me.txtTrimsBreak.Text) > 0 And i > 0 Then
                                ss1 = ss1 & " </Table><P></P>"
                                ss1 = ss1 & "<P STYLE=""page-break-after:always""><font Size=1 face=verdana>Final Bill of Material Contined On Next Page</p>"
                                ss1 = ss1 & "<H5 Align=Center > <Font Face=Verdana> Final Bill Of Material</Font></H5>"
                                ss1 = ss1 & "<P><font Size=1 face=verdana>Trim Continues......</p>"
                                ss1 = ss1 & Nextpagedetails
                                ss1 = ss1 & TrimHeader()
                                ss1 = ss1 & "<BR>"
                            End If
                        End If
                        r1 = WoDs.Tables("Trims").Rows(i)
                        ' Unlike the TrimSize loop, the slash is always written here, so a row
                        ' with empty Type and Content shows just "/".
                        ss1 = ss1 & "<TR bordercolordark=White bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>" & Trim(r1("Type").ToString) & "/" & Trim(r1("Content").ToString) & "&nbsp;</FONT> </TD> "
                        ss1 = ss1 & "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(r1("ItemDesc").ToString) & "&nbsp;</FONT> </TD> "
                        ss1 = ss1 & "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(r1("ITStyle").ToString) & "&nbsp;</FONT> </TD> "
                        ss1 = ss1 & "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(r1("ITGRColor").ToString) & "&nbsp;</FONT> </TD> "
                        ss1 = ss1 & "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(r1("ITGRSize").ToString) & "&nbsp;</FONT> </TD> "


                        If Me.Tag = "FBOM" Then
                            If ShowConsEst Then
                                ss1 = ss1 & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(CType(r1("EstCons"), Object)), "#0.000") & "&nbsp;</FONT> </TD> "
                            End If
                            If ShowCons Then
                                ss1 = ss1 & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(CType(r1("ActCons"), Object)), "#0.000") & "&nbsp;</FONT> </TD> "
                            End If

                            ' In this table the FBOM order quantity comes from ActQtyPcs, while
                            ' the TrimSize loop uses QtyPcs in both modes.
                            ss1 = ss1 & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Val(CType(r1("ActQtyPcs"), Object)) & "&nbsp;</FONT> </TD> "
                            ss1 = ss1 & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(CType(r1("ActTotalQty"), Object)), "#0.00") & "&nbsp;</FONT> </TD> "
                        Else
                            If ShowConsEst Then
                                ss1 = ss1 & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(CType(r1("EstCons"), Object)), "#0.000") & "&nbsp;</FONT> </TD> "
                            End If
                            If ShowCons Then
                                ss1 = ss1 & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(CType(r1("Cons"), Object)), "#0.000") & "&nbsp;</FONT> </TD> "
                            End If

                            ss1 = ss1 & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Val(CType(r1("QtyPcs"), Object)) & "&nbsp;</FONT> </TD> "
                            ' TotalQty is written here without the "#0.00" format the other
                            ' branches use, so 3 prints as 3 rather than 3.00.
                            ss1 = ss1 & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Val(CType(r1("TotalQty"), Object)) & "&nbsp;</FONT> </TD> "
                        End If


                        ss1 = ss1 & "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(r1("unit").ToString) & "&nbsp;</FONT> </TD></TR> "
                        r1 = Nothing
                    Next i

                End If

                ' Closes whichever table is still open, either the first one or the last one
                ' opened by TrimHeader after a break.
                ss1 = ss1 & " </Table><P></P>"


            End If

        Catch ex As Exception
            ' The message uses the form caption as its title. Nothing is rethrown, so the caller
            ' gets the partial HTML.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        Finally

        End Try
        Return ss1
    End Function
''' <summary>
''' Returns a new table start and header row that matches the columns TrimDetailFormat1 writes. The
''' table is left open for the caller's data rows and closing tag.
''' </summary>
Public Function TrimHeader() As String
    ' The function's own name is its return variable. It starts as Nothing, and the first +=
    ' treats that as an empty string, so the result starts with this table tag.
    TrimHeader += "<TABLE border=1 cellspacing = 0  cellPadding=0  width=675 bordercolordark=white bordercolorlight=gray>"
    TrimHeader += "<TR bordercolordark=White bordercolorlight=Gray><TD> <Font Face=Verdana size=1 color=Black>Type/Content</FONT> </TD> "
    TrimHeader += "<TD> <Font Face=Verdana size=1 color=Black>Item Desc</FONT> </TD> "
    TrimHeader += "<TD> <Font Face=Verdana size=1 color=Black>ItStyle</FONT> </TD> "
    TrimHeader += "<TD> <Font Face=Verdana size=1 color=Black>Color</FONT> </TD> "
    TrimHeader += "<TD> <Font Face=Verdana size=1 color=Black>Size</FONT> </TD> "

    ' As in TrimDetailFormat1, both branches give the same cells, so only ShowConsEst and ShowCons
    ' change the column count.
    If Me.Tag = "FBOM" Then
        If ShowConsEst Then
            TrimHeader += "<TD> <Font Face=Verdana size=1 color=Black>EstCons</FONT></TD> "
        End If
        If ShowCons Then
            TrimHeader += "<TD> <Font Face=Verdana size=1 color=Black>Cons</FONT></TD> "
        End If

        TrimHeader += "<TD> <Font Face=Verdana size=1 color=Black>Order</FONT></TD> "
        TrimHeader += "<TD> <Font Face=Verdana size=1 color=Black>Required</FONT></TD> "
    Else
        If ShowConsEst Then
            TrimHeader += "<TD> <Font Face=Verdana size=1 color=Black>EstCons</FONT></TD> "
        End If
        If ShowCons Then
            TrimHeader += "<TD> <Font Face=Verdana size=1 color=Black>Cons</FONT></TD> "
        End If

        TrimHeader += "<TD> <Font Face=Verdana size=1 color=Black>Order</FONT></TD> "
        TrimHeader += "<TD> <Font Face=Verdana size=1 color=Black>Required</FONT></TD> "
    End If

    ' Only the header row is closed here. The open table is closed by TrimDetailFormat1, either at
    ' the next page break or after the last row.
    TrimHeader += "<TD> <Font Face=Verdana size=1 color=Black>Unit</FONT></TD></TR> "

End Function
#End Region

End Class
