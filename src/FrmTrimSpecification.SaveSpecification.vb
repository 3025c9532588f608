' Handles the save side of the trim specification form. It keeps the size, design and order
' checklists in step with the chosen option. It runs supplier and currency lookups that put a
' display name in a cell or text box and the matching id in its tag, and it collects grid
' deletions. Save checks the header through Valid_Save, turns every grid row plus a
' pending-deletion list into a two-table DataSet, and posts it as XML to the woven web service;
' the form is reset only when the service answers with an empty string. The color/size routines
' fetch order data from the same service into the shared datasets ColSizeDs and Ds, and
' GetColorSizeDircectDS filters whatever Ds holds, so GetColorSizeDircect must run first.
Imports System.Xml
Imports System.Windows.Forms
Imports System.Drawing.Color

Partial Public Class FrmTrimSpecification
    Inherits System.Windows.Forms.Form
    '*********************************************************************************************
    '*         Form            :   FrmTrimSpecification                                          *
    '*         Purpose         :   To enter/save/show/change Trim Specifications                 *
    '*********************************************************************************************
#Region "Declarations"

#End Region
#Region "Fill Size Color Items"
    '-- Radio Button Click Event
    Public Sub SetOpt(ByVal OptSel As Short)
        ' Option 1 clears and locks every list and the Varies box. Any other option unlocks
        ' Varies. With Varies ticked, option 2 clears and locks sizes but opens designs, 3 does
        ' the opposite, and 4 opens both. With Varies unticked, every list is cleared and locked
        ' as for option 1, but Varies itself stays usable.
        Select Case OptSel
            Case 1
                chkVaries.Checked = False
                chkVaries.Enabled = False
                For Intcount = 0 To LstSize.Items.Count - 1
                    LstSize.SetItemChecked(Intcount, False)
                Next
                For Intcount = 0 To LstDesign.Items.Count - 1
                    LstDesign.SetItemChecked(Intcount, False)
                Next
                For Intcount = 0 To LstOrderNo.Items.Count - 1
                    LstOrderNo.SetItemChecked(Intcount, False)
                Next
                LstSize.Enabled = False
                LstDesign.Enabled = False
                LstOrderNo.Enabled = False
            Case Else
                chkVaries.Enabled = True
                If chkVaries.Checked = True Then
                    Select Case OptSel
                        Case 2
                            For Intcount = 0 To LstSize.Items.Count - 1
                                LstSize.SetItemChecked(Intcount, False)
                            Next
                            ' The order list is opened and fully ticked only in order-wise mode,
                            ' so that mode starts from all orders selected rather than none.
                            If rdoOrderwise.Checked = True Then
                                LstOrderNo.Enabled = True
                                For Intcount = 0 To LstOrderNo.Items.Count - 1
                                    LstOrderNo.SetItemChecked(Intcount, True)
                                Next
                            Else
                                LstOrderNo.Enabled = False
                            End If
                            LstSize.Enabled = False
                            LstDesign.Enabled = True
                        Case 3
                            For Intcount = 0 To LstDesign.Items.Count - 1
                                LstDesign.SetItemChecked(Intcount, False)
                            Next
                            If rdoOrderwise.Checked = True Then
                                LstOrderNo.Enabled = True
                                For Intcount = 0 To LstOrderNo.Items.Count - 1
                                    LstOrderNo.SetItemChecked(Intcount, True)
                                Next
                            Else
                                LstOrderNo.Enabled = False
                            End If
                            LstSize.Enabled = True
                            LstDesign.Enabled = False
                        Case 4
                            LstSize.Enabled = True
                            LstDesign.Enabled = True
                            If rdoOrderwise.Checked = True Then
                                LstOrderNo.Enabled = True
                                For Intcount = 0 To LstOrderNo.Items.Count - 1
                                    LstOrderNo.SetItemChecked(Intcount, True)
                                Next
                            Else
                                LstOrderNo.Enabled = False
                            End If
                    End Select
                Else
                    For Intcount = 0 To LstSize.Items.Count - 1
                        LstSize.SetItemChecked(Intcount, False)
                    Next
                    For Intcount = 0 To LstDesign.Items.Count - 1
                        LstDesign.SetItemChecked(Intcount, False)
                    Next
                    For Intcount = 0 To LstOrderNo.Items.Count - 1
                        LstOrderNo.SetItemChecked(Intcount, False)
                    Next
                    LstSize.Enabled = False
                    LstDesign.Enabled = False
                    LstOrderNo.Enabled = False
                End If
        End Select
    End Sub
    Private Sub chkVaries_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVaries.CheckedChanged
        OptSelect()
    End Sub
