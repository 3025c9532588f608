' Builds SQL filter text from the form's lookup boxes and uses it for item pickers and for trim
' and fabric issue reports. Each lookup text box keeps the chosen record's id in its Tag. Key and
' text events clear that Tag when the text is emptied, so Val reads it as 0 and the filter is
' dropped. LoadItemHelp joins the Tags into a WHERE fragment and uses the form's Tag to choose a
' fabric or trim picker. Each report method takes a base condition from GetCondition and adds
' status filters. It then fetches rows through a web service query, asks the user to confirm the
' row count, and builds and shows an HTML report from two data sets.
Imports VB = Microsoft.VisualBasic
Partial Public Class frmStatus
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each filter is appended with a leading " And", and a view name plus "Where 1=1" is prefixed
    ''' at the end, so the fragment stays valid whichever filters apply. Example: type "Bulk" and
    ''' buyer Tag 12 give " And Cancelled = 'N' And Closed='N' And OrderType = 'B' And BuyerID=12".
    ''' </summary>
    Public Sub LoadItemHelp()
        Dim obj As New clsGblSearch
        Dim con As String
        Dim Ret As Boolean
        Dim FabItem As clsGblSearch.FabItemType
        Dim TrimCode As clsGblSearch.TrimCodeType
        ' Appending to the unassigned string treats it as empty, so con always begins with the
        ' not-cancelled and not-closed filter.
        con &= " And Cancelled = 'N'"
        con &= " And Closed='N'"
        ' Only the exact texts "Sample" and "Bulk" add an order-type filter; any other type text
        ' leaves all order types in.
        If Trim(cboType.Text) = "Sample" Then
            con &= " And OrderType = 'S'"
        ElseIf Trim(cboType.Text) = "Bulk" Then
            con &= " And OrderType = 'B'"
        End If
        ' Val returns 0 for an empty or non-numeric Tag, so a cleared lookup adds no filter.
        If Val(txtCompany.Tag) <> 0 Then
            con &= " And CompanyID = " & Val(txtCompany.Tag)
        End If
        If Val(txtBuyer.Tag) <> 0 Then
            con &= " And BuyerID=" & Val(txtBuyer.Tag)
        End If
        If Val(txtGarment.Tag) <> 0 Then
            con &= " And GarmentID=" & Val(txtGarment.Tag)
        End If
        If Val(txtSeason.Tag) <> 0 Then
            con &= " And SeasonID=" & Val(txtSeason.Tag)
        End If
        ' The IPO number is read from the text itself, not from a Tag.
        If Val(txtIPONO.Text) <> 0 Then
            con &= " And IpoNo=" & Val(txtIPONO.Text)
        End If
        If Len(txtStyle.Text) > 0 Then
            ' Single quotes are doubled so the style text stays inside the SQL string literal.
            con &= " And Style='" & Replace(Trim(txtStyle.Text), "'", "''") & "'"
        End If
        ' Index 0 adds no filter; any other choice compares Gender with the first character of the
        ' shown text.
        If CboDiv.SelectedIndex <> 0 Then
            con &= " And Gender ='" & VB.Left(CboDiv.Text, 1) & "'"
        End If
        If cboIL.SelectedIndex <> 0 Then
            con &= " And Left(Source,1) ='" & VB.Left(Trim(cboIL.Text.ToString()), 1) & "'"
        End If
        ' With the fabric-status form Tag, the type Tag filters WeavenId; otherwise it filters
        ' TypeId.
        If LCase(Tag) = "ordfabstatus" Then
            If Val(txtType.Tag) > 0 Then
                con &= " And WeavenId=" & Val(txtType.Tag)
            End If
        Else
            If Val(txtType.Tag) > 0 Then
                con &= " And TypeId=" & Val(txtType.Tag)
            End If
        End If
        ' The trimmed item text becomes the picker's starting search text.
        DefText = Trim(txtItem.Text)
        ' The form Tag chooses the view and picker. Both fabric Tags search the same view and
        ' differ only in the title; any other Tag uses the trim picker on rptordTrimStatus.
        If LCase(Tag) = "ordfabstatus" Then
            con = " rptordFabricStatus Where 1=1 " & con
            FabItem = obj.FabHelpForOrd(DefText, con, "Used Fabric List")
            Ret = FabItem.Ret
            If Ret = True Then
                ' A pick fills the box with a readable summary and puts the numeric id in Tag.
                ' While that Tag is nonzero, txtItem_KeyDown stops opening the picker.
                txtItem.Text = "Col - " & FabItem.Color & " Counts -" & FabItem.CntCns & " Width - " & FabItem.Width
                txtItem.Tag = Val(FabItem.FabId)
            End If
        ElseIf LCase(Tag) = "fabricissstatus" Then
            con = " rptordfabricstatus Where 1=1 " & con
            FabItem = obj.FabHelpForOrd(DefText, con, "Fabric List")
            Ret = FabItem.Ret
            If Ret = True Then
                txtItem.Text = "Col - " & FabItem.Color & " Counts -" & FabItem.CntCns & " Width - " & FabItem.Width
                txtItem.Tag = Val(FabItem.FabId)
            End If
        Else
            con = " rptordTrimStatus Where 1=1 " & con
            TrimCode = obj.TrimHelpForOrd(DefText, con, "", "Used Trims List")
            Ret = TrimCode.Ret
            If Ret = True Then
                txtItem.Text = "Type : " & TrimCode.TrimType & " Desc :" & TrimCode.TrimDesc & " Color : " & TrimCode.TrimColor & " Size : " & TrimCode.TrimSize
                txtItem.Tag = Val(TrimCode.TrimID)
            End If
        End If
    End Sub
    Private Sub txtItem_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItem.TextChanged
    End Sub
    Private Sub txtItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItem.KeyDown
        ' Once an item is chosen, F2 and Enter do nothing until KeyUp finds the text empty and
        ' resets the Tag.
        If Val(txtItem.Tag) > 0 Then
            Exit Sub
        End If
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            LoadItemHelp()
        End If
    End Sub

    Private Sub txtItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItem.KeyUp
        ' Empty text clears the Tag, so Val reads 0 and the item filter and lookup block both go
        ' away.
        If Len(Trim(txtItem.Text)) = 0 Then txtItem.Tag = ""
    End Sub
    Private Sub chkSuppress_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSuppress.CheckedChanged

        ' Keeps the form-level NoSuppress flag as the inverse of the check box.
        NoSuppress = Not chkSuppress.Checked
    End Sub

    Private Sub lblStyle_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStyle.Click
        Help("style", Trim(txtStyle.Text), "")
    End Sub

    Private Sub txtStyle_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter searches with the typed style, F2 opens an unfiltered list, and Backspace
            ' clears the whole value and its Tag rather than one character.
            Help("style", Trim(txtStyle.Text), "")
        ElseIf e.KeyCode = Keys.F2 Then
            Help("style", "", "")
        ElseIf e.KeyCode = Keys.Back Then
            txtStyle.Tag = ""
            txtStyle.Text = ""
        End If
    End Sub

    Private Sub txtStyle_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStyle.KeyPress

    End Sub
    Private Sub txtStyle_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStyle.TextChanged
        If txtStyle.Text.Length = 0 Then
            txtStyle.Tag = ""
        End If
    End Sub

    Private Sub lblType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblType.Click
        Help("type", "", "")
    End Sub

    Private Sub txtType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtType.KeyDown
        ' Lookups open only while no type is chosen (Tag 0); Back or Delete wipe the whole value
        ' and reset the Tag to 0.
        If e.KeyCode = Keys.Enter And Val(txtType.Tag) = 0 Then
            Help("type", Trim(txtType.Text), "")
        ElseIf e.KeyCode = Keys.F2 And Val(txtType.Tag) = 0 Then
            Help("type", "", "")
        ElseIf e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            txtType.Text = ""
            txtType.Tag = 0
        End If
    End Sub

    Private Sub txtType_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtType.TextChanged
        If Trim(txtType.Text).Length = 0 Then
            txtType.Tag = 0
        End If
    End Sub

    Private Sub txtType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtType.KeyUp
        ' The Tag is set to "" here but to 0 elsewhere; Val reads both as 0, so the filters treat
        ' them the same.
        If Len(txtType.Text) = 0 Then txtType.Text = "" : txtType.Tag = ""
    End Sub

    Private Sub txtIPONO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIPONO.TextChanged
        If txtIPONO.Text.Length = 0 Then
            txtIPONO.Tag = ""
        End If
    End Sub

    Private Sub chkPending_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPending.CheckedChanged

    End Sub


    Private Sub txtSeason_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSeason.TextChanged

    End Sub

    Private Sub txtSeason_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyUp
        If txtSeason.Text.Length = 0 Then
            ' Resetting the season Tag to 0 removes the season filter from LoadItemHelp.
            txtSeason.Tag = 0
        End If
    End Sub

    Private Sub txtStyle_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyUp
        If txtStyle.Text.Length = 0 Then
            txtStyle.Tag = ""
        End If
    End Sub

    Private Sub lblunit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblunit.Click
        Dim Con As String
        ' The picker opens only while no unit is chosen. A pick stores the account id in Tag, and
        ' only Delete or Backspace in txtunit_KeyDown reset it to 0. The list is limited to
        ' AccType 'U' or 'S'.
        If txtunit.Tag = 0 Then
            Dim obj As New clsGblSearch
            Dim GenMaster As clsGblSearch.GenMasterType = Nothing
            Con = " And AccType in ('U','S') "
            GenMaster = obj.GeneralMaster(Con, "Production Unit Help", Trim(txtunit.Text))
            If GenMaster.Ret = True Then
                txtunit.Text = Trim(GenMaster.AccName)
                txtunit.Tag = Val(GenMaster.AccId)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs in this order: build the condition, fetch the issue rows, check for empty or error
    ''' results, confirm the count, fetch the second data set, then render.
    ''' </summary>
    Private Sub TrimIssuReport()
        Dim Con As String
        Dim IssuDS As New DataSet
        Dim ddDS As New DataSet
        Dim htmlstr As String
        Con = GetCondition(" O.")
        ' A status filter is added only when exactly one of Pending and Ordered is checked; both
        ' or neither leave every row in.
        If chkPending.CheckState = CheckState.Checked And chkOrdered.CheckState = CheckState.Unchecked Then
            Con &= " and  Ordered = 0 "
        ElseIf chkPending.CheckState = CheckState.Unchecked And chkOrdered.CheckState = CheckState.Checked Then
            Con &= " and  Ordered > 0 "
        End If
        If chpendingissue.Checked = True Then
            ' Keeps only rows where the estimate is still above the issued quantity.
            Con &= " and  (Estimate-issued) > 0 "
        End If
        Dim OrdCount As Integer
        IssuDS = GetTrimIssuDataSet(Con)
        ' An empty DataSet, such as the one returned for a reversed date range, ends the report
        ' with this message.
        If IssuDS.Tables.Count = 0 Then MsgBox("Records not found", MsgBoxStyle.Information, Text) : Exit Sub
        ' A table named "Error" carries a message in its first row, which is shown instead of a
        ' report.
        If IssuDS.Tables.Contains("Error") Then MsgBox(IssuDS.Tables("Error").Rows(0).Item("Message"), MsgBoxStyle.Information, Text) : Exit Sub

        OrdCount = IssuDS.Tables(0).Rows.Count
        If MsgBox(OrdCount.ToString & " records returned.Do you want to proceed ?", MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then Exit Sub

        ' Cond is passed ByVal to the fetch, so its alias rewrites and date clauses there do not
        ' reach the condition used here.
        ddDS = GetTrimPoDs(Con)
        htmlstr = TrimIssuHtmlReport(IssuDS, ddDS)
        ShowReport(htmlstr)
    End Sub

    ''' <summary>
    ''' Uses the same steps as the trim report. The second data set comes from the same GetTrimPoDs
    ''' call, given the fabric filter string.
    ''' </summary>
    Private Sub FabricIssuReport()
        Dim Con As String
        Dim IssuDS As New DataSet
        Dim ddDS As New DataSet
        Dim htmlstr As String
        Con = GetCondition(" O.")
        If chkPending.CheckState = CheckState.Checked And chkOrdered.CheckState = CheckState.Unchecked Then
            Con &= " and  Ordered = 0 "
        ElseIf chkPending.CheckState = CheckState.Unchecked And chkOrdered.CheckState = CheckState.Checked Then
            Con &= " and  Ordered > 0 "
        End If
        If chpendingissue.Checked = True Then
            Con &= " and  (Estimate-issued) > 0 "
        End If
        Dim OrdCount As Integer
        IssuDS = GetFabricIssuDataSet(Con)
        If IssuDS.Tables.Count = 0 Then MsgBox("Records not found", MsgBoxStyle.Information, Text) : Exit Sub
        If IssuDS.Tables.Contains("Error") Then MsgBox(IssuDS.Tables("Error").Rows(0).Item("Message"), MsgBoxStyle.Information, Text) : Exit Sub

        OrdCount = IssuDS.Tables(0).Rows.Count
        If MsgBox(OrdCount.ToString & " records returned.Do you want to proceed ?", MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then Exit Sub

        ddDS = GetTrimPoDs(Con)
        htmlstr = FabricIssuHtmlReport(IssuDS, ddDS)
        ShowReport(htmlstr)
    End Sub

    ''' <summary>
    ''' The selected column list comes from FldColumn's tags joined with commas. The shape of the
    ''' query depends on the date choice and on cmbWise.
    ''' </summary>
    Private Function GetTrimIssuDataSet(ByVal Cond As String) As Object
        Dim ds As New DataSet
        Dim pono As String
        Dim str As String
        Dim SelStr As String
        Dim DtType As String
        SelStr = FldColumn.GetSelectedTagAsString(",")

        ' The base condition is written for the O. alias. These rewrites point the item and type
        ' filters at the S. and T. tables in this query.
        Cond = Replace(Cond, "O.TrimId", "S.TrimId")
        Cond = Replace(Cond, "WeavenId", "T.TypeId")

        pono = DtToYMD(frmdt.Value)
        Dim Pono1 As String = DtToYMD(todt.Value)
        ' The dates are compared as strings, which follows date order only for a fixed-width,
        ' year-first format. When the range is reversed, the message is shown and an empty
        ' DataSet is returned without running the query.
        If pono > Pono1 Then  'Min Period
            MsgBox("Future Date should not be allowed")
            Return ds
        Else
            ' Each date choice adds its column to the select list and a Between range on it.
            ' "None" adds nothing and leaves DtType unassigned, which then concatenates as empty.
            Select Case dtdselc.SelectedItem
                Case "None"

                Case "ShipDt"
                    DtType = ",O.ShipDt"
                    SelStr &= ",O.ShipDt"
                    Cond = Cond & " And O.ShipDt Between '" & pono & "' And '" & Pono1 & "'"
                Case "FacDelDt"
                    DtType = ",O.FacDelDt"
                    SelStr &= ",O.FacDelDt"
                    Cond = Cond & " And O.FacDelDt Between '" & pono & "' And '" & Pono1 & "'"
                Case "WoDelDt"
                    DtType = ",S.DelDt"
                    SelStr &= ",S.DelDt"
                    Cond = Cond & " And S.DelDt Between '" & pono & "' And '" & Pono1 & "'"
            End Select
        End If

        ' Index 0 lists rows per order, 1 groups by style, and 2 groups by item. Any other index
        ' reads the summary table, joined on IPO, order id, order number and style.
        If cmbWise.SelectedIndex = 0 Then
            str = "Select O.IpoNo,O.Style,T.Type + '/ ' + T.ItemDesc as Description," & SelStr & " From QryTrimMst as T,bWoBOMStatus as S," & _
                  "QryBookedOrders as O  Where T.TrimId = S.Trimid And S.Orderid = O.Orderid" & Cond
        ElseIf cmbWise.SelectedIndex = 1 Then
            str = "Select O.Style,T.Type + '/ ' + T.ItemDesc as Description," & SelStr & " From QryTrimMst as T,bWoBOMStatus as S," & _
                  "QryBookedOrders as O Where T.TrimId=S.Trimid and S.Orderid=O.Orderid " & Cond
        ElseIf cmbWise.SelectedIndex = 2 Then
            str = "Select T.Type + '/ ' + T.ItemDesc as Description," & SelStr & " From QryTrimMst as T,bWoBOMStatus as S," & _
                  "QryBookedOrders as O  Where T.TrimId = S.Trimid And S.Orderid = O.Orderid " & Cond
        Else
            str = "Select O.IpoNo,O.Style,T.Type + '/ ' + T.ItemDesc as Description," & Trim(SelStr) & " From QryTrimMst as T,bOrdStatusTrimSummary as S, " & _
            " QryBookedOrders as O  Where T.TrimId=S.Trimid and S.Ipono=O.Ipono and S.Orderid=O.Orderid and S.OrderNo=O.Orderno and S.Style=O.Style " & Cond
        End If
        Select Case cmbWise.SelectedIndex
            Case 1
                ' DtType follows the group list, so a selected date column is grouped as well as
                ' selected.
                str = str & " group by O.Style,T.Type + '/ ' + T.ItemDesc,S.Unit " & DtType & " order by O.Style,T.Type + '/ ' + T.ItemDesc,S.Unit "
            Case 2
                str = str & " group by T.Type + '/ ' + T.ItemDesc,ItColor,ITSize,T.ItStyle,T.ItemCode,S.Unit " & DtType & " order by T.Type + '/ ' + T.ItemDesc,ItColor,ITSize,T.ItStyle,S.Unit"
        End Select
        Dim wovserv As New WovenServ.WovenService
        ' The query string is sent to the service, and the returned XML is turned back into a
        ' DataSet by GetDataSet.
        Dim xmlstr As String = wovserv.FillDatasetFromQuery(str, Nothing).OuterXml
        ds = GetDataSet(xmlstr, "")
        If ds.Tables.Count = 0 Then Return ds
        ' These columns are removed only if the query returned them, so column lists without them
        ' work unchanged.
        If ds.Tables(0).Columns.Contains("PoNo_Date") Then ds.Tables(0).Columns.Remove("PoNo_Date")
        If ds.Tables(0).Columns.Contains("DelDate") Then ds.Tables(0).Columns.Remove("DelDate")
        If ds.Tables(0).Columns.Contains("Supplier") Then ds.Tables(0).Columns.Remove("Supplier")
        Return ds
    End Function

    ''' <summary>
    ''' Mirrors the trim fetch but reads FabricMst and bWoBOMStatusFab, has no Description column,
    ''' and uses the same tables in the fallback branch as in the others.
    ''' </summary>
    Private Function GetFabricIssuDataSet(ByVal Cond As String) As Object
        Dim ds As New DataSet
        Dim pono As String
        Dim str As String
        Dim SelStr As String
        Dim DtType As String
        SelStr = FldColumn.GetSelectedTagAsString(",")
        Cond = Replace(Cond, "O.FabId", "S.FabId")
        ' WeavenId from LoadItemHelp's fabric filter is mapped to T.FabId for this query.
        Cond = Replace(Cond, "WeavenId", "T.FabId")

        pono = DtToYMD(frmdt.Value)
        Dim Pono1 As String = DtToYMD(todt.Value)
        ' The same string comparison and early return are used as for trims.
        If pono > Pono1 Then  'Min Period
            MsgBox("Future Date should not be allowed")
            Return ds
        Else
            Select Case dtdselc.SelectedItem
                Case "None"

                Case "ShipDt"
                    DtType = ",O.ShipDt"
                    SelStr &= ",O.ShipDt"
                    Cond = Cond & " And O.ShipDt Between '" & pono & "' And '" & Pono1 & "'"
                Case "FacDelDt"
                    DtType = ",O.FacDelDt"
                    SelStr &= ",O.FacDelDt"
                    Cond = Cond & " And O.FacDelDt Between '" & pono & "' And '" & Pono1 & "'"
                Case "WoDelDt"
                    DtType = ",S.DelDt"
                    SelStr &= ",S.DelDt"
                    Cond = Cond & " And S.DelDt Between '" & pono & "' And '" & Pono1 & "'"
            End Select
        End If

        If cmbWise.SelectedIndex = 0 Then
            str = "Select O.IpoNo,O.Style," & SelStr & " From FabricMst as T,bWoBOMStatusFab as S," & _
                  "QryBookedOrders as O  Where T.FabId = S.FabId And S.Orderid = O.Orderid" & Cond
        ElseIf cmbWise.SelectedIndex = 1 Then
            str = "Select O.Style," & SelStr & " From FabricMst as T,bWoBOMStatusFab as S," & _
                  "QryBookedOrders as O Where T.FabId=S.FabId and S.Orderid=O.Orderid " & Cond
        ElseIf cmbWise.SelectedIndex = 2 Then
            str = "Select " & SelStr & " From FabricMst as T,bWoBOMStatusFab as S," & _
                  "QryBookedOrders as O  Where T.FabId = S.FabId And S.Orderid = O.Orderid " & Cond
        Else
            str = "Select O.IpoNo,O.Style," & Trim(SelStr) & " From FabricMst as T,bWoBOMStatusFab as S, " & _
            " QryBookedOrders as O  Where T.FabId=S.FabId and S.Ipono=O.Ipono and S.Orderid=O.Orderid and S.OrderNo=O.Orderno and S.Style=O.Style " & Cond
        End If
        Select Case cmbWise.SelectedIndex
            Case 1
                str = str & " group by O.Style,S.Unit,Color " & DtType & " order by O.Style,S.Unit "
            Case 2
                ' Item-wise grouping uses the fabric attribute columns so that each distinct
                ' fabric gives one row per unit.
                str = str & " group by Color,ItemType,Content,S.Unit,Content,WeavenType,Counts,width,Reference,ItemCode " & DtType & " order by S.Unit"
        End Select
        Dim wovserv As New WovenServ.WovenService
        Dim xmlstr As String = wovserv.FillDatasetFromQuery(str, Nothing).OuterXml
        ds = GetDataSet(xmlstr, "")
        If ds.Tables.Count = 0 Then Return ds
        If ds.Tables(0).Columns.Contains("PoNo_Date") Then ds.Tables(0).Columns.Remove("PoNo_Date")
        If ds.Tables(0).Columns.Contains("DelDate") Then ds.Tables(0).Columns.Remove("DelDate")
        If ds.Tables(0).Columns.Contains("Supplier") Then ds.Tables(0).Columns.Remove("Supplier")
        Return ds
    End Function

    ''' <summary>
    ''' Enter or F2 opens the same unit picker as the label click; Delete or Backspace clear the
    ''' unit and reset its Tag to 0 so the picker can open again.
    ''' </summary>
    Private Sub txtunit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtunit.KeyDown
        Dim Con As String
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            If txtunit.Tag = 0 Then
                Dim obj As New clsGblSearch
                Dim GenMaster As clsGblSearch.GenMasterType = Nothing
                Con = " And AccType in ('U','S') "
                GenMaster = obj.GeneralMaster(Con, "Production Unit Help", Trim(txtunit.Text))
                If GenMaster.Ret = True Then
                    txtunit.Text = Trim(GenMaster.AccName)
                    txtunit.Tag = Val(GenMaster.AccId)
                End If
            End If
        ElseIf e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back Then
            txtunit.Text = ""
            txtunit.Tag = 0
        End If
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

End Class
