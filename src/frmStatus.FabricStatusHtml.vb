Option Strict Off
Imports ADODB
Imports System.Data.SqlClient
Imports System.Text
Imports System.Globalization.DateTimeFormatInfo
Imports Microsoft.Office.Interop

Partial Public Class frmStatus
    Inherits System.Windows.Forms.Form

#Region "Fabric Report"
    ''' <summary>
    ''' Builds the fabric status report as one HTML string. It writes a title, a header row built
    ''' from the columns of the first table of DS, and one table row per data row. Optional PO date,
    ''' delivery date and supplier columns are filled from the first table of PoNoDs. Form controls
    ''' steer the output: chkPending picks the title, cmbWise picks the subtitle and how PO rows are
    ''' matched, txtStyle.Tag hides the style column, and NoSuppress turns off blanking of repeated
    ''' values.
    ''' </summary>
    Private Function FabricReport(ByVal DS As DataSet, ByVal PoNoDs As DataSet) As String
        Dim Msg, strSuplReference, strSuplStyle, strSuplItemCode, strSuplContent, strSuplColor, strSuplWeaven As String
        Dim strSuplCount, strSuplWidth, strSuplRef, strSuplFabType As String
        Dim strHeader As String
        Dim drArray() As DataRow
        Dim strTrim, PoNos, DelDates, Suppliers As String
        Dim strIpoNo As String
        Dim strFabid As String
        Dim FieldArray As String
        ' The selected field tags joined by commas. Later tests look for "PoNo_Date", "DelDate"
        ' and "Supplier" in it with InStr, so they are substring matches, not exact tag
        ' comparisons.
        FieldArray = FldColumn.GetSelectedTagAsString(",")

        Dim PopoNo, PoDelDate, PoSupplier As String
        Dim i, FabricCount, j, K, GarageCount As Integer
        Dim StrStyle As String
        ' All markup is appended to this one StringBuilder, which suits the large number of small
        ' cell strings added per row.
        Dim NewMsg As New System.Text.StringBuilder
        Dim DsCount, br, bk As Integer
        Dim Dr, PoNoDr As DataRow
        Dim ColName As String
        Dim cnt As Integer
        ' Only the title text depends on the pending checkbox; the table layout is the same either
        ' way.
        If chkPending.Checked = True Then
            strHeader = "ORDER STATUS FOR FABRIC - PENDING ORDERS"
        Else
            strHeader = "ORDER STATUS FOR FABRIC"
        End If

        NewMsg.Append("<Html><Body>")
        NewMsg.Append("<center><Font Face='Verdana' size=4><b>" & strHeader & "</b></font></center><BR>")
        ' Index 0 adds no subtitle, and so does any index outside 1 to 3.
        Select Case cmbWise.SelectedIndex
            Case 0
            Case 1 : NewMsg.Append("<center><Font Face='Verdana' size=2><b>( IPO wise )</b></font></center><BR>")
            Case 2 : NewMsg.Append("<center><Font Face='Verdana' size=2><b>( Style wise )</b></font></center><BR>")
            Case 3 : NewMsg.Append("<center><Font Face='Verdana' size=2><b>( Item wise )</b></font></center><BR>")
        End Select

        ' HtmlFont is an opening font tag closed here by the literal </font>; every header and
        ' data cell below relies on that same pairing.
        NewMsg.Append(HtmlFont & "<b>" & Trim(PrintHead()) & "</b></font><BR>")
        NewMsg.Append("<Table border = 1 cellspacing = 0 bordercolorlight = gray bordercolordark = white>")
        NewMsg.Append("<TR bordercolordark=White  bordercolorlight=Gray>")


        ' Header cells are emitted in the order the columns appear in DS, and the row loop below
        ' walks the same order, so each data cell lands under its heading. Columns not named in a
        ' Case get neither a header nor a cell.
        For cnt = 0 To DS.Tables(0).Columns.Count - 1
            ' The column name is lowercased before matching, so only the lowercase Case labels can
            ' match a column.
            Select Case LCase(DS.Tables(0).Columns(cnt).ColumnName)
                Case "Fabid" : '*************Fabid
                Case "ipono" : NewMsg.Append("<td align = center ><b>" & HtmlFont & "IpoNo</b></Font></td>")
                ' The style column appears only when Val(txtStyle.Tag) is 0, and the row loop uses
                ' the same test so header and cells stay in step. A non-numeric or empty tag also
                ' gives Val 0 and shows the column.
                Case "style" : If Val(txtStyle.Tag) = 0 Then NewMsg.Append("<td align = center ><b>" & HtmlFont & "Style</b></Font></td>")
                Case "fabcolor" : NewMsg.Append("<td align = center ><b>" & HtmlFont & "Color</b></Font></td>")
                Case "orderno" : NewMsg.Append("<td align = center ><b>" & HtmlFont & "OrderNo</b></Font></td>")
                Case "fabrictype" : NewMsg.Append("<td align = center ><b>" & HtmlFont & "FabType</b></Font></td>")
                Case "content" : NewMsg.Append("<td align = center ><b>" & HtmlFont & "Content</b></Font></td>")
                Case "weaven" : NewMsg.Append("<td align = center ><b>" & HtmlFont & "WeavenType</b></Font></td>")
                Case "counts" : NewMsg.Append("<td align = center ><b>" & HtmlFont & "Counts</b></Font></td>")
                Case "width" : NewMsg.Append("<td align = center ><b>" & HtmlFont & "Width</b></Font></td>")
                Case "reference" : NewMsg.Append("<td align = center ><b>" & HtmlFont & "Ref</b></Font></td>")
                Case "itemcode" : NewMsg.Append("<td align = center ><b>" & HtmlFont & "ItemCode</b></Font></td>")
                Case "fabcolor" : NewMsg.Append("<td align = center ><b>" & HtmlFont & "FabColor</b></Font></td>")
                Case "garqty" : NewMsg.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "GarQty</b></Font></td>")
                Case "cons" : NewMsg.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "Cons</b></Font></td>")
                Case "est" : NewMsg.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "Est</b></Font></td>")
                Case "ord" : NewMsg.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "Ord</b></Font></td>")
                Case "rece" : NewMsg.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "Rece</b></Font></td>")
                Case "qcpass" : NewMsg.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "QcPass</b></Font></td>")
                Case "ret" : NewMsg.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "Ret</b></Font></td>")
                Case "issued" : NewMsg.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "Issued</b></Font></td>")
                Case "unitretqty" : NewMsg.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "UnitRetQty</b></Font></td>")
                Case "exorshort" : NewMsg.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "Excess/Short</b></Font></td>")
                Case "excessavail" : NewMsg.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "Excess/Avail</b></Font></td>")
                Case "balance" : NewMsg.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "Balance</b></Font></td>")
                Case "rejected" : NewMsg.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "Rej</b></Font></td>")
                Case "shortage" : NewMsg.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "Shortage</b></Font></td>")
                Case "excessqty" : NewMsg.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "ExcQty</b></Font></td>")
                Case "excessper" : NewMsg.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "ExcPer</b></Font></td>")
                Case "balqty" : NewMsg.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "BalQty</b></Font></td>")
                Case "unit" : NewMsg.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "Unit</b></Font></td>")
                Case "availphystock" : NewMsg.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "Avail Phy Stock</b></Font></td>")
                Case "excessstock" : NewMsg.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "Excess Stock</b></Font></td>")
                Case "actorderqty" : NewMsg.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "Act Ord Qty</b></Font></td>")
                Case "toorderqty" : NewMsg.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "To Order Qty</b></Font></td>")
                Case "remarks" : NewMsg.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "Remarks</b></Font></td>")
                Case "sent" : NewMsg.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "Sent</b></Font></td>")
                Case "received" : NewMsg.Append("<td align = center WIDTH = 60  ><b>" & HtmlFont & "Received</b></Font></td>")
            End Select
        Next

        ' The three PO columns always come after all data columns, in this fixed order. Each row
        ' appends its PO cells in the same order, either as values or as "X", keeping every row as
        ' wide as the header.
        If InStr(FieldArray, "PoNo_Date") > 0 Then NewMsg.Append("<td align = center WIDTH  = 70><B>" & HtmlFont & "PoDate</B></Font></td>")
        If InStr(FieldArray, "DelDate") > 0 Then NewMsg.Append("<td align = center WIDTH  = 70><B>" & HtmlFont & "DelDate</B></Font></td>")
        If InStr(FieldArray, "Supplier") > 0 Then NewMsg.Append("<td align = center WIDTH  = 120><B>" & HtmlFont & "Supplier</B></Font></td>")

        NewMsg.Append("</tr>")
        ' Each text column is compared with the value on the previous row. A repeated value prints
        ' as a blank cell unless NoSuppress is True, which makes rows look grouped. The trackers
        ' start as Nothing, which VB compares equal to "", so the first row prints every non-empty
        ' value.
        For j = 0 To DS.Tables(0).Rows.Count - 1
            Dr = DS.Tables(0).Rows(j)
            NewMsg.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
            For K = 0 To DS.Tables(0).Columns.Count - 1
                ColName = LCase(DS.Tables(0).Columns(K).ColumnName)
                Select Case ColName
                    Case "Fabid" : '*************Fabid
                    ' The IPO cell uses &nbsp; for a repeated value, while the other suppressed
                    ' columns below emit a plain space.
                    Case "ipono" : NewMsg.Append("<td align = left >" & HtmlFont & IIf(strIpoNo <> Dr("IpoNo").ToString Or NoSuppress = True, Dr("IpoNo"), "&nbsp;") & "<b></Font></td>") : strIpoNo = Dr("IpoNo").ToString
                    Case "style"
                        ' The previous-style tracker is updated only when the column is shown,
                        ' using the same test as the header.
                        If Val(txtStyle.Tag) = 0 Then NewMsg.Append("<td align = left >&nbsp;" & HtmlFont & IIf(StrStyle <> Dr("style").ToString Or NoSuppress = True, Dr("style"), " ") & "<b></Font></td>")
                        If Val(txtStyle.Tag) = 0 Then StrStyle = Dr("style").ToString
                    ' Each suppressed column keeps its own tracker. For example, a color prints
                    ' again whenever it changes, even if the IPO and style above it stayed the
                    ' same.
                    Case "fabcolor" : NewMsg.Append("<td align = left >&nbsp;" & HtmlFont & IIf(strSuplColor <> Dr("fabcolor").ToString Or NoSuppress = True, Dr("fabcolor"), " ") & "<b></Font></td>") : strSuplColor = Dr("fabcolor").ToString
                    Case "orderno" : NewMsg.Append("<td align =left >&nbsp;" & HtmlFont & IIf(strSuplReference <> Dr("orderno").ToString Or NoSuppress = True, Dr("orderno"), " ") & "<b></Font></td>") : strSuplReference = Dr("orderno").ToString
                    Case "fabrictype" : NewMsg.Append("<td align = left >&nbsp;" & HtmlFont & IIf(strSuplFabType <> Dr("fabrictype").ToString Or NoSuppress = True, Dr("fabrictype"), " ") & "<b></Font></td>") : strSuplFabType = Dr("fabrictype").ToString
                    Case "content" : NewMsg.Append("<td align = left >&nbsp;" & HtmlFont & IIf(strSuplContent <> Dr("content").ToString Or NoSuppress = True, Dr("content"), " ") & "<b></Font></td>") : strSuplContent = Dr("content").ToString
                    Case "weaven" : NewMsg.Append("<td align =left>&nbsp;" & HtmlFont & IIf(strSuplWeaven <> Dr("weaven").ToString Or NoSuppress = True, Dr("weaven"), " ") & "<b></Font></td>") : strSuplWeaven = Dr("weaven").ToString
                    Case "counts" : NewMsg.Append("<td align =left>&nbsp;" & HtmlFont & IIf(strSuplCount <> Dr("counts").ToString Or NoSuppress = True, Dr("counts"), " ") & "<b></Font></td>") : strSuplCount = Dr("counts").ToString
                    ' Width and item code are never suppressed; they print on every row even when
                    ' equal to the row above.
                    Case "width" : NewMsg.Append("<td align =left >&nbsp;" & HtmlFont & Dr("width") & "<b></Font></td>")
                    Case "reference" : NewMsg.Append("<td align = center >&nbsp;" & HtmlFont & IIf(strSuplRef <> Dr("reference").ToString Or NoSuppress = True, Dr("reference"), " ") & "<b></Font></td>") : strSuplRef = Dr("reference").ToString
                    Case "itemcode" : NewMsg.Append("<td align =left >&nbsp;" & HtmlFont & Dr("itemcode") & "<b></Font></td>")
                    Case "fabcolor" : NewMsg.Append("<td align = left >&nbsp;" & HtmlFont & Dr("fabcolor") & "<b></Font></td>")
                    Case "garqty" : NewMsg.Append("<td align = right >" & HtmlFont & Dr("garqty") & "<b></Font></td>")
                    ' Cons is rounded to two places and padded, so 1.2345 becomes "1.23" and 0.5
                    ' becomes "0.50". Val turns a non-numeric value into 0, which prints as
                    ' "0.00".
                    Case "cons" : NewMsg.Append("<td align = right >" & HtmlFont & Format(System.Math.Round(Val(Dr("cons")), 2), "#0.00") & "<b></Font></td>")
                    Case "est" : NewMsg.Append("<td align = right >" & HtmlFont & Dr("est") & "<b></Font></td>")
                    Case "ord" : NewMsg.Append("<td align = right >" & HtmlFont & Dr("ord") & "<b></Font></td>")
                    Case "rece" : NewMsg.Append("<td align = right >" & HtmlFont & Dr("rece") & "<b></Font></td>")
                    Case "qcpass" : NewMsg.Append("<td align = right >" & HtmlFont & Dr("qcpass") & "<b></Font></td>")
                    Case "ret" : NewMsg.Append("<td align = right >" & HtmlFont & Dr("ret") & "<b></Font></td>")
                    Case "issued" : NewMsg.Append("<td align = right >" & HtmlFont & Dr("issued") & "<b></Font></td>")
                    Case "unitretqty" : NewMsg.Append("<td align = right >" & HtmlFont & Dr("unitretqty") & "<b></Font></td>")
                    Case "exorshort" : NewMsg.Append("<td align = right >" & HtmlFont & Dr("ExorShort") & "<b></Font></td>")
                    Case "excessavail" : NewMsg.Append("<td align = right >" & HtmlFont & Dr("excessavail") & "<b></Font></td>")
                    Case "balance" : NewMsg.Append("<td align = right >" & HtmlFont & Dr("balance") & "<b></Font></td>")
                    Case "rejected" : NewMsg.Append("<td align = right >" & HtmlFont & Dr("rejected") & "<b></Font></td>")
                    Case "shortage" : NewMsg.Append("<td align = right >" & HtmlFont & Dr("Shortage") & "<b></Font></td>")
                    Case "excessqty" : NewMsg.Append("<td align = right >" & HtmlFont & Dr("excessqty") & "<b></Font></td>")
                    Case "excessper" : NewMsg.Append("<td align = right >" & HtmlFont & Dr("excessper") & "<b></Font></td>")
                    Case "balqty" : NewMsg.Append("<td align = right >" & HtmlFont & Dr("balqty") & "<b></Font></td>")
                    Case "unit" : NewMsg.Append("<td align = right >&nbsp;" & HtmlFont & Dr("unit") & "<b></Font></td>")
                    Case "availphystock" : NewMsg.Append("<td align = right >" & HtmlFont & Dr("availphystock") & "<b></Font></td>")
                    Case "excessstock" : NewMsg.Append("<td align = right >&nbsp;" & HtmlFont & Dr("excessstock") & "<b></Font></td>")
                    Case "actorderqty" : NewMsg.Append("<td align = right >&nbsp;" & HtmlFont & Dr("actorderqty") & "<b></Font></td>")
                    Case "toorderqty" : NewMsg.Append("<td align = right >&nbsp;" & HtmlFont & Dr("toorderqty") & "<b></Font></td>")
                    Case "remarks" : NewMsg.Append("<td align = right >&nbsp;" & HtmlFont & Dr("remarks") & "<b></Font></td>")
                    Case "sent" : NewMsg.Append("<td align = right >&nbsp;" & HtmlFont & Dr("sent") & "<b></Font></td>")
                    Case "received" : NewMsg.Append("<td align = right >&nbsp;" & HtmlFont & Dr("received") & "<b></Font></td>")
                End Select
            Next
            PoNoDr = Nothing
            ' The PO cells come from PoNoDs. When that set is missing or has no tables, the Else
            ' branches below write "X" in each selected PO column, so the row still has as many
            ' cells as the header.
            If Not PoNoDs Is Nothing Then
                If PoNoDs.Tables.Count > 0 Then
                    Select Case cmbWise.SelectedIndex
                        ' The filter keys depend on cmbWise. Index 0 matches IPO, style, fabric id
                        ' and color; index 1 drops fabric id; index 2 matches style and color
                        ' only; index 3 matches color and fabric id. The current DS row must carry
                        ' the columns each filter reads (IpoNo, style, FabId, fabcolor), or the
                        ' DataRow lookup throws. Single quotes in style and color are doubled so
                        ' they do not end the quoted literal in the DataTable.Select expression.
                        Case 0 : drArray = PoNoDs.Tables(0).Select("ipono = '" & DS.Tables(0).Rows(j)("IpoNo") & "' and style = '" & DS.Tables(0).Rows(j)("style").ToString.Replace("'", "''") & "' and FabId = '" & DS.Tables(0).Rows(j)("FabId") & "' and color = '" & DS.Tables(0).Rows(j)("fabcolor").ToString.Replace("'", "''") & "'")
                        Case 1 : drArray = PoNoDs.Tables(0).Select("ipono = '" & DS.Tables(0).Rows(j)("IpoNo") & "' and style = '" & DS.Tables(0).Rows(j)("style").ToString.Replace("'", "''") & "' and color = '" & DS.Tables(0).Rows(j)("fabcolor").ToString.Replace("'", "''") & "'")
                        Case 2 : drArray = PoNoDs.Tables(0).Select(" style = '" & DS.Tables(0).Rows(j)("style").ToString.Replace("'", "''") & "' and color = '" & DS.Tables(0).Rows(j)("fabcolor").ToString.Replace("'", "''") & "'")
                        Case 3 : drArray = PoNoDs.Tables(0).Select(" color = '" & DS.Tables(0).Rows(j)("fabcolor").ToString.Replace("'", "''") & "' and FabId = '" & DS.Tables(0).Rows(j)("FabId") & "'")
                    End Select
                    ' When no PO row matches, the Else branch writes "X" placeholders instead of
                    ' values.
                    If drArray.Length > 0 Then
                        PoNos = ""
                        DelDates = ""
                        Suppliers = ""
                        ' Each matched PO row appends its value plus ", " to three separate lists.
                        ' Each list makes its own skip decision, so the lists can end up with
                        ' different lengths.
                        For bk = 0 To drArray.Length - 1
                            ' The skip test compares the value with the whole list built so far.
                            ' It therefore drops a value only when the list holds just that same
                            ' value. For A, A, B the list becomes "A, B, ", but for A, B, A it
                            ' becomes "A, B, A, ".
                            If Trim(PoNos) <> Trim(drArray(bk).Item("PoDate")) & "," Then PoNos = PoNos & drArray(bk).Item("PoDate") & ", "
                            If Trim(DelDates) <> Trim(drArray(bk).Item("DelDate")) & "," Then DelDates = DelDates & drArray(bk).Item("DelDate") & ", "
                            If Trim(Suppliers) <> Trim(drArray(bk).Item("Supplier")) & "," Then Suppliers = Suppliers & drArray(bk).Item("Supplier") & ", "
                        Next
                        ' Removes the trailing ", ". For example, "A, B, " trims to "A, B,"
                        ' (length 5), and its first 4 characters give "A, B". The first matched
                        ' row is always appended, so the list is never empty at this point.
                        PoNos = PoNos.Substring(0, Len(Trim(PoNos)) - 1)
                        DelDates = DelDates.Substring(0, Len(Trim(DelDates)) - 1)
                        Suppliers = Suppliers.Substring(0, Len(Trim(Suppliers)) - 1)

                        If InStr(FieldArray, "PoNo_Date") > 0 Then
                            ' Because of "And 0" this condition always evaluates to False, so the
                            ' PO list is written on every row and the tracker never blanks it. The
                            ' same holds for the delivery date and supplier tests below.
                            If LCase(PopoNo) = LCase(PoNos) And 0 Then
                                NewMsg.Append("<TD>" & HtmlFont & "&nbsp</font></td>")
                            Else
                                NewMsg.Append("<TD>" & HtmlFont & PoNos & "&nbsp</font></td>")
                                PopoNo = PoNos
                            End If
                        End If


                        If InStr(FieldArray, "DelDate") > 0 Then
                            If LCase(PoDelDate) = LCase(DelDates) And 0 Then
                                NewMsg.Append("<TD>" & HtmlFont & "&nbsp</font></td>")
                            Else
                                NewMsg.Append("<TD>" & HtmlFont & DelDates & "&nbsp</font></td>")
                                PoDelDate = DelDates
                            End If
                        End If

                        If InStr(FieldArray, "Supplier") > 0 Then
                            If LCase(PoSupplier) = LCase(Suppliers) And 0 Then
                                NewMsg.Append("<TD>" & HtmlFont & "&nbsp</font></td>")
                            Else
                                ' Only the first 15 characters of the supplier list are shown, so
                                ' a long name or a list of several suppliers is cut short in the
                                ' cell.
                                NewMsg.Append("<TD>" & HtmlFont & Microsoft.VisualBasic.Left(Suppliers, 15) & "&nbsp</font></td>")
                                PoSupplier = Suppliers
                            End If
                        End If


                    Else
                        ' This is the branch for no matching PO rows: each selected PO column gets
                        ' an "X".
                        If InStr(FieldArray, "PoNo_Date") > 0 Then NewMsg.Append("<td align = center >" & HtmlFont & "X</Font></td>")
                        If InStr(FieldArray, "DelDate") > 0 Then NewMsg.Append("<td align = center >" & HtmlFont & "X</Font></td>")
                        If InStr(FieldArray, "Supplier") > 0 Then NewMsg.Append("<td align = center >" & HtmlFont & "X</Font></td>")
                    End If
                Else
                    ' PoNoDs exists but has no tables, so each selected PO column gets an "X".
                    If InStr(FieldArray, "PoNo_Date") > 0 Then NewMsg.Append("<td align = center >" & HtmlFont & "X</Font></td>")
                    If InStr(FieldArray, "DelDate") > 0 Then NewMsg.Append("<td align = center >" & HtmlFont & "X</Font></td>")
                    If InStr(FieldArray, "Supplier") > 0 Then NewMsg.Append("<td align = center >" & HtmlFont & "X</Font></td>")
                End If
            Else
                ' PoNoDs is Nothing, so each selected PO column gets an "X", as in the other
                ' fallbacks.
                If InStr(FieldArray, "PoNo_Date") > 0 Then NewMsg.Append("<td align = center >" & HtmlFont & "X</Font></td>")
                If InStr(FieldArray, "DelDate") > 0 Then NewMsg.Append("<td align = center >" & HtmlFont & "X</Font></td>")
                If InStr(FieldArray, "Supplier") > 0 Then NewMsg.Append("<td align = center >" & HtmlFont & "X</Font></td>")
            End If

            ' Closes the row only after both the data cells and the PO cells are written, so both
            ' land in the same table row.
            NewMsg.Append("</TR>")
        Next j

        ' Closes the table and the document; the caller receives the complete markup as one
        ' string.
        NewMsg.Append("</TABLE>")
        NewMsg.Append("</Body></Html>")
        Return NewMsg.ToString
    End Function
#End Region

End Class