#End Region
#Region " CheckedListBox Size Color Selection/Deselection"
    Private Sub lblDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDesign.Click
        If LstDesign.Enabled = False Then
            Exit Sub
        Else
            ' The first item's state decides the toggle: if it is ticked, everything is unticked,
            ' otherwise everything is ticked. An empty list leaves the toggle without effect.
            If LstDesign.Items.Count = 0 Then Exit Sub
            If LstDesign.GetItemChecked(0) = True Then
                FindSel = False
            Else
                FindSel = True
            End If
            For Intcount = 0 To LstDesign.Items.Count - 1
                LstDesign.SetItemChecked(Intcount, FindSel)
            Next
        End If

    End Sub
    Private Sub lblSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSize.Click
        ' Same first-item toggle as lblDesign_Click: a click while the list is locked does
        ' nothing; otherwise, for example, with the first size ticked, all sizes are unticked.
        If LstSize.Enabled = False Then
            Exit Sub
        Else
            If LstSize.Items.Count = 0 Then Exit Sub
            If LstSize.GetItemChecked(0) = True Then
                FindSel = False
            Else
                FindSel = True
            End If
            For Intcount = 0 To LstSize.Items.Count - 1
                LstSize.SetItemChecked(Intcount, FindSel)
            Next
        End If

    End Sub
#End Region
#Region " Generic Help Functions"
    Private Sub SupplierHelp()
        ' Without an operation type set, no supplier lookup runs.
        If Optype = "" Then Exit Sub
        Dim Str As String
        Dim resAcc As clsGblSearch.GenMasterType
        Dim clsObj As New clsGblSearch
        resAcc = New clsGblSearch.GenMasterType
        ' Str starts as Nothing, so after the concatenation it holds only this filter, which
        ' admits account types T and P.
        Str += " And AccType in ('T','P')" 'add cond, for trim additional condition
        resAcc = clsObj.GeneralMaster(Str, "Suppliers", Trim(txtSupplier.Text))
        ' The name goes to the text and the numeric id to the Tag; txtSupplier_KeyDown decides on
        ' the Tag, not the text.
        txtSupplier.Text = Trim(resAcc.AccName)
        txtSupplier.Tag = Val(resAcc.AccId)
    End Sub
#End Region
#Region "Supplier Help"
    Private Sub txtSupplier_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' The lookup is skipped when a supplier id is already held, or when the item code Tag is
        ' zero or blank (Val gives 0 for both).
        If Val(txtSupplier.Tag) > 0 Or Val(TxtItCode.Tag) = 0 Then
            Exit Sub
        End If
        SupplierHelp()
    End Sub
    Private Sub Label23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Builds an F2 key event so a label click follows the same path as a key press; the
        ' handler does not inspect the key.
        Dim e1 As New KeyEventArgs(Keys.F2)
        txtSupplier_KeyDown(sender, e1)
    End Sub
    Private Sub txtSupplier_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Clearing the text also clears the id, which reopens the lookup that txtSupplier_KeyDown
        ' blocks while the Tag is positive.
        If Len(txtSupplier.Text) = 0 Then
            txtSupplier.Tag = ""
        End If
    End Sub
