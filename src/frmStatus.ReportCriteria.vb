Option Strict Off
Option Explicit On

Imports System.data.sqlclient
Imports System.Drawing.Printing
Imports System.IO
Imports Microsoft.VisualBasic.Compatibility.VB6


Partial Public Class frmStatus
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a filtered order-status report from the form's filter controls. GetCondition turns
    ''' the filters into SQL clauses, each starting with " And". GetFabricDataSet puts those clauses
    ''' after a fixed join of RptOrderStatusFabricList and QryBookedOrders, runs the query through
    ''' the WovenService web service and trims some columns from the result. PrintHead renders the
    ''' active filters as an HTML table for the report heading, and ShowReport writes an HTML string
    ''' to Report.html and opens it in a frmReports browser. PrintHead and GetCondition read the
    ''' same controls, mostly treating a nonzero Tag as a chosen filter, so a filter added to one
    ''' usually needs adding to the other.
    ''' </summary>
    Private Function PrintHead() As String
        Dim Flag As Boolean
        Dim StrHead As String
        Dim strTemp As String

        ' GetCondition uses this Tag as the CompanyID value, and Val of an empty or non-numeric
        ' Tag is 0, so no row is added when no company is chosen.
        If Val(txtCompany.Tag) <> 0 Then
            Flag = True
            strTemp = strTemp & "<TR bordercolordark=White  bordercolorlight=Gray><TD>" & HtmlFont & " Company:</Font></TD>" & _
                    "<TD>" & HtmlFont & Trim(txtCompany.Text) & "</Font></TD></TR>"
        End If

        If Val(txtBuyer.Tag) <> 0 Then
            Flag = True
            strTemp = strTemp & "<TR bordercolordark=White  bordercolorlight=Gray><TD>" & HtmlFont & "Buyer:</Font></TD>" & _
                   "<TD>" & HtmlFont & Trim(txtBuyer.Text) & "</Font></TD></TR>"
        End If

        ' A cboType text other than Sample or Bulk adds no row here, although GetCondition then
        ' filters on OrderType 'J'.
        If Trim(cboType.Text) = "Sample" Then
            Flag = True
            strTemp = strTemp & "<TR bordercolordark=White  bordercolorlight=Gray><TD>" & HtmlFont & "OrderType :</Font></TD>" & _
                    "<TD>" & HtmlFont & "Sample</Font></TD></TR>"
        ElseIf Trim(cboType.Text) = "Bulk" Then
            Flag = True
            strTemp = strTemp & "<TR bordercolordark=White  bordercolorlight=Gray><TD>" & HtmlFont & "OrderType :</Font></TD>" & _
                    "<TD>" & HtmlFont & "Bulk</Font></TD></TR>"
        End If


        ' Index 0 of CboDiv, like index 0 of cboIL below, counts as "no filter"; any other
        ' selection adds a row with the combo's text, labelled Gender.
        If CboDiv.SelectedIndex <> 0 Then
            Flag = True
            strTemp = strTemp & "<TR bordercolordark=White  bordercolorlight=Gray><TD>" & HtmlFont & "Gender :</font></TD>" & _
                    "<TD>" & HtmlFont & Trim(CboDiv.Text) & "</Font></TD></TR>"
        End If

        If Val(txtGarment.Tag) <> 0 Then
            Flag = True
            strTemp = strTemp & "<TR bordercolordark=White  bordercolorlight=Gray><TD>" & HtmlFont & "Garment:</font></TD>" & _
                    "<TD>" & HtmlFont & Trim(txtGarment.Text) & "</Font></TD></TR>"
        End If

        If Val(txtSeason.Tag) <> 0 Then
            Flag = True
            strTemp = strTemp & "<TR bordercolordark=White  bordercolorlight=Gray><TD>" & HtmlFont & "Season:</Font></TD>" & _
                    "<TD>" & HtmlFont & Trim(txtSeason.Text) & "</Font></TD></TR>"
        End If

        ' In item-wise mode a Style row is added even when txtStyle is empty, filled from
        ' getstyles(), with a trailing &nbsp; so the cell is not left blank.
        If cmbWise.Text.ToUpper = "ITEMWISE" Then
            If Len(Trim(txtStyle.Text)) > 0 Then
                Flag = True
                strTemp = strTemp & "<TR bordercolordark=White  bordercolorlight=Gray><TD>" & HtmlFont & "Style:</font></TD>" & _
                        "<TD>" & HtmlFont & Trim(txtStyle.Text) & "</Font></TD></TR>"
            Else
                Flag = True
                strTemp = strTemp & "<TR bordercolordark=White  bordercolorlight=Gray><TD>" & HtmlFont & "Style:</font></TD>" & _
                             "<TD>" & HtmlFont & getstyles() & "&nbsp;</Font></TD></TR>"
            End If
        Else
            If Len(Trim(txtStyle.Text)) > 0 Then
                Flag = True
                strTemp = strTemp & "<TR bordercolordark=White  bordercolorlight=Gray><TD>" & HtmlFont & "Style:</font></TD>" & _
                         "<TD>" & HtmlFont & Trim(txtStyle.Text) & "</Font></TD></TR>"
            End If
        End If

        ' This row is driven by the IPO Text, while GetCondition filters on the IPO Tag; a text
        ' that is empty or does not start with a number gives Val 0 and no row.
        If Val(txtIPONO.Text) <> 0 Then
            Flag = True
            strTemp = strTemp & "<TR bordercolordark=White  bordercolorlight=Gray><TD>" & HtmlFont & "IpoNo :</Font></TD>" & _
                  "<TD>" & HtmlFont & Trim(txtIPONO.Text) & "</Font></TD></TR>"
        End If

        If cboIL.SelectedIndex <> 0 Then
            Flag = True
            strTemp = strTemp & "<TR bordercolordark=White  bordercolorlight=Gray><TD>" & HtmlFont & "Source :</Font></TD>" & _
                   "<TD>" & HtmlFont & Trim(cboIL.Text) & "</Font></TD></TR>"
        End If

        If Val(txtType.Tag) <> 0 Then
            Flag = True
            strTemp = strTemp & "<TR bordercolordark=White  bordercolorlight=Gray><TD>" & HtmlFont & "Type :</Font></TD>" & _
                  "<TD>" & HtmlFont & Trim(txtType.Text) & "</Font></TD></TR>"
        End If

        If Val(txtItem.Tag) <> 0 Then
            Flag = True
            strTemp = strTemp & "<TR bordercolordark=White  bordercolorlight=Gray><TD>" & HtmlFont & "Item :</Font></TD>" & _
                    "<TD>" & HtmlFont & Trim(txtItem.Text) & "</Font></TD></TR>"
        End If

        ' Flag is set only if at least one row was added; otherwise StrHead stays Nothing, which
        ' concatenates into the page as an empty string.
        If Flag Then
            StrHead = "<Table Cellspacing=0 Cellpadding=0  Border=1 width=675 bordercolordark=white bordercolorlight=gray>" & strTemp & "</Table><BR>"
        End If

        PrintHead = StrHead
    End Function

    Private Function ShowReport(ByVal HtmlStr As String)
        ' Dir returns an empty string when the file is missing, so Kill runs only when an earlier
        ' Report.html exists.
        If Len(Dir(Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) <> 0 Then Kill(Application.CommonAppDataPath & "\Report.html")

        Dim hStream As New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
        Dim WriteHeader As New StreamWriter(hStream)

        WriteHeader.Write(HtmlStr)
        ' The writer is closed before navigation so the browser reads the complete file.
        WriteHeader.Close()
        hStream.Close()

        ' Only creating and showing the report form is guarded; failures there are shown in a
        ' message box, while errors writing the file above are not caught here.
        Try
            Dim f As New frmReports
            f.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            f.Show()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Order Status For Fabric")
        End Try

    End Function


    ''' <summary>
    ''' Clauses are joined with " And" so the result can follow an existing WHERE. StrAlias prefixes
    ''' only some columns, for example "S." gives S.Cancelled. Other columns are either unprefixed
    ''' (WeavenId, DivId, FabId, Source) or use a fixed alias (S., O., T.).
    ''' </summary>
    Private Function GetCondition(Optional ByVal StrAlias As String = "") As String
        Dim Str As String
        Dim ReportHead As String
        Str = ""
        ' Worked example with StrAlias "S.", only company 5 chosen and cboType blank: " And
        ' S.Cancelled = 'N' And S.Closed='N' And S.CompanyID = 5 and S.Closed='N' And S.OrderType
        ' = 'J'".
        Str = Str & " And " & StrAlias & "Cancelled = '" & "N" & "'"

        Str = Str & " And " & StrAlias & "Closed='" & "N" & "'"

        If Val(txtCompany.Tag) <> 0 Then
            Str = Str & " And " & StrAlias & "CompanyID = " & CDbl(Val(txtCompany.Tag))
            ReportHead = " Company :" & Trim(txtCompany.Text)
        End If

        If Val(txtBuyer.Tag) <> 0 Then
            Str = Str & " And " & StrAlias & "BuyerID=" & CDbl(Val(txtBuyer.Tag))
            ReportHead = ReportHead & " Buyer :" & Trim(txtBuyer.Text)
        End If

        If Val(txtSeason.Tag) <> 0 Then
            Str = Str & " And " & StrAlias & "SeasonID=" & CDbl(Val(txtSeason.Tag))
            ReportHead = ReportHead & " Season : " & Trim(txtSeason.Text)
        End If

        ' The Style and IPO Tags are inserted unchanged inside IN (...), so any quoting and comma
        ' separation must already be present in the Tag.
        If Trim(txtStyle.Tag).Length > 0 Then
            Str = Str & " And " & StrAlias & " Style in (" & Trim(txtStyle.Tag) & ")"
            ReportHead = ReportHead & " Style : " & Trim(txtStyle.Text)
        End If

        If Val(txtGarment.Tag) <> 0 Then
            Str = Str & " And " & StrAlias & "GarmentID=" & CDbl(Val(txtGarment.Tag))
            ReportHead = ReportHead & " Garment :" & Trim(txtGarment.Text)
        End If

        If Trim(txtIPONO.Tag).Length > 0 Then
            Str = Str & " And " & StrAlias & " IpoNo in (" & Trim(txtIPONO.Tag) & ")"
            ReportHead = ReportHead & " Ipono :" & Trim(txtIPONO.Tag)
        End If

        If cboIL.SelectedIndex <> 0 Then
            ' Source is matched on its first character only. For example, a combo text beginning
            ' with "L" gives Left(Source,1) ='L'.
            Str = Str & " And Left(Source,1) ='" & Microsoft.VisualBasic.Left(Trim(cboIL.Text), 1) & "'"
            ReportHead = ReportHead & " Source :" & Trim(cboIL.Text)
        End If

        ' The index is shifted by one: index 1 filters S.UnitId, index 2 filters S.SewUnitId, and
        ' index 0 or any other index adds no unit clause.
        Select Case CboUnit.SelectedIndex - 1
            Case 0
                Str = Str & " And S.UnitId=" & Val(txtunit.Tag)
            Case 1
                Str = Str & " And S.SewUnitId=" & Val(txtunit.Tag)
        End Select

        If Val(txtType.Tag) <> 0 Then
            Str = Str & " And WeavenId=" & Val(txtType.Tag)
            ReportHead = ReportHead & " Type :" & Val(txtType.Text)
        End If

        If CboDiv.SelectedIndex <> 0 Then
            ' The division clause is added only when the selected item's data value is positive,
            ' even if a non-first entry is selected.
            If GetItemData(CboDiv, CboDiv.SelectedIndex) > 0 Then
                Str = Str & " And DivId =" & Val(GetItemData(CboDiv, CboDiv.SelectedIndex))
                ReportHead = ReportHead & " Division :" & Trim(CboDiv.Text)
            End If
        End If

        If Len(Str) > 0 Then
            Str = Str & " and " & StrAlias & "Closed='" & "N" & "'"
        End If

        ' Order type is always filtered: Sample gives 'S', Bulk gives 'B', and any other text,
        ' including blank, gives 'J'.
        If Trim(cboType.Text) = "Sample" Then
            Str = Str & " And " & StrAlias & "OrderType = '" & "S" & "'"
            ReportHead = ReportHead & " OrderType  = 'Sample'"
        ElseIf Trim(cboType.Text) = "Bulk" Then
            Str = Str & " And " & StrAlias & "OrderType = '" & "B" & "'"
            ReportHead = ReportHead & " OrderType  = 'Bulk'"
        Else
            Str = Str & " And " & StrAlias & "OrderType = '" & "J" & "'"
            ReportHead = ReportHead & " OrderType  = 'Job Order'"
        End If

        ' The item column depends on the form's Tag: O.TrimId for trim status, FabId for fabric
        ' status, T.Typeid for trim issue status. Any other Tag adds no item clause.
        If Val(txtItem.Tag) <> 0 Then
            If LCase(Me.Tag) = "ordtrimstatus" Then
                Str = Str & " And O.TrimId=" & Val(txtItem.Tag)
            ElseIf LCase(Me.Tag) = "ordfabstatus" Then
                Str = Str & " and FabId=" & Val(txtItem.Tag)
            ElseIf LCase(Me.Tag) = "trimissstatus" Then
                Str = Str & " And T.Typeid=" & Val(txtItem.Tag)
            End If
        End If

        If cmbgartype.Visible Then
            If cmbgartype.SelectedIndex > 0 Then
                ' Choose is 1-based, so SelectedIndex 1 to 4 maps to W, K, L, O, and index 0 adds
                ' nothing.
                Str = Str & " And GarmentType ='" & Choose(cmbgartype.SelectedIndex, "W", "K", "L", "O").ToString() & "'"
            End If
        End If

        If RbtnExcess.Checked Then
            Str = Str & " And ExFromSupp > 0"
        End If

        If RbtnBaltosup.Checked Then
            Str = Str & "And BalQty > 0 "
        End If

        GetCondition = Str

    End Function

    Private Function GetFabricDataSet(ByVal Cond As String) As DataSet
        Dim ds As New DataSet
        Dim proxy As WovenServ.WovenService
        Dim strsql As String
        Dim strFinalXml As String
        Dim Fabric As String

        Fabric = FldColumn.GetSelectedTagAsString(",")

        ' cmbWise picks the row level. Index 0 lists each fabric line without grouping; 1 groups
        ' by IPO, style, colour and unit; 2 groups by style, colour and unit; 3 groups by fabric
        ' attributes and Fabid. In the grouped cases, the chosen Fabric columns must be aggregates
        ' or group keys for the query to run.
        Select Case cmbWise.SelectedIndex

            Case 0
                ' Cond is appended straight after the join conditions, which works because every
                ' clause from GetCondition begins with " And".
                strsql = " select S.FabId,S.Ipono,S.Style,S.FabColor," & Trim(Fabric) & _
                        " from RptOrderStatusFabricList as S,QryBookedOrders as O where 1=1 and " & _
                        " S.Orderid=O.Orderid and S.Ipono = O.Ipono and S.OrderNo=O.Orderno and S.Style=O.Style and S.GarmentId=O.GarmentId " & Trim(Cond)

            Case 1

                strsql = " select S.Ipono,S.Style,S.FabColor," & Trim(Fabric) & _
                         " from RptOrderStatusFabricList as S,QryBookedOrders as O where 1=1 and " & _
                         " S.Orderid=O.Orderid and S.Ipono = O.Ipono and S.OrderNo=O.Orderno and S.Style=O.Style and S.GarmentId=O.GarmentId " & Trim(Cond)
                strsql = strsql & " group by S.Ipono,S.Style,S.Fabcolor,S.unit order by S.Ipono,S.Style,S.Fabcolor,S.unit "

            Case 2

                strsql = " select S.Style,S.FabColor," & Trim(Fabric) & _
                         " from RptOrderStatusFabricList as S,QryBookedOrders as O where 1=1 and " & _
                         " S.Orderid=O.Orderid and S.Ipono = O.Ipono and S.OrderNo=O.Orderno and S.Style=O.Style and S.GarmentId=O.GarmentId " & Trim(Cond)
                strsql = strsql & " group by S.Style,S.Fabcolor,S.unit order by S.Style,S.Fabcolor,S.unit "

            Case 3
                strsql = " select S.Fabid,S.FabColor," & Trim(Fabric) & _
                        " from RptOrderStatusFabricList as S,QryBookedOrders as O where 1=1 and " & _
                        "S.Orderid=O.Orderid and S.Ipono = O.Ipono and S.OrderNo=O.Orderno and S.Style=O.Style and S.GarmentId=O.GarmentId " & Trim(Cond) & _
                         " group by S.ItemType,S.Content,S.WeavenType,S.Counts,S.width,S.Reference,S.ItemCode,S.FabColor,S.unit,S.Fabid " & _
                         " order by S.ItemType,S.Content,S.WeavenType,S.Counts,S.width,S.Reference,S.ItemCode,S.FabColor,S.unit"

        End Select

        proxy = New WovenServ.WovenService
        Dim Params As WovenServ.SqlParameter() = Nothing
        ' No parameters are passed, so all filter values travel inside the query text. The
        ' returned XML's OuterXml is parsed back into a DataSet by GetDataSet.
        strFinalXml = proxy.FillDatasetFromQuery(strsql, Params).OuterXml

        ds = GetDataSet(strFinalXml, "")

        ' A result with no tables is returned as is, so the column removals below never index a
        ' missing table.
        If ds.Tables.Count = 0 Then Return ds

        ' PoNo_Date, DelDate and Supplier are dropped from the first table when present, so they
        ' never reach the report whatever columns were selected.
        If ds.Tables(0).Columns.Contains("PoNo_Date") Then
            ds.Tables(0).Columns.Remove("PoNo_Date")
        End If

        If ds.Tables(0).Columns.Contains("DelDate") Then
            ds.Tables(0).Columns.Remove("DelDate")
        End If

        If ds.Tables(0).Columns.Contains("Supplier") Then
            ds.Tables(0).Columns.Remove("Supplier")
        End If

        GetFabricDataSet = ds

    End Function

End Class
