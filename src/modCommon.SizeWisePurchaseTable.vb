' Builds an HTML size-wise purchase report from the Sh_SizeWisePO procedure, fetched through
' WovenService and turned into a DataSet by cnvtToDs. The first table drives one HTML table per
' item description. The second gives that item's style/colour rows, the third its size columns
' with their column spans, and the fourth the quantity and rate for each description, colour and
' size. Each style/colour row yields a quantity row and a rate row. Per-column arrays collect the
' quantity and amount totals printed at the bottom of each item table.
Imports System.Xml
Imports System.Data.OleDb
Imports System.IO.Directory
Imports System.IO.Path
Imports System.IO.File
Imports System.Text
Imports System.Drawing.Imaging
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Office.Interop
Imports Target.WovenServ
Imports System.Reflection
Imports System.Web
Imports ADODB

Partial Public Module modCommon

#Region " Woven Extension Methods "
    ''' <summary>
    ''' Returns the report markup and adds each item's amount total (quantity times rate) to
    ''' PrevTotal, so the caller's running value grows rather than being replaced. When fewer than
    ''' four tables come back, an empty string is returned and PrevTotal is left untouched.
    ''' </summary>
    Public Function SizeWise(ByRef PrevTotal As Double) As String

        Dim sb As New System.Text.StringBuilder
        Dim lAry() As Double, Total As Double
        Dim dR() As DataRow
        Dim i As Integer, j As Integer, k As Integer, dRSize() As DataRow, strCriteria As String
        Dim r() As DataRow
        Dim ColSpan As Integer
        Dim maxColspan As Integer, ary() As Double, pTotal As Double
        Dim ds As DataSet
        Dim ws As New WovenService
        Dim fQty As Double
        ds = New DataSet
        Dim xmlDoc As New System.Xml.XmlDocument
        xmlDoc.LoadXml(ws.FillDatasetFromProcedure("Sh_SizeWisePO", Nothing).OuterXml)
        ds = cnvtToDs(xmlDoc)
        If ds.Tables.Count < 4 Then
            Return ""
        End If
        sb.Append("<html>")
        sb.Append("<STYLE TYPE=""text/css"">" & vbNewLine)
        sb.Append("td {Font:0.3cm ""Verdana""; }" & vbCrLf)
        sb.Append("</Style>")

        sb.Append("<H4>SizeWise</H4>")
        For i = 0 To ds.Tables(0).Rows.Count - 1

            maxColspan = 0
            ' Single quotes are doubled so a description containing an apostrophe stays valid
            ' inside the DataTable.Select filter; the same escaping is repeated for colour and
            ' size below.
            dR = ds.Tables(1).Select(" IDesc = '" & ds.Tables(0).Rows(i)("IDesc").ToString.Replace("'", "''") & "'")
            r = ds.Tables(2).Select(" IDesc = '" & ds.Tables(0).Rows(i)("IDesc").ToString.Replace("'", "''") & "'")
            For j = 0 To r.Length - 1
                maxColspan += r(j)("Colspan")
            Next
            ' The summed spans become an upper array bound, so sizes with spans 1 and 2 sum to 3,
            ' giving a bound of 2 and slots 0 to 2; with no sizes the bound stays 0 and one slot
            ' exists.
            If maxColspan > 0 Then
                maxColspan -= 1
            End If
            ReDim lAry(maxColspan)
            ReDim ary(maxColspan)
            pTotal = 0
            Total = 0
            sb.Append("<table width = 600 border = 1 bordercolorlight = gray bordercolordark = white cellspacing = 0>")


            sb.Append("<tr>")
            sb.Append("<td colspan = " & r.Length.ToString() & "><b>" & ds.Tables(0).Rows(i)("IDesc") & "</b></td><td colspan = " & maxColspan + 2 & " align = right><B>ReqDt : " & ds.Tables(0).Rows(i)("SDelDt") & " </b></td>")
            sb.Append("</tr>")
            sb.Append("<tr>")
            sb.Append("<td><b>Style/ItColor v ItSize</b></td>")
            For j = 0 To r.Length - 1
                sb.Append("<td align = center colspan = " & r(j)("Colspan") & "><b>&nbsp;" & r(j)("ItSize") & "</b></td>")
            Next
            sb.Append("<td>&nbsp;</td>")
            sb.Append("</tr>")
            'Get QTys
            For k = 0 To dR.Length - 1
                ColSpan = 0
                fQty = 0
                sb.Append("<tr>")
                sb.Append("<td>&nbsp;" & dR(k)("ItStyle") & "/" & dR(k)("IColor") & "</td>")
                For j = 0 To r.Length - 1
                    strCriteria = " IDesc = '" & ds.Tables(0).Rows(i)("IDesc").ToString.Replace("'", "''") & "'" & " and IColor = '" & dR(k)("IColor").ToString.Replace("'", "''") & "'" & " and ItSize = '" & r(j)("ItSize").ToString.Replace("'", "''") & "'"
                    dRSize = ds.Tables(3).Select(strCriteria)

                    ' Each size owns Colspan adjacent cells. The o-th matching row fills the o-th
                    ' cell, and cells without a row print 0.00. Matching rows beyond the span are
                    ' neither shown nor counted.
                    For o As Integer = 1 To r(j)("Colspan")
                        If o <= dRSize.Length Then
                            sb.Append("<td align  = right>" & Format(Val(dRSize(o - 1)("Qty")), "#0.00") & "</td>")
                            ' ColSpan is the offset of this size's first cell, so with spans 1 and
                            ' 2 the second size writes to slots 1 and 2. Val turns a non-numeric
                            ' Qty into 0.
                            lAry(ColSpan + o - 1) = lAry(ColSpan + o - 1) + Val(dRSize(o - 1)("Qty"))
                            fQty += Val(dRSize(o - 1)("Qty"))
                        Else
                            sb.Append("<td align  = right>0.00</td>")
                        End If
                    Next
                    ColSpan += r(j)("Colspan")
                Next

                sb.Append("<td align = right><b>" & Format(fQty, "#0.00") & "</b></td>")
                pTotal += fQty
                sb.Append("</tr>")

                ' The counters reset so the rate row reuses the same column offsets and
                ' accumulates amount rather than quantity.
                ColSpan = 0
                fQty = 0

                sb.Append("<tr>")
                sb.Append("<td><b>Rate</b></td>")
                For j = 0 To r.Length - 1
                    strCriteria = " IDesc = '" & ds.Tables(0).Rows(i)("IDesc").ToString.Replace("'", "''") & "'" & " and IColor = '" & dR(k)("IColor").ToString.Replace("'", "''") & "'" & " and ItSize = '" & r(j)("ItSize").ToString.Replace("'", "''") & "'"
                    dRSize = ds.Tables(3).Select(strCriteria)

                    For o As Integer = 1 To r(j)("Colspan")
                        If o <= dRSize.Length Then
                            sb.Append("<td align  = right>" & Format(Val(dRSize(o - 1)("nRate")), "#0.00") & "</td>")
                            ' The cell shows the rate, but the running column and row totals add
                            ' quantity times rate; for example, 10 at 2.50 adds 25.00.
                            ary(ColSpan + o - 1) = ary(ColSpan + o - 1) + Val(dRSize(o - 1)("Qty")) * Val(dRSize(o - 1)("nRate"))
                            fQty += Val(dRSize(o - 1)("Qty")) * Val(dRSize(o - 1)("nRate"))
                        Else
                            sb.Append("<td align  = right>0.00</td>")
                        End If
                    Next
                    ColSpan += r(j)("Colspan")
                Next
                sb.Append("<td>&nbsp;</td>")
                Total += fQty
                sb.Append("</tr>")

            Next
            sb.Append("<tr>")
            sb.Append("<td><b>Total Qty (in " & ds.Tables(0).Rows(i)("Unit") & ")</b></td>")
            ' One cell is written per slot, so the total rows line up with the data cells rather
            ' than with the size headers.
            For j = 0 To UBound(lAry)
                sb.Append("<td align = right><b>" & Format(lAry(j), "#0.00") & "</b></td>")
            Next
            sb.Append("<td align = right><b>" & Format(pTotal, "#0.00") & "</b></td>")
            sb.Append("</tr>")

            sb.Append("<tr>")
            sb.Append("<td><b>Amount Total</b></td>")
            For j = 0 To UBound(ary)
                sb.Append("<td align = right><b>" & Format(ary(j), "#0.00") & "</b></td>")
            Next
            sb.Append("<td align = right><b>" & Format(Total, "#0.00") & "</b></td>")
            sb.Append("</tr>")
            sb.Append("</table><br>")
            PrevTotal += Total
        Next

        Return sb.ToString()

    End Function

#End Region

End Module