#End Region
#Region "grdTrimDetails Events"
    Private Sub grdTrimDetails_EditModeEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_EditModeEvent) Handles grdTrimDetails.EditModeEvent
    End Sub
    Private Sub btnSizeSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSizeSub.Click
        With grdTrimDetails
            ' Removes the grid's active row and records what must be deleted on the server. Each
            ' positive spec number is appended to DelStr, so rows numbered 12 then 15 give
            ' "12,15,", which Save later trims to "12,15".
            If .MaxRows = 0 Then Exit Sub
            .Row = .ActiveRow
            .Col = Colspno
            If Val(.Text) > 0 Then
                DelStr = DelStr & CStr(Val(.Text)) & ","
            End If
            ' A tag of "N" on the spec-number cell additionally adds the column 2 tag id to
            ' DelFabId.
            If Trim(.CellTag) = "N" Then
                .Col = 2
                DelFabId = DelFabId & CStr(Val(.CellTag)) & ","
            End If
            ' MaxRows is lowered after Delete_Row returns, so the grid ends one row shorter.
            Delete_Row(grdTrimDetails.ActiveRow, grdTrimDetails, 1)
            .MaxRows = .MaxRows - 1
        End With
    End Sub
    Private Sub grdTrimDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdTrimDetails.KeyDownEvent
        With grdTrimDetails
            ' F2 or Enter in the supplier column opens the supplier search, limited to account
            ' type T, which is narrower than SupplierHelp's T and P.
            If (e.keyCode = Keys.F2 Or e.keyCode = Keys.Enter) And .ActiveCol = ColSupplier Then
                Dim intRow As Short = CShort(.ActiveRow)
                Dim intCol As Short = CShort(ColSupplier)
                .Row = intRow
                .Col = intCol
                ' A cell that already holds a supplier id is left alone until its text is cleared
                ' (see grdTrimDetails_KeyUpEvent).
                If Val(.CellTag) > 0 Then Exit Sub
                Dim Str As String
                Dim resAcc As clsGblSearch.GenMasterType
                Dim clsObj As New clsGblSearch
                resAcc = New clsGblSearch.GenMasterType
                Str += " And AccType in ('T')" 'add cond, for trim additional condition
                resAcc = clsObj.GeneralMaster(Str, "Suppliers", Trim(.Text))
                ' Row and Col pick the cell that Text and CellTag act on; they are set again after
                ' the search so the result lands in the cell that started it.
                .Row = intRow
                .Col = ColSupplier
                .Text = Trim(resAcc.AccName)
                .CellTag = Val(resAcc.AccId)
            End If
            ' Only F2 opens the currency search; the cell keeps the symbol as text and the country
            ' id as its tag.
            If e.keyCode = Keys.F2 And .ActiveCol = ColCurrc Then
                Dim resCurr As New clsGblSearch.CountryType
                Dim intRow As Short = CShort(.ActiveRow)
                resCurr = clsObj.CountryMaster("", "Currency", Trim(.Text), 3)
                .Row = intRow
                .Col = ColCurrc
                .Text = Trim(resCurr.Symbol)
                .CellTag = Val(resCurr.CountryId)
                resCurr = Nothing
            End If
        End With

    End Sub
    Private Sub grdTrimDetails_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyUpEvent) Handles grdTrimDetails.KeyUpEvent
        With grdTrimDetails
            Select Case .ActiveCol
                Case ColSupplier
                    .Row = .ActiveRow
                    .Col = ColSupplier
                    ' Emptying the supplier cell drops its id, so the F2/Enter search in
                    ' grdTrimDetails_KeyDownEvent can run again for that row.
                    If Len(Trim(.Text)) = 0 Then
                        .CellTag = ""
                    End If
            End Select
        End With
    End Sub
