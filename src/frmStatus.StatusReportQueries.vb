Imports Target.WovenServ

Partial Public Class frmStatus
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the trim status query, runs it through WovenService and returns table 0 without the
    ''' PoNo_Date, DelDate and Supplier columns. Cond is written for other tables, so O.TrimId
    ''' becomes S.TrimId and WeavenId becomes T.TypeId to match the aliases joined here. Replace
    ''' compares with case by default, so differently cased names pass through unchanged.
    ''' </summary>
    Private Function GetTrimDataSet(ByVal Cond As String)
        Dim DS1 As New DataSet
        Dim ColumnSn As String
        Dim SelectString As String
        ' The selected field tags are joined with commas and placed straight into the select list
        ' after Description.
        ColumnSn = FldColumn.GetSelectedTagAsString(",")
        Cond = Replace(Cond, "O.TrimId", "S.TrimId")
        Cond = Replace(Cond, "WeavenId", "T.TypeId")

        ' Index 0 and the Else branch build the same select, but only index 0 adds Distinct. Index
        ' 5 leaves out IpoNo, and index 6 leaves out both IpoNo and Style, to match their
        ' groupings below.
        If cmbWise.SelectedIndex = 0 Then
            SelectString = "Select Distinct O.IpoNo,O.Style,T.Type + '/ ' + T.ItemDesc as Description," & Trim(ColumnSn) & _
                            " From QryTrimMst as T,bOrdStatusTrimSummary as S,  QryBookedOrders as O  " & _
                            "Where T.TrimId=S.Trimid and S.Ipono=O.Ipono and S.Orderid=O.Orderid and S.OrderNo=O.Orderno and S.Style=O.Style " & Trim(Cond)
        ElseIf cmbWise.SelectedIndex = 5 Then
            SelectString = "Select O.Style,T.Type + '/ ' + T.ItemDesc as Description," & Trim(ColumnSn) & _
                            " From QryTrimMst as T,bOrdStatusTrimSummary as S,  QryBookedOrders as O  " & _
                            "Where T.TrimId=S.Trimid and S.Style=O.Style and S.Orderid=O.Orderid and S.Ipono=O.Ipono and S.OrderNo=O.Orderno " & Trim(Cond)
        ElseIf cmbWise.SelectedIndex = 6 Then
            SelectString = "Select T.Type + '/ ' + T.ItemDesc as Description," & Trim(ColumnSn) & _
                            " From QryTrimMst as T,bOrdStatusTrimSummary as S,  QryBookedOrders as O  " & _
                            "Where T.TrimId=S.Trimid and S.Style=O.Style and S.Orderid=O.Orderid and S.Ipono=O.Ipono and S.OrderNo=O.Orderno " & Trim(Cond)
        Else
            SelectString = "Select O.IpoNo,O.Style,T.Type + '/ ' + T.ItemDesc as Description," & Trim(ColumnSn) & _
                            " From QryTrimMst as T,bOrdStatusTrimSummary as S,  QryBookedOrders as O  " & _
                            "Where T.TrimId=S.Trimid and S.Ipono=O.Ipono and S.Orderid=O.Orderid and S.OrderNo=O.Orderno and S.Style=O.Style " & Trim(Cond)
        End If

        ' Indexes 1 to 6 each add a group by and an order by that start with the leading select
        ' columns. Index 0 gets no group by and uses Distinct instead. An index above 6 gets
        ' neither.
        Select Case cmbWise.SelectedIndex
            Case 1 'IPO No
                SelectString = SelectString & " group by O.Ipono,O.Style,T.Type + '/ ' + T.ItemDesc,S.Unit  order by O.Ipono,O.Style,T.Type + '/ ' + T.ItemDesc,S.Unit "
            Case 2 'IPO No + COLOR
                SelectString = SelectString & " group by O.Ipono,O.Style,T.Type + '/ ' + T.ItemDesc,ItColor,T.ItStyle,S.Unit  order by O.Ipono,O.Style,T.Type + '/ ' + T.ItemDesc,ItColor,T.ItStyle,S.Unit "
            Case 3 'IPO No + SIZE
                SelectString = SelectString & " group by O.Ipono,O.Style,T.Type + '/ ' + T.ItemDesc,ITSize,T.ItStyle,S.Unit  order by O.Ipono,O.Style,T.Type + '/ ' + T.ItemDesc,ITSize,T.ItStyle,S.Unit "
            Case 4 'IPO No + COLOR + SIZE
                SelectString = SelectString & " group by O.Ipono,O.Style,T.Type + '/ ' + T.ItemDesc,ItColor,ITSize,T.ItStyle,S.Unit  order by O.Ipono,O.Style,T.Type + '/ ' + T.ItemDesc,ItColor,ITSize,T.ItStyle,S.Unit "
            Case 5 'STYLE
                SelectString = SelectString & " group by O.Style,T.Type + '/ ' + T.ItemDesc,S.Unit  order by O.Style,T.Type + '/ ' + T.ItemDesc,S.Unit "
            Case 6 'ITEM WISE
                SelectString = SelectString & " group by T.Type + '/ ' + T.ItemDesc,ItColor,ITSize,T.ItStyle,T.ItemCode,S.Unit   order by T.Type + '/ ' + T.ItemDesc,ItColor,ITSize,T.ItStyle,S.Unit   "
        End Select

        Dim oWT As New WovenService
        Dim oResultXmlDoc As String
        ' The service returns an XML document, and GetDataSet turns its outer XML back into a
        ' DataSet.
        oResultXmlDoc = oWT.FillDatasetFromQuery(SelectString, Nothing).OuterXml
        DS1 = GetDataSet(oResultXmlDoc, "")
        ' An empty DataSet is returned as it is, so callers must check Tables.Count before they
        ' read table 0.
        If DS1.Tables.Count = 0 Then
            GetTrimDataSet = DS1
            Exit Function
        End If
        ' Columns.Remove throws when the column is absent, so each removal is guarded by Contains.
        ' A field that was not selected is therefore skipped.
        If DS1.Tables(0).Columns.Contains("PoNo_Date") Then
            DS1.Tables(0).Columns.Remove("PoNo_Date")
        End If
        If DS1.Tables(0).Columns.Contains("DelDate") Then
            DS1.Tables(0).Columns.Remove("DelDate")
        End If
        If DS1.Tables(0).Columns.Contains("Supplier") Then
            DS1.Tables(0).Columns.Remove("Supplier")
        End If
        GetTrimDataSet = DS1

    End Function


    ''' <summary>
    ''' Builds the condition with the " O." prefix and adds the check box filters. It fetches the
    ''' fabric rows and asks the user to confirm. It then fetches the PO rows with the same
    ''' condition, writes the report and shows it.
    ''' </summary>
    Private Function FabricStatusReport()
        Dim PDFFile As String
        Dim ProdOrdDS As New DataSet
        Dim condapplied As String
        Dim rptfilename As String
        Dim PoDs As New DataSet
        Dim strcond As String

        condapplied = GetCondition(" O.")

        ' Pending alone keeps rows with Ordered = 0, and Ordered alone keeps rows with Ordered >
        ' 0. When both or neither are checked, no ordered filter is added.
        If chkPending.CheckState = CheckState.Checked And chkOrdered.CheckState = CheckState.Unchecked Then
            condapplied = condapplied & " and  Ordered = 0 "

        ElseIf chkPending.CheckState = CheckState.Unchecked And chkOrdered.CheckState = CheckState.Checked Then
            condapplied = condapplied & " and  Ordered > 0 "
        End If
        ' This filter is independent of the two boxes above. For example, an estimate of 100 with
        ' 100 issued is dropped.
        If chpendingissue.Checked = True Then
            condapplied = condapplied & " and  (Estimate-issued) > 0 "
        End If



        ProdOrdDS = GetFabricDataSet(condapplied)



        ' There are three outcomes: no tables gives "Records not found", a table named Error shows
        ' the Message of its first row, and otherwise the user confirms. The count comes from
        ' table 0 and may be zero.
        If ProdOrdDS.Tables.Count = 0 Then
            MsgBox("Records not found", MsgBoxStyle.Information, Text)
        Else
            If ProdOrdDS.Tables.Contains("Error") Then
                MsgBox(ProdOrdDS.Tables("Error").Rows(0).Item("Message"), MsgBoxStyle.Information, Text)
            Else
                If MsgBox(ProdOrdDS.Tables(0).Rows.Count.ToString & " records returned.Do you want to proceed ?", MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then
                    Exit Function
                End If

                ' condapplied is reused as it stands, so every column it names must also exist in
                ' FabRGRPono under the alias O.
                PoDs = GetFabricPoDs(condapplied)

                rptfilename = FabricReport(ProdOrdDS, PoDs)

                ShowReport(rptfilename)

            End If
        End If

    End Function

    ''' <summary>
    ''' Fetches the PO number and date, delivery date and vendor for each IPO, style and colour from
    ''' FabRGRPono. The "where 1=1" base lets the condition be appended as it is.
    ''' </summary>
    Private Function GetFabricPoDs(ByVal strcond As String) As DataSet
        Dim oWT As New WovenService
        GetFabricPoDs = New DataSet
        Dim oResultXmlDoc As String
        Dim strSQL As String
        ' Indexes 0 and 3 also select Fabid. All other indexes return the same columns without it.
        Select Case cmbWise.SelectedIndex 'Mis Type.selected index starts with 1 but i've taken here starts with 0
            Case 0, 3
                ' Style 103 formats podt1 as dd/mm/yyyy, so PoDate reads as the PO number, a
                ' space, then that date.
                strSQL = " select Distinct convert(varchar(10),purno) + ' ' + convert(varchar(30),podt1,103) as PoDate,DelDt as DelDate,Vendor as Supplier,ipono,style,color,Fabid from FabRGRPono as O where 1=1 " & Trim(strcond)
            Case Else
                strSQL = " select Distinct convert(varchar(10),purno) + ' ' + convert(varchar(30),podt1,103) as PoDate,DelDt as DelDate,Vendor as Supplier,ipono,style,color from FabRGRPono as O where 1=1 " & Trim(strcond)
        End Select

        oResultXmlDoc = oWT.FillDatasetFromQuery(strSQL, Nothing).OuterXml
        GetFabricPoDs = GetDataSet(oResultXmlDoc, "")
    End Function

    Private Function GetTrimPoDs(ByVal strcond As String) As DataSet
        Dim oWT As New WovenService
        GetTrimPoDs = New DataSet
        Dim oResultXmlDoc As String
        Dim strSQL As String

        ' WeavenId is renamed to O.TypeId here because TrimRPono is aliased O, not T.
        strcond = Replace(strcond, "WeavenId", "O.TypeId")

        strSQL = " select convert(varchar(10),purno) + ' ' + convert(varchar(30),podt1,103) as PoDate,DelDt as DelDate,Vendor as Supplier,ipono,style,TrimType + '/ ' + ItemDesc as Description from TrimRPono as O where 1=1" & Trim(strcond)
        oResultXmlDoc = oWT.FillDatasetFromQuery(strSQL, Nothing).OuterXml
        GetTrimPoDs = GetDataSet(oResultXmlDoc, "")

    End Function

    ''' <summary>
    ''' Returns the distinct styles for the IPO numbers in txtIPONO.Tag, joined with commas. The Tag
    ''' is placed inside IN(...), so it must already be a comma-separated list.
    ''' </summary>
    Public Function getstyles() As String
        Dim ds As DataSet
        Dim SqlStr As String
        Dim i As Integer
        Try
            ds = New DataSet
            If Trim(txtIPONO.Tag).Length > 0 Then
                SqlStr = "select distinct style from RptOrderStatusFabricList where ipono in(" & Trim(txtIPONO.Tag) & ")"
                ds = modCommon.ExecuateQuery(SqlStr)
            Else
                getstyles = ""
                Exit Function
            End If

            SqlStr = ""
            ' A missing DataSet, a missing table or a table with no rows each give an empty
            ' string, the same as a blank Tag.
            If ds Is Nothing Then
                getstyles = ""
                Exit Function
            End If
            If ds.Tables.Count < 1 Then
                getstyles = ""
                Exit Function
            End If
            If ds.Tables(0).Rows.Count < 1 Then
                getstyles = ""
                Exit Function
            End If
            ' Every style is trimmed, and only the last one gets no comma. For example, rows "A "
            ' and "B" give "A,B".
            For i = 0 To ds.Tables(0).Rows.Count - 1
                If i <> ds.Tables(0).Rows.Count - 1 Then
                    SqlStr = SqlStr & Trim(ds.Tables(0).Rows(i).Item("style")) & ","
                Else
                    SqlStr = SqlStr & Trim(ds.Tables(0).Rows(i).Item("style"))
                End If

            Next
            getstyles = SqlStr
        Catch ex As Exception
            ' The exception is rethrown unchanged, so callers handle query failures.
            Throw
        End Try
    End Function

End Class
