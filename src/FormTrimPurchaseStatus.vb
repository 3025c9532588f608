' Shows purchase-order status for trims, fabric or yarn. The mode comes from the form's Tag
' ("TRIM", "FABRIC" or "YARN") and picks the view, stored procedure, column names and captions
' used everywhere. Lookup boxes keep the chosen ids in their Tag. FilterTOHeaderGrid turns those
' ids, the date range and the source into a WHERE fragment and lists the matching POs in
' GridHeader with a check column. ButtonView gathers the checked PO ids into an IN list, and
' LoadGrid passes it to a stored procedure that fills GridDetails with PO lines and, for fabric
' and yarn, a day-by-day receipt calendar. GridDetails can be exported to Excel through an HTML
' file.
Imports FPUSpreadADO
Public Class FormTrimPurchaseStatus
    ''' <summary>
    ''' Column positions in GridHeader: check box, PO number (whose CellTag holds the PO id), PO
    ''' date and supplier. The methods below address these columns by the same literal numbers.
    ''' </summary>
    Private Const COLSEl As Integer = 1
    Private Const COLPONO As Integer = 2
    Private Const COLPODATE As Integer = 3
    Private Const COLSUPPLIER As Integer = 4
    ''' <summary>
    ''' View name for the current mode, set in Load from Me.Tag. Every lookup helper except the
    ''' company one passes it along with the condition built from the fields above it.
    ''' </summary>
    Private strTableName As String = ""
    ''' <summary>
    ''' Column positions in GridDetails. Columns 1 to 10 hold the PO line data. LoadGrid may append
    ''' one column per calendar day after COLUOM, so COLUOM + n addresses day n of the range.
    ''' </summary>
    Private Const COLPONODT As Integer = 1
    Private Const COLVENDOR As Integer = 2
    Private Const COLDELDATE As Integer = 3
    Private Const COLITEMDESC As Integer = 4
    Private Const COLITEMCOLOR As Integer = 5
    Private Const COLITEMSIZE As Integer = 6
    Private Const COLPOQTY As Integer = 7
    Private Const COLTOTALRECEIVED As Integer = 8
    Private Const COLBALREC As Integer = 9
    Private Const COLUOM As Integer = 10
    ''' <summary>
    ''' Sets both combo boxes to their first entries (PO date filter, local source) and preloads the
    ''' current company from gblCompDet. It then sets captions for the mode in Me.Tag. Trim mode
    ''' leaves the detail grid headings as they are, while fabric and yarn rewrite them through
    ''' Fabric and Yarn.
    ''' </summary>
    Private Sub FormTrimPurchaseStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBoxPODate.SelectedIndex = 0
        ComboBoxSource.SelectedIndex = 0
        ' The company id goes into the Tag. FilterTOHeaderGrid and every lookup except the company
        ' one read it back through Val.
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
        If Me.Tag = "TRIM" Then
            strTableName = "View_TrimPurchaseStatus"
            LabelItemDesc.Text = "Item Desc"
            LabelHeader.Text = "Trim Purchase Status"
        ElseIf Me.Tag = "FABRIC" Then
            strTableName = " View_FinFabricPurchaseStatus"
            Call Fabric()
            LabelItemDesc.Text = "Fabric"
            LabelHeader.Text = "Fabric Purchase Status"
        ElseIf Me.Tag = "YARN" Then
            strTableName = "View_YarnPurchaseStatus"
            ' Yarn purchase orders are not searched by buyer, IPO or style, so those inputs are
            ' disabled. YarnPoNoHelp likewise fills only company and supplier.
            TextBoxBuyer.Enabled = False
            LabelBuyer.Enabled = False
            LabelIpoNo.Enabled = False
            TextBoxIPONo.Enabled = False
            TextBoxStyle.Enabled = False
            LabelStyle.Enabled = False
            LabelItemDesc.Text = "Yarn"
            LabelHeader.Text = "Yarn Purchase Status"
            Call Yarn()
        End If
        ' Export stays off until LoadGrid has put at least one row into the detail grid.
        ' ClearControls turns it off again.
        LinkLabelExport.Enabled = False
    End Sub
    ''' <summary>
    ''' Writes the fabric headings into row 0, the header row of GridDetails. LoadGrid's fabric
    ''' branch fills column 6 with GSM and Dia joined by " / ", so that column is widened.
    ''' </summary>
    Private Sub Fabric()
        With GridDetails
            .Row = 0
            .Col = 1
            .Text = "PONo / Dt"
            .Col = 2
            .Text = "Supplier"
            .Col = 3
            .Text = "Del Dt"
            .Col = 4
            .Text = "Fabric Description"
            .Col = 5
            .Text = "Item Description"
            .Col = 6
            .Text = "GSM / Dia"
            .ColWidth(6) = 15
            .Col = 7
            .Text = "PO Qty"
            .Col = 8
            .Text = "Total Received"
            .Col = 9
            .Text = "Balance To Receive"
            .Col = COLUOM
            .Text = "UOM"
        End With
    End Sub
    ''' <summary>
    ''' Writes the yarn headings into row 0 of GridDetails. LoadGrid's yarn branch puts counts in
    ''' column 5 and the LC number in column 6.
    ''' </summary>
    Private Sub Yarn()
        With GridDetails
            .Row = 0
            .Col = 1
            .Text = "PONo / Dt"
            .Col = 2
            .Text = "Supplier"
            .Col = 3
            .Text = "Del Dt"
            .Col = 4
            .Text = "Yarn Type"
            .Col = 5
            .Text = "Counts"
            .Col = 6
            .Text = "LC No"
            .Col = 7
            .Text = "PO Qty"
            .Col = 8
            .Text = "Total Rec"
            .Col = 9
            .Text = "Bal Rec"
            .Col = COLUOM
            .Text = "UOM"

        End With
    End Sub
    ''' <summary>
    ''' Refreshes the PO list only. The detail grid is loaded separately by ButtonView once POs are
    ''' checked.
    ''' </summary>
    Private Sub ButtonFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFilter.Click
        Call FilterTOHeaderGrid()
    End Sub
    ''' <summary>
    ''' Builds a WHERE fragment from the filter inputs and fills GridHeader with the distinct POs of
    ''' the current mode that match it. Each clause starts with " And " and is appended after "Where
    ''' 1=1", so any subset of filters, including none, still gives valid SQL. An id filter is added
    ''' only when its Tag holds a non-zero number. Val turns an emptied Tag into 0, which is how a
    ''' cleared lookup drops out of the filter.
    ''' </summary>
    Private Sub FilterTOHeaderGrid()
        Dim objWoven As New WovenServ.WovenService
        Dim DS As New DataSet
        Dim xmlDS As Xml.XmlDocument
        Dim strGet As String = ""
        Dim strTosql As String = ""

        Try
            xmlDS = New Xml.XmlDocument
            If Val(TextBoxCompany.Tag) <> 0 Then
                strGet = strGet & " And CompanyID = " & Val(TextBoxCompany.Tag)
            End If
            If Val(TextBoxBuyer.Tag) <> 0 Then
                strGet = strGet & " And BuyerId = " & Val(TextBoxBuyer.Tag)
            End If
            If Val(TextBoxIPONo.Tag) <> 0 Then
                strGet = strGet & " And Ipono = " & Val(TextBoxIPONo.Tag)
            End If

            If Val(TextBoxSupplier.Tag) <> 0 Then
                strGet = strGet & " And VendorId = " & Val(TextBoxSupplier.Tag)
            End If
            ' The date filter applies only when CheckBoxPoDate is ticked. ComboBoxPODate index 0
            ' filters on the PO date column of the current mode, and any other index filters on
            ' its delivery date column. Both pickers' values go through GetDtString, and Between
            ' includes both ends of the range.
            If Me.Tag = "TRIM" Then
                If CheckBoxPoDate.Checked = True Then
                    If ComboBoxPODate.SelectedIndex = 0 Then
                        strGet = strGet & " And Trim_PODate Between " & GetDtString(DateTimePickerFromDelDate) & " And " & GetDtString(DateTimePickerToDelDate)
                    Else
                        strGet = strGet & " And Trim_DelDate Between " & GetDtString(DateTimePickerFromDelDate) & " And " & GetDtString(DateTimePickerToDelDate)
                    End If
                End If
            ElseIf Me.Tag = "FABRIC" Then
                If CheckBoxPoDate.Checked = True Then
                    If ComboBoxPODate.SelectedIndex = 0 Then
                        strGet = strGet & " And FinFabric_PODate Between " & GetDtString(DateTimePickerFromDelDate) & " And " & GetDtString(DateTimePickerToDelDate)
                    Else
                        strGet = strGet & " And FinFabric_DelDate Between " & GetDtString(DateTimePickerFromDelDate) & " And " & GetDtString(DateTimePickerToDelDate)
                    End If
                End If
            ElseIf Me.Tag = "YARN" Then
                If CheckBoxPoDate.Checked = True Then
                    If ComboBoxPODate.SelectedIndex = 0 Then
                        strGet = strGet & " And Yarn_PODate Between " & GetDtString(DateTimePickerFromDelDate) & " And " & GetDtString(DateTimePickerToDelDate)
                    Else
                        strGet = strGet & " And Yarn_DelDate Between " & GetDtString(DateTimePickerFromDelDate) & " And " & GetDtString(DateTimePickerToDelDate)
                    End If
                End If
            End If

            ' Source is always filtered: index 0 keeps local POs and any other index keeps import
            ' POs, so the list never mixes both.
            If ComboBoxSource.SelectedIndex = 0 Then
                strGet = strGet & " And Source = 'Local'"
            Else
                strGet = strGet & " And Source = 'Import'"
            End If
            ' A chosen PO narrows the list to that one PO id. The Tag holds the id from the PO
            ' lookup, while the text box shows the PO number.
            If Val(TextBoxPONo.Tag) > 0 Then
                If Me.Tag = "TRIM" Then
                    strGet = strGet & " and TrimPOId =" & Val(TextBoxPONo.Tag)
                ElseIf Me.Tag = "FABRIC" Then
                    strGet = strGet & " and FinFabricPOId =" & Val(TextBoxPONo.Tag)
                ElseIf Me.Tag = "YARN" Then
                    strGet = strGet & " and YarnPOId =" & Val(TextBoxPONo.Tag)
                End If
            End If
            ' Item text is compared exactly after trimming. Each single quote is doubled, so a
            ' value such as Kid's Label stays inside the SQL string literal. The column compared
            ' differs per mode: ItemDesc, ItemType or YarnType.
            If Len(Trim(TextBoxItemDescription.Text)) > 0 Then
                If Me.Tag = "TRIM" Then
                    strGet = strGet & " and ItemDesc ='" & Replace(Trim(TextBoxItemDescription.Text), "'", "''") & "'"
                ElseIf Me.Tag = "FABRIC" Then
                    strGet = strGet & " and ItemType ='" & Replace(Trim(TextBoxItemDescription.Text), "'", "''") & "'"
                ElseIf Me.Tag = "YARN" Then
                    strGet = strGet & " and YarnType ='" & Replace(Trim(TextBoxItemDescription.Text), "'", "''") & "'"
                End If
            End If
            ' Distinct keeps one row per combination of PO id, number, date and supplier, and the
            ' results are ordered by descending PO id.
            If Me.Tag = "TRIM" Then
                strTosql = " select Distinct TrimPOId,TrimPONo,TrimPODDdate,Supplier from View_TrimPurchaseStatus " & " Where 1=1 " & " " & strGet & " " & " Order By TrimPOId Desc"
            ElseIf Me.Tag = "FABRIC" Then
                strTosql = " select Distinct FinFabricPOId,FinFabricPONo,FinFabricPODDdate,Supplier from View_FinFabricPurchaseStatus " & " Where 1=1 " & " " & strGet & " " & " Order By FinFabricPOId Desc"
            ElseIf Me.Tag = "YARN" Then
                strTosql = " select Distinct YarnPOId,YarnPONo,YarnPODDdate,Supplier from View_YarnPurchaseStatus " & " Where 1=1 " & " " & strGet & " " & " Order By YarnPOId Desc"
            End If
            ' ExecuteQuery's result is passed on as XML text, reloaded into an XmlDocument and
            ' handed to cnvtToDs to get a DataSet.
            xmlDS.LoadXml(objWoven.ExecuteQuery(strTosql).OuterXml)
            DS = cnvtToDs(xmlDS)
            ' Only a DataSet with no tables shows the message. A table with zero rows takes the
            ' Else branch and simply sets MaxRows to 0.
            If DS.Tables.Count = 0 Then
                MsgBox("Record Not Found.", MsgBoxStyle.Information, Me.Text)
                GridHeader.MaxRows = 0
                Exit Sub
            Else
                GridHeader.MaxRows = DS.Tables(0).Rows.Count
                Dim i As Int32
                For i = 0 To DS.Tables(0).Rows.Count - 1
                    With GridHeader
                        .Sheet = 1
                        .ActiveSheet = 1
                        .Row = i + 1
                        .Col = 1
                        ' Column 1 is the selection cell. Every PO starts at 0, and PoNoValidate
                        ' and GetAgainstofPONO treat a value of 1 as checked.
                        .Text = 0
                        .Col = 2
                        ' The PO number is shown as text and the PO id is kept in the cell's
                        ' CellTag. GetAgainstofPONO reads the id back from this tag to build its
                        ' IN list.
                        If Me.Tag = "TRIM" Then
                            .Text = Val(DS.Tables(0).Rows(i)("TrimPONo"))
                            .CellTag = Val(DS.Tables(0).Rows(i)("TrimPOId"))
                        ElseIf Me.Tag = "FABRIC" Then
                            .Text = Val(DS.Tables(0).Rows(i)("FinFabricPONo"))
                            .CellTag = Val(DS.Tables(0).Rows(i)("FinFabricPOId"))
                        ElseIf Me.Tag = "YARN" Then
                            .Text = Val(DS.Tables(0).Rows(i)("YarnPONo"))
                            .CellTag = Val(DS.Tables(0).Rows(i)("YarnPOId"))
                        End If
                        ' Columns 2 to 4 become static text so they cannot be edited. Column 1
                        ' keeps the grid's own cell type so it can be checked.
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .Col = 3
                        If Me.Tag = "TRIM" Then
                            .Text = Trim(DS.Tables(0).Rows(i)("TrimPODDdate"))
                        ElseIf Me.Tag = "FABRIC" Then
                            .Text = Trim(DS.Tables(0).Rows(i)("FinFabricPODDdate"))
                        ElseIf Me.Tag = "YARN" Then
                            .Text = Trim(DS.Tables(0).Rows(i)("YarnPODDdate"))
                        End If
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .Col = 4
                        .Text = Trim(DS.Tables(0).Rows(i)("Supplier"))
                        .CellType = CellTypeConstants.CellTypeStaticText
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Loads details only when at least one PO is checked. Otherwise PoNoValidate shows its own
    ''' message and focuses the grid.
    ''' </summary>
    Private Sub ButtonView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonView.Click
        Try
            If Not PoNoValidate() Then Exit Sub
            GetAgainstofPONO()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True when any row of GridHeader has 1 in its check column. It scans every row rather
    ''' than stopping at the first hit. With no rows, or none checked, it shows a message, puts the
    ''' active cell on row 1 column 1 and returns False. An exception is shown and also yields
    ''' False, since the result was set to False first.
    ''' </summary>
    Private Function PoNoValidate() As Boolean
        Dim objGrid As AxFPUSpreadADO.AxfpSpread
        PoNoValidate = False
        Dim Chkflag As Boolean
        Chkflag = False
        Try
            With GridHeader
                objGrid = GridHeader
                GridHeader.Sheet = 1
                GridHeader.ActiveSheet = 1
                Dim i As Int32
                For i = 1 To objGrid.MaxRows
                    GridHeader.Sheet = 1
                    GridHeader.ActiveSheet = 1
                    objGrid.Row = i
                    objGrid.Col = 1
                    If Val(objGrid.Text) = 1 Then
                        Chkflag = True
                    End If
                Next
                If Chkflag = False Then
                    MsgBox("Select atleast one PO No.", MsgBoxStyle.Information, Me.Text)
                    objGrid.SetActiveCell(1, 1)
                    objGrid.Focus()
                    Exit Function
                End If
                objGrid = Nothing
                PoNoValidate = True
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Function
    ''' <summary>
    ''' Collects the PO ids from column 2's CellTag on each checked row into a comma list, adds the
    ''' item filter and hands the condition to LoadGrid. For example, checked rows with ids 15 and
    ''' 22 give "15,22,"; cutting the last character leaves " And TrimPOId IN (15,22)" in trim mode.
    ''' The company, buyer, supplier, date and source filters used for the header list are not
    ''' repeated here.
    ''' </summary>
    Private Sub GetAgainstofPONO()
        Dim DS As New DataSet
        Dim objWoven As New WovenServ.WovenService
        Dim xmlDS As Xml.XmlDocument
        Dim strPONo As String = ""
        Dim strGet As String = ""
        Dim strTosql As String = ""

        Try
            xmlDS = New Xml.XmlDocument
            With GridHeader
                For i As Int32 = 0 To .MaxRows
                    .Row = i + 1
                    .Col = 1
                    If Val(.Text) = 1 Then
                        .Col = 2
                        strPONo = strPONo & Val(.CellTag) & ","
                    End If
                Next
                ' When no id was collected the IN clause is skipped, so the condition holds only
                ' the item filter, or nothing.
                If Trim(strPONo).Length > 0 Then
                    strPONo = Microsoft.VisualBasic.Left(Trim(strPONo), Trim(strPONo).Length - 1)
                    If Me.Tag = "TRIM" Then
                        strGet = strGet & " And TrimPOId IN (" & strPONo & ")"
                    ElseIf Me.Tag = "FABRIC" Then
                        strGet = strGet & " And FinFabricPOId IN (" & strPONo & ")"
                    ElseIf Me.Tag = "YARN" Then
                        strGet = strGet & " And YarnPOId IN (" & strPONo & ")"
                    End If
                End If
                ' Uses the same quote doubling and per-mode column as FilterTOHeaderGrid, so the
                ' detail lines are limited to the item searched for.
                If Len(Trim(TextBoxItemDescription.Text)) > 0 Then
                    If Me.Tag = "TRIM" Then
                        strGet = strGet & " and ItemDesc ='" & Replace(Trim(TextBoxItemDescription.Text), "'", "''") & "'"
                    ElseIf Me.Tag = "FABRIC" Then
                        strGet = strGet & " and ItemType ='" & Replace(Trim(TextBoxItemDescription.Text), "'", "''") & "'"
                    ElseIf Me.Tag = "YARN" Then
                        strGet = strGet & " and YarnType ='" & Replace(Trim(TextBoxItemDescription.Text), "'", "''") & "'"
                    End If
                End If
                LoadGrid(strGet)
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    Private Function LoadGrid(ByVal Strcond As String)
        Dim objWoven As New WovenServ.WovenService
        Dim objSqlParameter As WovenServ.SqlParameter
        Dim objSqlParameterCollection(0) As WovenServ.SqlParameter
        Dim strXml As String
        Dim xmlDs As Xml.XmlDocument
        Dim DateA As Date
        Dim drPo() As DataRow
        Dim i As Integer
        Dim COlumnCount As Integer
        Dim Days As Integer
        Dim FromDate As Date
        Dim RefNo As Integer
        Dim VendorRefno As Integer
        Dim diffDays As Integer
        Dim CheckNextYear As Boolean
        ' Resets the column count to the ten fixed columns, so day columns from an earlier load
        ' are dropped before new ones are added.
        GridDetails.MaxCols = COLUOM
        xmlDs = New Xml.XmlDocument
        objSqlParameter = New WovenServ.SqlParameter
        With objSqlParameter
            .DbType = WovenServ.DbType.String
            .ParameterName = "@StrCond "
            .Value = Strcond
            objSqlParameterCollection(0) = objSqlParameter
        End With
        If Me.Tag = "TRIM" Then
            strXml = objWoven.FillDatasetFromProcedure("USP_TrimPurchaseStatus ", objSqlParameterCollection).OuterXml
        ElseIf Me.Tag = "FABRIC" Then
            strXml = objWoven.FillDatasetFromProcedure("USP_FinFabricPurchaseStatus ", objSqlParameterCollection).OuterXml
        ElseIf Me.Tag = "YARN" Then
            strXml = objWoven.FillDatasetFromProcedure("USP_YarnPurchaseStatus ", objSqlParameterCollection).OuterXml
        End If
        xmlDs.LoadXml(strXml)
        DS = cnvtToDs(xmlDs)
        ' Three empty outcomes all show the not-found message and clear the detail rows: no
        ' DataSet, no tables, or no rows in table 0.
        If DS Is Nothing Then
            Windows.Forms.MessageBox.Show(CommonMessages.MsgRecordNotFound, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            GridDetails.MaxRows = 0
            Exit Function
        ElseIf DS.Tables.Count = 0 Then
            Windows.Forms.MessageBox.Show(CommonMessages.MsgRecordNotFound, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            GridDetails.MaxRows = 0
            Exit Function
        ElseIf DS.Tables(0).Rows.Count = 0 Then
            Windows.Forms.MessageBox.Show(CommonMessages.MsgRecordNotFound, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            GridDetails.MaxRows = 0
            Exit Function
        Else
            LinkLabelExport.Enabled = True
            CheckNextYear = False
            ' Only the first row of table 1 is read. A start date of 01/01/1900 means no calendar:
            ' no day columns are added and the fabric and yarn receipt marking is skipped. A day
            ' count of 0 is raised to 1, so at least one day column exists.
            If DS.Tables.Count > 1 Then
                Days = DS.Tables(1).Rows(0)("NoOfDays")
                FromDate = DS.Tables(1).Rows(0)("StartDate")

                If FromDate <> CDate("01/01/1900") Then
                    CheckNextYear = True
                    If Days = 0 Then
                        Days = 1
                    End If
                    ' Example: StartDate 30 Jan with NoOfDays 3 adds columns 11 to 13, headed
                    ' "30-Jan", "31-Jan" and "1-Feb". Each heading shows the day number and
                    ' abbreviated month name of StartDate plus (n - 1) days.
                    GridDetails.MaxCols = GridDetails.MaxCols + Days
                    For COlumnCount = 1 To Days
                        GridDetails.Row = 0
                        GridDetails.Col = COLUOM + COlumnCount
                        GridDetails.Text = DateAdd(DateInterval.Day, COlumnCount - 1, FromDate).Day.ToString & "-" & MonthName(DateAdd(DateInterval.Day, COlumnCount - 1, FromDate).Month.ToString, True)
                    Next
                End If
            End If
            Try
                With GridDetails
                    ' RefNo, VendorRefno and DateA carry the previous row's PO id, vendor id and
                    ' delivery date. A cell is written only when its value differs from the row
                    ' above, or on the first row, so repeated values show as blanks in a grouped
                    ' layout.
                    GridDetails.MaxRows = DS.Tables(0).Rows.Count
                    i = 0
                    For i = 0 To GridDetails.MaxRows - 1
                        .Row = i + 1
                        .Col = 1
                        If Me.Tag = "TRIM" Then
                            ' On continuation rows of the same PO the number is blanked and the
                            ' line's detail id is kept in the cell's CellTag.
                            If RefNo <> Val(DS.Tables(0).Rows(i)("TrimPOId")) Or i = 0 Then
                                .Text = Trim(DS.Tables(0).Rows(i)("TrimPoNo"))
                                RefNo = Val(DS.Tables(0).Rows(i)("TrimPOId"))
                            Else
                                .Text = ""
                                .CellTag = Val(DS.Tables(0).Rows(i)("TrimPODetailId"))
                            End If
                            .CellType = CellTypeConstants.CellTypeStaticText
                        ElseIf Me.Tag = "FABRIC" Then
                            If RefNo <> Val(DS.Tables(0).Rows(i)("FinFabricPOId")) Or i = 0 Then
                                .Text = Trim(DS.Tables(0).Rows(i)("FinFabricPoNo"))
                                RefNo = Val(DS.Tables(0).Rows(i)("FinFabricPOId"))
                            Else
                                .Text = ""
                                .CellTag = Val(DS.Tables(0).Rows(i)("FabricPODetailId"))
                            End If
                            .CellType = CellTypeConstants.CellTypeStaticText
                        ElseIf Me.Tag = "YARN" Then
                            If RefNo <> Val(DS.Tables(0).Rows(i)("YarnPOId")) Or i = 0 Then
                                .Text = Trim(DS.Tables(0).Rows(i)("YarnPoNo"))
                                RefNo = Val(DS.Tables(0).Rows(i)("YarnPOId"))
                            Else
                                .Text = ""
                                .CellTag = Val(DS.Tables(0).Rows(i)("YarnPODetailId"))
                            End If
                            .CellType = CellTypeConstants.CellTypeStaticText
                        End If
                        .Col = 2
                        ' The vendor is compared with the previous row regardless of the PO. A new
                        ' PO from the same vendor as the row above therefore shows a blank
                        ' supplier cell.
                        If VendorRefno <> Val(DS.Tables(0).Rows(i)("VendorId")) Or i = 0 Then
                            .Text = Trim(DS.Tables(0).Rows(i)("VShCode"))
                            VendorRefno = Val(DS.Tables(0).Rows(i)("VendorId"))
                        Else
                            .Text = ""
                        End If
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .Col = 3
                        If Me.Tag = "TRIM" Then
                            ' The delivery date text is converted with CDate for the comparison,
                            ' and assigning it to DateA converts it as well. As with the vendor,
                            ' an equal date on the next row is left blank even when the PO
                            ' changes.
                            If DateA <> CDate(Trim(DS.Tables(0).Rows(i)("TrimDeldddate"))) Or i = 0 Then
                                .Text = Trim(DS.Tables(0).Rows(i)("TrimDeldddate"))
                                DateA = Trim(DS.Tables(0).Rows(i)("TrimDeldddate"))
                            Else
                                .Text = ""
                            End If
                            .CellType = CellTypeConstants.CellTypeStaticText
                        ElseIf Me.Tag = "FABRIC" Then
                            If DateA <> CDate(Trim(DS.Tables(0).Rows(i)("FinFabricDeldddate"))) Or i = 0 Then
                                .Text = Trim(DS.Tables(0).Rows(i)("FinFabricDeldddate"))
                                DateA = Trim(DS.Tables(0).Rows(i)("FinFabricDeldddate"))
                            Else
                                .Text = ""
                            End If
                            .CellType = CellTypeConstants.CellTypeStaticText
                        ElseIf Me.Tag = "YARN" Then
                            If DateA <> CDate(Trim(DS.Tables(0).Rows(i)("YarnDeldddate"))) Or i = 0 Then
                                .Text = Trim(DS.Tables(0).Rows(i)("YarnDeldddate"))
                                DateA = Trim(DS.Tables(0).Rows(i)("YarnDeldddate"))
                            Else
                                .Text = ""
                            End If
                            .CellType = CellTypeConstants.CellTypeStaticText
                        End If
                        .Col = 4
                        If Me.Tag = "TRIM" Then
                            .Text = Trim(DS.Tables(0).Rows(i)("ItemDesc"))
                            .CellType = CellTypeConstants.CellTypeStaticText
                        ElseIf Me.Tag = "FABRIC" Then
                            .Text = Trim(DS.Tables(0).Rows(i)("ItemDesc"))
                            .CellType = CellTypeConstants.CellTypeStaticText
                        ElseIf Me.Tag = "YARN" Then
                            .Text = Trim(DS.Tables(0).Rows(i)("ItemDesc"))
                            .CellType = CellTypeConstants.CellTypeStaticText
                        End If
                        .Col = 5
                        If Me.Tag = "TRIM" Then
                            .Text = Trim(DS.Tables(0).Rows(i)("ItColor"))
                        ElseIf Me.Tag = "FABRIC" Then
                            .Text = Trim(DS.Tables(0).Rows(i)("Content"))
                        ElseIf Me.Tag = "YARN" Then
                            .Text = Trim(DS.Tables(0).Rows(i)("YarnCounts"))
                        End If
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .Col = 6
                        If Me.Tag = "TRIM" Then
                            .Text = Trim(DS.Tables(0).Rows(i)("ItSize"))
                        ElseIf Me.Tag = "FABRIC" Then
                            .Text = Trim(DS.Tables(0).Rows(i)("GSM")) & " / " & Trim(DS.Tables(0).Rows(i)("Dia"))
                        ElseIf Me.Tag = "YARN" Then
                            .Text = Trim(DS.Tables(0).Rows(i)("LCNo"))
                        End If
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .Col = 7
                        ' Quantities are right-aligned with three decimals; for example, 12.5
                        ' becomes "12.500".
                        .Text = Format(Val(DS.Tables(0).Rows(i)("PoQty")), "#0.000")
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .Col = 8
                        .Text = Format(Val(DS.Tables(0).Rows(i)("TotalReceived")), "#0.000")
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .Col = 9
                        .Text = Format(Val(DS.Tables(0).Rows(i)("BalRec")), "#0.000")
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .Col = COLUOM
                        .Text = Trim(DS.Tables(0).Rows(i)("QtyUOMcode"))
                        .CellType = CellTypeConstants.CellTypeStaticText
                        ' Trim mode has no receipt calendar. Fabric and yarn mark delivery and
                        ' receipt days, and only when a calendar start date came back.
                        If Me.Tag = "TRIM" Then
                        ElseIf Me.Tag = "FABRIC" Then


                            If CheckNextYear = True Then
                                ' Gives the column offset of the delivery date as the days from
                                ' StartDate plus 1. Example: StartDate 1 Mar and delivery 3 Mar
                                ' give 3, which is column COLUOM + 3, the third day column. A
                                ' delivery before the start or past the day count is not marked.
                                diffDays = DateDiff(DateInterval.Day, FromDate, DS.Tables(0).Rows(i)("FinFabricDeldddate")) + 1

                                ' Red marks the due day in the calendar before any receipts are
                                ' written into it.
                                If Days >= diffDays And diffDays > 0 Then
                                    .Col = COLUOM + diffDays
                                    .BackColor = Color.Red

                                End If
                                Try
                                    drPo = (DS.Tables(2).Select(" FabricPoDetailId=" & Val(DS.Tables(0).Rows(i)("FabricPoDetailId"))))
                                Catch ex As Exception
                                End Try
                                ' Each receipt of this PO line goes into the column for its
                                ' receipt date. It shows the received quantity, with a note of the
                                ' GRN number, the supplier DC number and the DC date. Two receipts
                                ' on the same date share a column, so the later one's text and
                                ' note replace the earlier.
                                If drPo.Length > 0 Then
                                    For k = 0 To drPo.Length - 1
                                        ' diffDays is reused for the receipt date with the same +1
                                        ' offset as the delivery day.
                                        diffDays = DateDiff(DateInterval.Day, FromDate, drPo(k)("FinFabricGrDDate")) + 1
                                        .Col = COLUOM + diffDays
                                        GridDetails.CellType = CellTypeConstants.CellTypeStaticText
                                        GridDetails.TextTip = TextTipConstants.TextTipFixed
                                        .Text = Val(drPo(k)("RecQty"))
                                        .TextTip = TextTipConstants.TextTipFixed
                                        .CellNote = "Grn No :" & Trim(drPo(k)("FinFabricGrNo")) & vbCrLf & " Supp.Dc No:" & Trim(drPo(k)("FinFabricDcNo")) & _
                                                        vbCrLf & " Dc Date:" & Trim(drPo(k)("DCDate"))
                                        ' Rebuilds the column's date as StartDate plus (diffDays -
                                        ' 1) days, with the time dropped by DateSerial, and
                                        ' compares it with the delivery date. The same day is red,
                                        ' an earlier day green and a later day light yellow.
                                        ' Example: for delivery on 3 Mar, a receipt on 2 Mar is
                                        ' green and one on 5 Mar is light yellow.
                                        If (DateSerial(DateAdd(DateInterval.Day, diffDays - 1, FromDate).Year, DateAdd(DateInterval.Day, diffDays - 1, FromDate).Month, DateAdd(DateInterval.Day, diffDays - 1, FromDate).Day) = Trim(DS.Tables(0).Rows(i)("FinFabricDeldddate"))) Then
                                            .BackColor = Color.Red
                                        End If
                                        If (DateSerial(DateAdd(DateInterval.Day, diffDays - 1, FromDate).Year, DateAdd(DateInterval.Day, diffDays - 1, FromDate).Month, DateAdd(DateInterval.Day, diffDays - 1, FromDate).Day) < Trim(DS.Tables(0).Rows(i)("FinFabricDeldddate"))) Then
                                            .BackColor = Color.Green
                                        End If
                                        If (DateSerial(DateAdd(DateInterval.Day, diffDays - 1, FromDate).Year, DateAdd(DateInterval.Day, diffDays - 1, FromDate).Month, DateAdd(DateInterval.Day, diffDays - 1, FromDate).Day) > Trim(DS.Tables(0).Rows(i)("FinFabricDeldddate"))) Then
                                            .BackColor = Color.LightYellow
                                        End If
                                    Next

                                End If

                            End If
                        ElseIf Me.Tag = "YARN" Then
                            ' Does the same calendar marking as the fabric branch using the yarn
                            ' columns. The yarn note lists the GRN and DC numbers without a DC
                            ' date. The Select here has no Try of its own, so an error goes to the
                            ' outer handler and the remaining rows are not filled.
                            If CheckNextYear = True Then
                                diffDays = DateDiff(DateInterval.Day, FromDate, DS.Tables(0).Rows(i)("YarnDeldddate")) + 1
                                If Days >= diffDays And diffDays > 0 Then
                                    .Col = COLUOM + diffDays
                                    .BackColor = Color.Red
                                End If
                                drPo = (DS.Tables(2).Select(" YarnPoDetailId=" & Val(DS.Tables(0).Rows(i)("YarnPoDetailId"))))

                                If drPo.Length > 0 Then
                                    For k = 0 To drPo.Length - 1
                                        diffDays = DateDiff(DateInterval.Day, FromDate, drPo(k)("YarnGrDDate")) + 1
                                        .Col = COLUOM + diffDays
                                        GridDetails.CellType = CellTypeConstants.CellTypeStaticText
                                        .Text = Val(drPo(k)("RecQty"))
                                        .TextTip = TextTipConstants.TextTipFixed
                                        .CellNote = "Grn No :" & Trim(drPo(k)("YarnGrNo")) & vbCrLf & " Supp.Dc No:" & Trim(drPo(k)("YarnDcNo"))
                                        If (DateSerial(DateAdd(DateInterval.Day, diffDays - 1, FromDate).Year, DateAdd(DateInterval.Day, diffDays - 1, FromDate).Month, DateAdd(DateInterval.Day, diffDays - 1, FromDate).Day) = Trim(DS.Tables(0).Rows(i)("YarnDeldddate"))) Then
                                            .BackColor = Color.Red
                                        End If
                                        If (DateSerial(DateAdd(DateInterval.Day, diffDays - 1, FromDate).Year, DateAdd(DateInterval.Day, diffDays - 1, FromDate).Month, DateAdd(DateInterval.Day, diffDays - 1, FromDate).Day) < Trim(DS.Tables(0).Rows(i)("YarnDeldddate"))) Then
                                            .BackColor = Color.Green
                                        End If
                                        If (DateSerial(DateAdd(DateInterval.Day, diffDays - 1, FromDate).Year, DateAdd(DateInterval.Day, diffDays - 1, FromDate).Month, DateAdd(DateInterval.Day, diffDays - 1, FromDate).Day) > Trim(DS.Tables(0).Rows(i)("YarnDeldddate"))) Then
                                            .BackColor = Color.LightYellow
                                        End If
                                    Next

                                End If
                            End If
                        End If

                    Next
                End With
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End If
    End Function
    ''' <summary>
    ''' Ticks or clears the check column of every header row to match the check box. The detail grid
    ''' is not touched.
    ''' </summary>
    Private Sub CheckBoxSelect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxSelect.CheckedChanged
        Dim i As Integer
        If CheckBoxSelect.Checked = True Then
            For i = 1 To GridHeader.MaxRows
                With GridHeader
                    .Row = i
                    .Col = 1
                    .Text = 1
                End With
            Next
        Else
            For i = 1 To GridHeader.MaxRows
                With GridHeader
                    .Row = i
                    .Col = 1
                    .Text = 0
                End With
            Next
        End If
    End Sub
    ''' <summary>
    ''' F2 or Enter opens the company lookup. The same keys open the lookup on each of the other
    ''' filter boxes.
    ''' </summary>
    Private Sub TextBoxCompany_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F2 Or e.KeyCode = Windows.Forms.Keys.Enter Then CompanyHelp()
    End Sub
    ''' <summary>
    ''' Emptying the company text clears its id and every field after it in the chain: buyer, IPO,
    ''' style, supplier, PO and item. Those later lookups were filtered by the old company. Each
    ''' later KeyUp handler clears only the fields after its own.
    ''' </summary>
    Private Sub TextBoxCompany_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyUp
        If Len(TextBoxCompany.Text) = 0 Then
            TextBoxCompany.Tag = ""
            TextBoxBuyer.Text = ""
            TextBoxBuyer.Tag = ""
            TextBoxIPONo.Text = ""
            TextBoxIPONo.Tag = ""
            TextBoxStyle.Text = ""
            TextBoxSupplier.Text = ""
            TextBoxSupplier.Tag = ""
            TextBoxPONo.Text = ""
            TextBoxPONo.Tag = ""
            TextBoxItemDescription.Text = ""
        End If
    End Sub
    Private Sub LabelCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCompany.Click
        CompanyHelp()
    End Sub
    ''' <summary>
    ''' On a confirmed choice (Ret True), stores the company name and id and moves focus to the
    ''' buyer box. Otherwise the box keeps what it had.
    ''' </summary>
    Private Sub CompanyHelp()
        Dim Company As clsGblSearch.CompanyType
        Dim objGen As New clsGblSearch
        Company = Nothing
        Company = objGen.CompanyHelp(Trim(TextBoxCompany.Text))
        If Company.Ret = True Then
            TextBoxCompany.Text = Trim(Company.Company)
            TextBoxCompany.Tag = Val(Company.CompanyId)
            TextBoxBuyer.Focus()
        End If
    End Sub
    Private Sub TextBoxBuyer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyer.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F2 Or e.KeyCode = Windows.Forms.Keys.Enter Then BuyerHelp()
    End Sub
    Private Sub TextBoxBuyer_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyer.KeyUp
        If Len(TextBoxBuyer.Text) = 0 Then
            TextBoxBuyer.Tag = ""
            TextBoxIPONo.Text = ""
            TextBoxIPONo.Tag = ""
            TextBoxStyle.Text = ""
            TextBoxSupplier.Text = ""
            TextBoxSupplier.Tag = ""
            TextBoxPONo.Text = ""
            TextBoxPONo.Tag = ""
            TextBoxItemDescription.Text = ""
        End If
    End Sub
    Private Sub LabelBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelBuyer.Click
        BuyerHelp()
    End Sub
    ''' <summary>
    ''' The buyer lookup is limited to the selected company when one is chosen. strCondStr starts as
    ''' Nothing, and &amp; treats that as an empty string.
    ''' </summary>
    Private Sub BuyerHelp()
        Dim strCondStr As String
        If Val(TextBoxCompany.Tag) <> 0 Then strCondStr = strCondStr & " And CompanyID = " & Val(TextBoxCompany.Tag)
        Dim objGen As New clsGblSearch
        Dim Iponoty As clsGblSearch.IPONoType
        Iponoty = Nothing
        Iponoty = objGen.BuyerHelpRet(Trim(TextBoxBuyer.Text), strCondStr, strTableName)
        If Iponoty.Ret = True Then
            TextBoxBuyer.Text = Trim(Iponoty.Buyer)
            TextBoxBuyer.Tag = Trim(Iponoty.BuyerId)
            TextBoxIPONo.Focus()
        End If
    End Sub
    Private Sub TextBoxIPONo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxIPONo.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F2 Or e.KeyCode = Windows.Forms.Keys.Enter Then IPOHelp()
    End Sub
    Private Sub TextBoxIPONo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxIPONo.KeyUp
        If Len(TextBoxIPONo.Text) = 0 Then
            TextBoxIPONo.Tag = ""
            TextBoxStyle.Text = ""
            TextBoxSupplier.Text = ""
            TextBoxSupplier.Tag = ""
            TextBoxPONo.Text = ""
            TextBoxPONo.Tag = ""
            TextBoxItemDescription.Text = ""
        End If
    End Sub
    Private Sub LabelIpoNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelIpoNo.Click
        IPOHelp()
    End Sub
    ''' <summary>
    ''' Filters by company and buyer. The chosen IPO number is stored as both text and Tag, and the
    ''' style is shown without an id of its own.
    ''' </summary>
    Private Sub IPOHelp()
        Dim strCondStr As String
        If Val(TextBoxCompany.Tag) <> 0 Then strCondStr = strCondStr & " And CompanyID = " & Val(TextBoxCompany.Tag)
        If Val(TextBoxBuyer.Tag) <> 0 Then strCondStr = strCondStr & " And BuyerId = " & Val(TextBoxBuyer.Tag)
        Dim objGen As New clsGblSearch
        Dim Iponoty As clsGblSearch.IPONoType
        Iponoty = Nothing
        Iponoty = objGen.IPONOHelp(Trim(TextBoxIPONo.Text), strCondStr, strTableName)
        If Iponoty.Ret = True Then
            TextBoxIPONo.Text = Val(Iponoty.IpoNo)
            TextBoxIPONo.Tag = Val(Iponoty.IpoNo)
            TextBoxStyle.Text = Trim(Iponoty.Style)
            TextBoxSupplier.Focus()
        End If
    End Sub
    Private Sub TextBoxSupplier_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSupplier.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F2 Or e.KeyCode = Windows.Forms.Keys.Enter Then SupplierHelp()
    End Sub
    Private Sub TextBoxSupplier_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSupplier.KeyUp
        If Len(TextBoxSupplier.Text) = 0 Then
            TextBoxSupplier.Tag = ""
            TextBoxPONo.Text = ""
            TextBoxPONo.Tag = ""
            TextBoxItemDescription.Text = ""
        End If
    End Sub
    Private Sub LabelSupplier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelSupplier.Click
        SupplierHelp()
    End Sub
    ''' <summary>
    ''' Filters by company, buyer and IPO. After a choice, focus moves on to the date filter combo.
    ''' </summary>
    Private Sub SupplierHelp()
        Dim strCondStr As String
        If Val(TextBoxCompany.Tag) <> 0 Then strCondStr = strCondStr & " And CompanyID = " & Val(TextBoxCompany.Tag)
        If Val(TextBoxBuyer.Tag) <> 0 Then strCondStr = strCondStr & " And BuyerId = " & Val(TextBoxBuyer.Tag)
        If Val(TextBoxIPONo.Tag) <> 0 Then strCondStr = strCondStr & " And Ipono = " & Val(TextBoxIPONo.Tag)
        Dim objGen As New clsGblSearch
        Dim Iponoty As clsGblSearch.IPONoType
        Iponoty = Nothing
        Iponoty = objGen.SupplierHelp(Trim(TextBoxSupplier.Text), strCondStr, strTableName)
        If Iponoty.Ret = True Then
            TextBoxSupplier.Text = Trim(Iponoty.Supplier)
            TextBoxSupplier.Tag = Trim(Iponoty.VendorId)
            ComboBoxPODate.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Reuses the label's click handler, so both key and click dispatch to the lookup for the
    ''' current mode.
    ''' </summary>
    Private Sub TextBoxPONo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxPONo.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F2 Or e.KeyCode = Windows.Forms.Keys.Enter Then LabelPONo_Click(sender, e)
    End Sub
    Private Sub TextBoxPONo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxPONo.KeyUp
        If Len(TextBoxPONo.Text) = 0 Then
            TextBoxPONo.Tag = ""
            TextBoxItemDescription.Text = ""
        End If
    End Sub
    Private Sub LabelPONo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelPONo.Click
        If Me.Tag = "TRIM" Then
            PoNoHelp()
        ElseIf Me.Tag = "FABRIC" Then
            FabricPoNoHelp()
        ElseIf Me.Tag = "YARN" Then
            YarnPoNoHelp()
        End If
    End Sub
    ''' <summary>
    ''' Trim PO lookup, limited by every choice made above it. Picking a PO back-fills company,
    ''' buyer, IPO, style and supplier from that PO, so the upper fields agree with it even if they
    ''' were empty.
    ''' </summary>
    Private Sub PoNoHelp()
        Dim strCondStr As String
        If Val(TextBoxCompany.Tag) <> 0 Then strCondStr = strCondStr & " And CompanyID = " & Val(TextBoxCompany.Tag)
        If Val(TextBoxBuyer.Tag) <> 0 Then strCondStr = strCondStr & " And BuyerId = " & Val(TextBoxBuyer.Tag)
        If Val(TextBoxIPONo.Tag) <> 0 Then strCondStr = strCondStr & " And Ipono = " & Val(TextBoxIPONo.Tag)
        If Val(TextBoxSupplier.Tag) <> 0 Then strCondStr = strCondStr & " And VendorId = " & Val(TextBoxSupplier.Tag)
        Dim objGen As New clsGblSearch
        Dim Iponoty As clsGblSearch.IPONoType
        Iponoty = Nothing
        Iponoty = objGen.PoNoHelp(Trim(TextBoxPONo.Text), strCondStr, strTableName)
        If Iponoty.Ret = True Then
            TextBoxPONo.Text = Val(Iponoty.TrimPoNo)
            TextBoxPONo.Tag = Val(Iponoty.TrimPoId)
            TextBoxCompany.Text = Trim(Iponoty.Company)
            TextBoxCompany.Tag = Val(Iponoty.CompanyId)
            TextBoxBuyer.Text = Trim(Iponoty.Buyer)
            TextBoxBuyer.Tag = Val(Iponoty.BuyerId)
            TextBoxIPONo.Text = Val(Iponoty.IpoNo)
            TextBoxIPONo.Tag = Val(Iponoty.IpoNo)
            TextBoxStyle.Text = Trim(Iponoty.Style)
            TextBoxSupplier.Text = Trim(Iponoty.Supplier)
            TextBoxSupplier.Tag = Val(Iponoty.VendorId)
        End If
    End Sub
    ''' <summary>
    ''' Fabric counterpart of PoNoHelp. It fills the same fields, taking the PO number and id from
    ''' the fabric fields of the result.
    ''' </summary>
    Private Sub FabricPoNoHelp()
        Dim strCondStr As String
        If Val(TextBoxCompany.Tag) <> 0 Then strCondStr = strCondStr & " And CompanyID = " & Val(TextBoxCompany.Tag)
        If Val(TextBoxBuyer.Tag) <> 0 Then strCondStr = strCondStr & " And BuyerId = " & Val(TextBoxBuyer.Tag)
        If Val(TextBoxIPONo.Tag) <> 0 Then strCondStr = strCondStr & " And Ipono = " & Val(TextBoxIPONo.Tag)
        If Val(TextBoxSupplier.Tag) <> 0 Then strCondStr = strCondStr & " And VendorId = " & Val(TextBoxSupplier.Tag)
        Dim objGen As New clsGblSearch
        Dim Iponoty As clsGblSearch.IPONoType
        Iponoty = Nothing
        Iponoty = objGen.FabricPoNoHelp(Trim(TextBoxPONo.Text), strCondStr, strTableName)
        If Iponoty.Ret = True Then
            TextBoxPONo.Text = Val(Iponoty.FinFabricPoNo)
            TextBoxPONo.Tag = Val(Iponoty.FinFabricPoId)
            TextBoxCompany.Text = Trim(Iponoty.Company)
            TextBoxCompany.Tag = Val(Iponoty.CompanyId)
            TextBoxBuyer.Text = Trim(Iponoty.Buyer)
            TextBoxBuyer.Tag = Val(Iponoty.BuyerId)
            TextBoxIPONo.Text = Val(Iponoty.IpoNo)
            TextBoxIPONo.Tag = Val(Iponoty.IpoNo)
            TextBoxStyle.Text = Trim(Iponoty.Style)
            TextBoxSupplier.Text = Trim(Iponoty.Supplier)
            TextBoxSupplier.Tag = Val(Iponoty.VendorId)
        End If
    End Sub
    ''' <summary>
    ''' The yarn PO lookup uses only company and supplier, the fields left enabled in yarn mode, and
    ''' back-fills just those two.
    ''' </summary>
    Private Sub YarnPoNoHelp()
        Dim strCondStr As String
        If Val(TextBoxCompany.Tag) <> 0 Then strCondStr = strCondStr & " And CompanyID = " & Val(TextBoxCompany.Tag)
        If Val(TextBoxSupplier.Tag) <> 0 Then strCondStr = strCondStr & " And VendorId = " & Val(TextBoxSupplier.Tag)
        Dim objGen As New clsGblSearch
        Dim Iponoty As clsGblSearch.IPONoType
        Iponoty = Nothing
        Iponoty = objGen.YarnPoNoHelp(Trim(TextBoxPONo.Text), strCondStr, strTableName)
        If Iponoty.Ret = True Then
            TextBoxPONo.Text = Val(Iponoty.YarnPoNo)
            TextBoxPONo.Tag = Val(Iponoty.YarnPoId)
            TextBoxCompany.Text = Trim(Iponoty.Company)
            TextBoxCompany.Tag = Val(Iponoty.CompanyId)
            TextBoxSupplier.Text = Trim(Iponoty.Supplier)
            TextBoxSupplier.Tag = Val(Iponoty.VendorId)
        End If
    End Sub
    ''' <summary>
    ''' Resets every filter, sets the date range to today and both combos to index 0, empties both
    ''' grids and disables export. Unlike Load, it leaves the company blank rather than restoring it
    ''' from gblCompDet.
    ''' </summary>
    Private Sub ClearControls()
        TextBoxCompany.Text = ""
        TextBoxCompany.Tag = ""
        TextBoxBuyer.Text = ""
        TextBoxBuyer.Tag = ""
        TextBoxIPONo.Text = ""
        TextBoxIPONo.Tag = ""
        TextBoxStyle.Text = ""
        TextBoxSupplier.Text = ""
        TextBoxSupplier.Tag = ""
        ComboBoxPODate.SelectedIndex = 0
        CheckBoxPoDate.Checked = False
        DateTimePickerFromDelDate.Value = Today
        DateTimePickerToDelDate.Value = Today
        ComboBoxSource.SelectedIndex = 0
        TextBoxPONo.Text = ""
        TextBoxPONo.Tag = ""
        TextBoxItemDescription.Text = ""
        GridHeader.MaxRows = 0
        GridDetails.MaxRows = 0
        LinkLabelExport.Enabled = False
    End Sub
    Private Sub ButtonClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClear.Click
        Call ClearControls()
    End Sub
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
    Private Sub LabelItemDesc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelItemDesc.Click
        Call ItemDescHelp()
    End Sub
    ''' <summary>
    ''' Lists the distinct item values of the current mode's column from strTableName, limited by
    ''' every chosen id including the PO. The chosen value fills the text box, which the filters
    ''' then compare exactly.
    ''' </summary>
    Private Sub ItemDescHelp()
        Dim strCondStr As String
        If Val(TextBoxCompany.Tag) <> 0 Then strCondStr = strCondStr & " And CompanyID = " & Val(TextBoxCompany.Tag)
        If Val(TextBoxBuyer.Tag) <> 0 Then strCondStr = strCondStr & " And BuyerId = " & Val(TextBoxBuyer.Tag)
        If Val(TextBoxIPONo.Tag) <> 0 Then strCondStr = strCondStr & " And Ipono = " & Val(TextBoxIPONo.Tag)
        If Val(TextBoxSupplier.Tag) <> 0 Then strCondStr = strCondStr & " And VendorId = " & Val(TextBoxSupplier.Tag)
        If Val(TextBoxPONo.Tag) <> 0 Then
            If Me.Tag = "TRIM" Then
                strCondStr = strCondStr & " And TrimPoId = " & Val(TextBoxPONo.Tag)
            ElseIf Me.Tag = "FABRIC" Then
                strCondStr = strCondStr & " And FinFabricPoId = " & Val(TextBoxPONo.Tag)
            ElseIf Me.Tag = "YARN" Then
                strCondStr = strCondStr & " And YarnPoId = " & Val(TextBoxPONo.Tag)
            End If
        End If
        Dim objGen As New clsGblSearch
        Dim gendisty As clsGblSearch.GeneralDistinctHlp
        gendisty = Nothing
        If Me.Tag = "TRIM" Then
            gendisty = objGen.GeneralDistinctHelp("ItemDesc", "ItemDesc", strTableName, strCondStr, Trim(TextBoxItemDescription.Text))
        ElseIf Me.Tag = "FABRIC" Then
            gendisty = objGen.GeneralDistinctHelp("ItemType", "ItemType", strTableName, strCondStr, Trim(TextBoxItemDescription.Text))
        ElseIf Me.Tag = "YARN" Then
            gendisty = objGen.GeneralDistinctHelp("YarnType", "YarnType", strTableName, strCondStr, Trim(TextBoxItemDescription.Text))
        End If

        If gendisty.Ret = True Then
            TextBoxItemDescription.Text = Trim(gendisty.RetVal)
        End If
    End Sub
    Private Sub TextBoxItemDescription_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxItemDescription.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F2 Or e.KeyCode = Windows.Forms.Keys.Enter Then Call ItemDescHelp()
    End Sub
    ''' <summary>
    ''' Clears the item box's Tag when it is emptied. The filters read the item text itself, not
    ''' this Tag.
    ''' </summary>
    Private Sub TextBoxItemDescription_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxItemDescription.KeyUp
        If Len(TextBoxItemDescription.Text) = 0 Then
            TextBoxItemDescription.Tag = ""
        End If
    End Sub
    ''' <summary>
    ''' Any exception escaping Export_To_Excel opens the HTML file path with Process.Start instead.
    ''' </summary>
    Private Sub LinkLabelExport_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelExport.LinkClicked
        Try
            Export_To_Excel()
        Catch ex As Exception
            Process.Start(HtmlFilePath_For_Write_FileName)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Creates or overwrites the file at FilePath and writes the string; FileMode.Create truncates
    ''' an existing file. The function returns Nothing.
    ''' </summary>
    Public Function FileWrite(ByVal str As String, ByVal FilePath As String)
        FileWrite = Nothing
        Dim fs As New System.IO.FileStream(FilePath, IO.FileMode.Create)
        Dim sw As New System.IO.StreamWriter(fs)
        sw.Write(str)
        sw.Close()
        fs.Close()
    End Function
    ''' <summary>
    ''' Builds the HTML heading placed above the exported grid: the mode's title, then the current
    ''' date and time in dd/MM/yyyy HH:mm format. Export_To_Excel puts this before the grid's own
    ''' HTML.
    ''' </summary>
    Public Function Rep()
        Dim str As New System.Text.StringBuilder()
        str.Append("<Table width=1000 border=0 CellSpacing  = 0 CellPadding=0 bordercolordark=White  bordercolorlight=Gray>")
        str.Append("<br>")
        str.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        If Me.Tag = "TRIM" Then
            str.Append("<td Colspan=12 Align=Center><B><Font Face=Verdana size=0.25>&nbsp; Trim Purchase Status  &nbsp;</FONT></td>")
        ElseIf Me.Tag = "FABRIC" Then
            str.Append("<td Colspan=12 Align=Center><B><Font Face=Verdana size=0.25>&nbsp; Fabric Purchase Status  &nbsp;</FONT></td>")
        ElseIf Me.Tag = "YARN" Then
            str.Append("<td Colspan=12 Align=Center><B><Font Face=Verdana size=0.25>&nbsp; Yarn Purchase Status  &nbsp;</FONT></td>")
        End If
        str.Append("</tr>")
        str.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        str.Append("<td &nbsp;</td>")
        str.Append("<td &nbsp;</td>")
        str.Append("<td &nbsp;</td>")
        str.Append("<td &nbsp;</td>")
        str.Append("<td Colspan=7 Align=Right><B><Font Face=Verdana size=0.25>&nbsp; Date :" & Format(Now(), "dd/MM/yyyy HH:mm") & "  &nbsp;</FONT></td>")
        str.Append("</tr>")

        str.Append("<br>")
        str.Append("</table>")
        str.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        str.Append("<td Colspan=3>&nbsp;</td>")
        str.Append("<td Colspan=4>&nbsp;</td>")
        str.Append("</tr>")

        Return str.ToString
    End Function
    ''' <summary>
    ''' Exports the whole detail grid, header row 0 included, to HtmlFilePath_For_Write_FileName and
    ''' reads that file back. It wraps the heading and grid in an html element, writes the result to
    ''' the same path and starts Excel on it. The read stream must be closed before FileWrite
    ''' reopens the file with Create.
    ''' </summary>
    Private Sub Export_To_Excel()
        Try
            Dim str As String = ""
            str = Rep()
            Dim obj As Boolean = GridDetails.ExportRangeToHTML(0, 0, GridDetails.MaxCols, GridDetails.MaxRows, HtmlFilePath_For_Write_FileName, False, "")
            Dim fs As New IO.FileStream(HtmlFilePath_For_Write_FileName, IO.FileMode.Open)
            Dim Sw As New IO.StreamReader(fs)
            Dim a As String = Sw.ReadToEnd()
            Sw.Close()
            fs.Close()
            str = "<html>" & str & a & "</html>"
            FileWrite(str, HtmlFilePath_For_Write_FileName)
            Process.Start("Excel.exe", HtmlFilePath_For_Write_FileName)
        Catch ex As Exception
            ' A file held open elsewhere, such as an earlier export still open in Excel, gives an
            ' IO error whose message contains this text. That case gets a short message instead of
            ' the full exception.
            If ex.Message.Contains("it is being used by another process.") Then
                MsgBox("Excel Sheet Already Openned in this Name.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox(ex.ToString, MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' A year beyond DblDBMaxDate is rejected with a message, and the picker is reset to today.
    ''' </summary>
    Private Sub DateTimePickerFromDelDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePickerFromDelDate.ValueChanged
        If DateTimePickerFromDelDate.Value.Year > DblDBMaxDate Then
            MessageBox.Show("Invalid Date", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            DateTimePickerFromDelDate.Value = Today
        End If
    End Sub
    ''' <summary>
    ''' Same year check as the from-date picker, applied to the end of the range.
    ''' </summary>
    Private Sub DateTimePickerToDelDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePickerToDelDate.ValueChanged
        If DateTimePickerToDelDate.Value.Year > DblDBMaxDate Then
            MessageBox.Show("Invalid Date", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            DateTimePickerToDelDate.Value = Today
        End If
    End Sub
End Class
