' Appends the heading of one order-sheet page to the caller's StringBuilder and returns the
' builder's full text. The heading has three parts: a right-aligned page number, a summary table,
' and the header row of a size grid. The summary table shows buyer, total quantity, IPO and label,
' taken from the first row of OrdDs. The size columns come from lstSizes when it has items, and
' otherwise from the ASize values in F3DS.
Partial Public Class FrmOrderSheet
    Inherits System.Windows.Forms.Form

    Private Function Heading(ByVal HTML As System.Text.StringBuilder, ByVal F3DS As DataSet, ByVal OrdDs As DataSet, ByVal TOTALQTY As String, ByVal pano As Integer) As String
        Dim p As String = "<font size = 2 face = verdana>"
        Dim H As Integer
        Dim OrdDr As DataRow

        ' Only the first order row is read, so an empty table throws here.
        OrdDr = OrdDs.Tables(0).Rows(0)


        HTML.Append("<br>")
        HTML.Append("<br>")

        HTML.Append("<Table width=950 border=0>")
        HTML.Append("<TR bordercolordark=White  bordercolorlight=Gray>")

        HTML.Append("<td align=right><Font size=2 face = verdana><b>PageNo: " & pano & "</b></font></td>")

        HTML.Append("</tr>")
        HTML.Append("</Table><br>")

        HTML.Append("<Table width=650 border=1 CellSpacing  = 0 boldercolorlight = black bordercolordark = white>")

        HTML.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD width = 20%><Font size=2 face = verdana>Buyer</font></TD><TD width = 30%><Font size=2 face = verdana>&nbsp;" & Trim(OrdDr.Item("Buyer")) & "</font></TD>")
        ' TOTALQTY is converted to a number for the division, so "300" shows as 300 (25.00 Dzns);
        ' a non-numeric string makes Val give 0 but the division throws.
        HTML.Append("<TD><Font size=2 face = verdana>Total Quantity</font></TD><TD><Font size=2 face = verdana>&nbsp;" & Val(TOTALQTY) & " (" & Format(TOTALQTY / 12, "#0.00") & " Dzns)</font></TD></TR>")

        HTML.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2 face = verdana>IPO No/Date</font></TD><TD><Font size=2 face = verdana>&nbsp;" & Trim(OrdDr.Item("ipo")) & "</font></TD>")
        HTML.Append("<TD><Font size=2>Label</font></TD><TD><Font size=2>&nbsp;" & Trim(OrdDr.Item("Label")) & "</font></TD></TR>")

        HTML.Append("</Table>")

        OrdDr = Nothing

        HTML.Append("<BR><Table border = 1 width = 650 cellspacing = 0 bordercolordark = white bordercolorlight = gray>")

        HTML.Append("<TR bordercolordark=White  bordercolorlight=Gray>")

        HTML.Append("<td Width=50><b>" & p & "OrderNo</b></td>")
        HTML.Append("<td Width=50><b>" & p & "Season</b></td>")
        HTML.Append("<td Width=50><b>" & p & "Style</b></td>")
        HTML.Append("<td Width=50><b>" & p & "ShipDate</b></td>")
        HTML.Append("<td Width=50><b>" & p & "Color</b></td>")

        ' Sizes already in the list take priority, and their order sets the column order; the
        ' dataset is used only when the list is empty.
        If lstSizes.Items.Count > 0 Then
            For H = 0 To lstSizes.Items.Count - 1
                HTML.Append("<td nowrap><b>" & p & lstSizes.Items.Item(H).Text & "</b></td>")
            Next H
        Else
            For H = 0 To F3DS.Tables(0).Rows.Count - 1
                HTML.Append("<td nowrap><b>" & p & F3DS.Tables(0).Rows(H).Item("ASize") & "</b></td>")
            Next H

        End If
        HTML.Append("<td nowrap><b>" & p & "Total</b></td>")


        HTML.Append("</tr>")

        ' This includes anything appended to HTML before the call, not just this heading.
        Return HTML.ToString
    End Function
End Class