#End Region
#Region "Save"
    Public Function Valid_Save() As Boolean
        ' Returns True when a check fails and False when all pass, so Save stops on True. The
        ' checks run in order (buyer, IPO number, at least one grid row), and only the first
        ' failure is reported, with a message box and focus moved to the field when it is enabled.
        Valid_Save = True
        Dim Msg As String
        If Val(TxtBuyer.Tag) = 0 Then
            Msg = "Please Select Buyer"
            MsgBox(Msg, MsgBoxStyle.Information, Text)
            ShowError(TxtBuyer, Msg)
            If TxtBuyer.Enabled Then TxtBuyer.Focus()
        ElseIf Val(txtIpono.Tag) = 0 Then
            Msg = "Please Select Ipono"
            MsgBox(Msg, MsgBoxStyle.Information, Text)
            ShowError(txtIpono, Msg)
            If txtIpono.Enabled Then txtIpono.Focus()
        ElseIf grdTrimDetails.MaxRows = 0 Then
            Msg = "Atleast Insert One row"
            MsgBox(Msg, MsgBoxStyle.Information, Text)
            If TxtItCode.Enabled Then TxtItCode.Focus()
        Else
            Valid_Save = False
            Exit Function
        End If
    End Function
    Public Sub Save()
        ' Because Valid_Save returns True on a failed check, nothing is built or sent unless every
        ' check passes.
        If Valid_Save() = True Then Exit Sub
        Dim ResTrim As String
        Dim DsTrim As New DataSet("TrimSpec")
        Dim DtTrim As New DataTable("tblTrimSpec")
        ' Del carries a single row listing the spec numbers removed from the grid, taken from
        ' DelStr.
        Dim DelData As New DataTable("Del")
        Dim DelRow As DataRow
        DelData.Columns.Add("Delid", System.Type.GetType("System.String"))

        '--- adding columns to data table
        With DtTrim
            ' Typed columns set the names written into the XML payload; row values below are
            ' matched by name, not by position.
            .Columns.Add("Approved", System.Type.GetType("System.String"))
            .Columns.Add("Ipono", System.Type.GetType("System.Int32"))
            .Columns.Add("Spno", System.Type.GetType("System.Int32"))
            .Columns.Add("InsertId", System.Type.GetType("System.Int32"))
            .Columns.Add("TrimId", System.Type.GetType("System.Int32"))
            .Columns.Add("ItemDesc", System.Type.GetType("System.String"))
            .Columns.Add("ITSize", System.Type.GetType("System.String"))
            .Columns.Add("ITColor", System.Type.GetType("System.String"))
            .Columns.Add("ItemType", System.Type.GetType("System.String"))
            .Columns.Add("ITStyle", System.Type.GetType("System.String"))
            .Columns.Add("StylishId", System.Type.GetType("System.Int32"))
            .Columns.Add("OrderId", System.Type.GetType("System.Int32"))
            .Columns.Add("Garment_ColorId", System.Type.GetType("System.Int32"))
            .Columns.Add("Garment_SizeId", System.Type.GetType("System.Int32"))
            .Columns.Add("QtyPcs", System.Type.GetType("System.Int32"))
            .Columns.Add("Cons", System.Type.GetType("System.Double"))
            .Columns.Add("Cons_UOMId", System.Type.GetType("System.Int32"))
            .Columns.Add("Allow", System.Type.GetType("System.Double"))
            .Columns.Add("Estimate", System.Type.GetType("System.Double"))
            .Columns.Add("Qty_UOMID", System.Type.GetType("System.Int32"))
            .Columns.Add("Rate", System.Type.GetType("System.Double"))
            .Columns.Add("Rate_UOMId", System.Type.GetType("System.Int32"))
            .Columns.Add("Amount", System.Type.GetType("System.Double"))
            .Columns.Add("Currc", System.Type.GetType("System.String"))
            .Columns.Add("Source", System.Type.GetType("System.String"))
            .Columns.Add("SuppliedBy", System.Type.GetType("System.String"))
            .Columns.Add("VendorId", System.Type.GetType("System.Int32"))
            .Columns.Add("Remarks", System.Type.GetType("System.String"))
            .Columns.Add("TrimReqMadeDt", System.Type.GetType("System.String"))
            .Columns.Add("Optype", System.Type.GetType("System.String"))
            .Columns.Add("TrimReqDt", System.Type.GetType("System.String"))
            .Columns.Add("Slno", System.Type.GetType("System.Int32"))
        End With
        With grdTrimDetails
            '--- adding data to datatable
            Dim Dr As DataRow
            ' One DataRow per grid row, 1-based. Text holds what the user sees and CellTag holds
            ' ids, so one cell can feed two columns. For example, column 2 gives ItemDesc from its
            ' text and TrimId from its tag, and column 25 gives InsertId and Remarks.
            For Intcount = 1 To .MaxRows
                .Row = Intcount
                Dr = DtTrim.NewRow
                .Col = 1
                Dr("Approved") = Trim(.Text)
                ' Ipono is read from the text box's text, whereas Valid_Save checked its Tag.
                Dr("Ipono") = Val(txtIpono.Text)
                .Col = Colspno
                Dr("Spno") = Val(.Text)
                .Col = 25
                Dr("InsertId") = Val(.CellTag)
                .Col = 2
                Dr("ItemDesc") = Trim(.Text)
                Dr("TrimId") = Trim(.CellTag)
                .Col = 3
                Dr("ITSize") = Trim(.Text)
                .Col = 4
                Dr("ITColor") = Trim(.Text)
                .Col = 5
                Dr("ITStyle") = Trim(.Text)
                .Col = 6
                Dr("StylishId") = Val(.CellTag)
                .Col = 8
                Dr("OrderId") = Val(.CellTag)
                .Col = 9
                Dr("Garment_ColorId") = Val(.CellTag)
                .Col = 10
                Dr("Garment_SizeId") = Val(.CellTag)
                .Col = 12
                Dr("QtyPcs") = Val(.Text)
                .Col = 13
                Dr("Cons") = Val(.Text)
                .Col = 15
                Dr("Allow") = Val(.Text)
                .Col = 16
                Dr("Estimate") = Val(.Text)
                .Col = 14
                Dr("Cons_UOMId") = Val(.CellTag)
                .Col = 17
                ' DataRow lookup by name falls back to a case-insensitive match, so "Qty_UomID",
                ' "Rate_UomId" and "Vendorid" reach the columns declared with other casing.
                Dr("Qty_UomID") = Val(.CellTag)
                .Col = 18
                Dr("Rate") = Val(.Text)
                .Col = 19
                Dr("Rate_UomId") = Val(.CellTag)
                .Col = 20
                Dr("Amount") = Val(.Text)
                .Col = 21
                Dr("Currc") = Trim(.Text)
                .Col = 22
                Dr("Source") = Trim(.Text)
                Dr("ItemType") = Trim(.CellTag)
                .Col = 23
                Dr("SuppliedBy") = Trim(.Text)
                .Col = 24
                Dr("Vendorid") = Val(.CellTag)
                .Col = 25
                Dr("Remarks") = Trim(.Text)
                ' The request-made date and Optype are the same header values on every row.
                Dr("TrimReqMadeDt") = DtToYMD(DtReqDt.Text)
                Dr("Optype") = Optype
                ' Slno is the grid row position, so rows are numbered 1 to MaxRows in the order
                ' shown.
                Dr("Slno") = Intcount
                .Col = 26
                ' A column 26 value that is not a date, blank included, is sent as the fixed value
                ' 19000101.
                If IsDate(.Text) = True Then
                    Dr("TrimReqDt") = DtToYMD(.Text)
                Else
                    Dr("TrimReqDt") = "19000101"
                End If
                DtTrim.Rows.Add(Dr)
            Next
            DsTrim.Tables.Add(DtTrim)
            Dim DelCond As String
            '--- Adding deletion row
            DelRow = DelData.NewRow
            ' Mid cuts the trailing comma: "12,15," has a trimmed length of 6, so the first 5
            ' characters, "12,15", remain. With nothing pending, the letter Z is sent in place of
            ' an empty list.
            If Len(Trim(DelStr)) <> 0 Then
                DelCond = Mid(DelStr, 1, Len(Trim(DelStr)) - 1)
            Else
                DelCond = "Z"
            End If
            DelRow("DelId") = Trim(DelCond)
            DelData.Rows.Add(DelRow)
            DsTrim.Tables.Add(DelData)
        End With

        Try
            ' A local copy of the payload is written first; any failure there is swallowed, so it
            ' never stops the save.
            DsTrim.WriteXml("C:\FabSpec27.xml")
        Catch ex As Exception
        End Try
        Dim wor As New WovenServ.WovenService
        ' The service answers with an empty string on success and with message text otherwise.
        ResTrim = wor.TrimSpecSave(GetXMLDoc(DsTrim))
        If Len(Trim(ResTrim)) = 0 Then
            ' History is written and the form reset only after a successful save; on failure, the
            ' entered data stays for correction.
            HistorySave()
            MsgBox("Records Saved", MsgBoxStyle.Information, Me.Text)
            Init()
            ToolbarWhenLoad(tbrGeneral)
            TxtBuyer.Focus()
        Else
            MsgBox(ResTrim, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub
#End Region
#Region "Lost focus of items"
    Private Sub TxtBuyer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBuyer.LostFocus
        ' Leaving the field restores a white background and calls DisposeError, as the other
        ' LostFocus handlers below also do.
        TxtBuyer.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
        DisposeError()
    End Sub
    Private Sub txtIpono_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIpono.LostFocus
        txtIpono.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
        DisposeError()
    End Sub
    Private Sub TxtItCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtItCode.LostFocus
        DisposeError()
    End Sub
    Private Sub txtCons_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCons.KeyDown
        ' F2 opens the consumption calculator panel, seeds it with the numeric value of the total
        ' quantity, and puts the cursor in the quantity-per-carton box.
        If e.KeyCode = Keys.F2 Then
            TextBoxTotalQty.Text = Val(TxtTotqty.Text)
            PanelConsCalc.Visible = True
            TextBoxQtyPerCtn.Focus()
        End If
    End Sub
    Private Sub txtCons_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCons.LostFocus
        DisposeError()
    End Sub
    Private Sub LstDesign_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstDesign.LostFocus
        DisposeError()
    End Sub
    Private Sub LstSize_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstSize.LostFocus
        DisposeError()
    End Sub
#End Region
#Region "Get Size Color"
    Public Sub GetColorSize(ByVal lngOrderid As Long)
        ' Three service calls fill ColSizeDs: sizes, colors, then the combined color-size list
        ' requested with an empty type. The result holds tblColor, a copy of tblSize only when
        ' colors came back, and tblColSize when the third call returns a table. Tables are copied
        ' because a DataTable can belong to only one DataSet. Errors are shown in a message box
        ' instead of being raised.
        Try
            Dim dsColor As DataSet
            Dim xmlDesColor As XmlDocument
            xmlDesColor = New XmlDocument
            Dim wor As WovenServ.WovenService
            ' ColSizeDs is replaced at the start, so an error in the first service call leaves it
            ' empty rather than holding the previous order's data.
            ColSizeDs = New DataSet
            Dim DsTable As DataSet
            DsTable = New DataSet("Size")
            wor = New WovenServ.WovenService
            '--Item Size
            xmlDesColor.LoadXml(wor.ColorSizeRet(Val(lngOrderid), "Size", "").OuterXml)
            DsTable = cnvtToDs(xmlDesColor)
            If DsTable.Tables.Count <> 0 Then DsTable.Tables(0).TableName = "tblSize"
            '---Item Color
            xmlDesColor.LoadXml(wor.ColorSizeRet(Val(lngOrderid), "Color", "").OuterXml)
            ColSizeDs = cnvtToDs(xmlDesColor)
            If ColSizeDs.Tables.Count <> 0 Then
                ColSizeDs.Tables(0).TableName = "tblColor"
                If DsTable.Tables.Count <> 0 Then
                    Try
                        ColSizeDs.Tables.Add(DsTable.Tables("tblSize").Copy)
                    Catch ex As System.NullReferenceException
                        MsgBox(ex.ToString)
                    End Try
                End If
            End If
            xmlDesColor.LoadXml(wor.ColorSizeRet(Val(lngOrderid), "", "").OuterXml)
            dsColor = cnvtToDs(xmlDesColor)
            If dsColor.Tables.Count <> 0 Then
                dsColor.Tables(0).TableName = "tblColSize"
                Try
                    ColSizeDs.Tables.Add(dsColor.Tables("tblColSize").Copy)
                Catch ex As System.NullReferenceException
                    MsgBox(ex.ToString)
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            End If
            dsColor.Dispose()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Public Function GetColorSizeDircectDS(ByVal tblName As String, ByVal Strcond As String) As DataSet
        Dim Dr As DataRow
        Dim DrArr() As DataRow
        Dim dtref As DataTable

        Try
            ' Filters the table in Ds, the dataset last stored by GetColorSizeDircect, so that
            ' call must come first; Strcond uses DataTable.Select filter syntax.
            DrArr = Ds.Tables(tblName).Select(Strcond)
            ' Matches are imported into a clone, which keeps the schema; with no match, the result
            ' is a DataSet with no tables.
            If DrArr.Length > 0 Then
                dtref = New DataTable
                dtref = Ds.Tables(tblName).Clone
                For Each Dr In DrArr
                    dtref.ImportRow(Dr)
                Next
            End If
            GetColorSizeDircectDS = New DataSet
            If Not dtref Is Nothing Then
                GetColorSizeDircectDS.Tables.Add(dtref)
            End If
            GetColorSizeDircectDS = GetColorSizeDircectDS
        Catch ex As Exception
            GetColorSizeDircectDS = GetColorSizeDircectDS
        End Try
    End Function
    Public Function GetColorSizeDircect(ByVal LngOrderid As Long, ByVal Strtype As String, ByVal Strcond As String) As DataSet
        Dim wor As WovenServ.WovenService
        Dim xmlDesColor As XmlDocument
        wor = New WovenServ.WovenService
        xmlDesColor = New XmlDocument

        ' Type and condition go straight to the service; the converted result is both returned and
        ' kept in the shared Ds for GetColorSizeDircectDS.
        xmlDesColor.LoadXml(wor.ColorSizeRet(LngOrderid, Strtype, Strcond).OuterXml)
        Ds = New DataSet
        Ds = cnvtToDs(xmlDesColor)
        GetColorSizeDircect = Ds
    End Function
#End Region



End Class
