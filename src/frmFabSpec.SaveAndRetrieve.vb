' Saves and reloads the fabric specification rows of one order through the grdDetails spread grid
' and the WovenService. Save first runs ValidToSave and CheckGrey, then walks every grid row.
' Ticked or closed rows become rows of a tblFabSpec table; in Edit mode, unticked rows add their
' spec numbers to a comma list in a Del table. Both tables go to the service as one XML document.
' RetrieveEdit does the reverse, filling the grid from the service's XML and turning received,
' ordered or requirement-received rows into static "Close" rows, partly through ChangeCellType.
' The grid's Row and Col properties act as a shared cursor, so every cell read or write must set
' them first, and each routine leaves them moved.
Partial Public Class frmFabSpec
    Inherits System.Windows.Forms.Form

#Region "Declaration"

#End Region

#Region "GridPos"
#End Region

#Region "Functions"
    ''' <summary>
    ''' Shows a message, moves focus to the pattern cell and returns False at the first ticked
    ''' "Grey" spec-type row whose trimmed, upper-cased pattern is neither GREY nor GADA. Otherwise
    ''' it returns True, and that includes an empty grid.
    ''' </summary>
    Private Function CheckGrey() As Boolean
        CheckGrey = False
        Dim strPattern As String
        Dim CurRow As Integer
        With grdDetails
            For CurRow = 1 To .MaxRows
                .Row = CurRow
                .Col = 1
                ' Only a column 1 value of exactly 1 counts as ticked; rows showing "Close" give
                ' Val 0 and are skipped, so closed rows are never checked.
                If Val(.Text) = 1 Then
                    .Col = ColSpecType
                    If Trim(.Text) = "Grey" Then
                        .Row = CurRow
                        .Col = COLPATTERN
                        strPattern = UCase(Trim(.Text))
                        ' The two accepted patterns fall through to the next row; any other value,
                        ' including blank, fails the check.
                        If strPattern = "GREY" Or strPattern = "GADA" Then
                        Else
                            MsgBox("Please Select the Grey Item For the Spec.Type Grey", MsgBoxStyle.Critical, Me.Text)
                            .SetActiveCell(COLPATTERN, CurRow)
                            .Focus()
                            ' Leaving here keeps the False set at the start of the function.
                            Exit Function
                        End If
                    End If
                End If
            Next
        End With
        CheckGrey = True
    End Function
#End Region

#Region "Procedures"
    ''' <summary>
    ''' Builds the spec and delete tables from the grid and sends them in one service call; nothing
    ''' is built or sent unless both ValidToSave and CheckGrey return True.
    ''' </summary>
    Private Sub Save()
        Dim strComCode As String
        Dim strFabCode As String
        If ValidToSave() = False Then
            Exit Sub
        End If
        If CheckGrey() = False Then
            Exit Sub
        End If
        Dim DelAry As New DataTable
        Dim SpecDs As New DataSet("SpecHdr")
        Dim SpecDt As New DataTable("tblFabSpec")
        Dim SpecDr As DataRow
        Dim DelDr As DataRow
        Dim Ival As Integer
        Dim AryDel As String
        Dim ResultMsg As DialogResult
        Dim objSpecSave As WovenServ.WovenService
        Dim strRevDate As String
        Dim strOrderNo As String
        Dim strStatus As String


        strComCode = BuyerShortCode(Val(txtBuyer.Tag))
        ' Each company-scoped parameter uses the company id in the control's Tag and falls back to
        ' the global company when that Tag is zero or empty; the two lookups read different
        ' controls.
        strFabCode = Trim(gblParameterValue("FabCode", IIf(Val(txtCompany.Tag) > 0, Val(txtCompany.Tag), Val(gblCompDet.CompanyId))))
        ' Despite the variable name, this value is only used below as a Y/N switch for how
        ' UserCode is built.
        strOrderNo = Trim(gblParameterValue("FabBuyCode", IIf(Val(lblCompany.Tag) > 0, Val(lblCompany.Tag), Val(gblCompDet.CompanyId))))
        ' One row of this table is filled per saved grid row. Width is a String column, so the
        ' number from Val is stored as its text, e.g. "58".
        With SpecDt
            .Columns.Add("OrderId", Type.GetType("System.Int32"))
            .Columns.Add("Approved", Type.GetType("System.String"))
            .Columns.Add("SpNo", Type.GetType("System.Int32"))
            .Columns.Add("InsertId", Type.GetType("System.Int32"))
            .Columns.Add("Cons", Type.GetType("System.Double"))
            .Columns.Add("FabId", Type.GetType("System.Int32"))
            .Columns.Add("Color", Type.GetType("System.String"))
            .Columns.Add("Pos", Type.GetType("System.String"))
            .Columns.Add("QtyPcs", Type.GetType("System.Int32"))
            .Columns.Add("Estimate", Type.GetType("System.Double"))
            .Columns.Add("VendorId", Type.GetType("System.Int32"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
            .Columns.Add("ProcessText", Type.GetType("System.String"))
            .Columns.Add("Process", Type.GetType("System.String"))
            .Columns.Add("Source", Type.GetType("System.String"))
            .Columns.Add("Allow", Type.GetType("System.Double"))
            .Columns.Add("Emb", Type.GetType("System.String"))
            .Columns.Add("EmbText", Type.GetType("System.String"))
            .Columns.Add("Printing", Type.GetType("System.String"))
            .Columns.Add("PrintingText", Type.GetType("System.String"))
            .Columns.Add("Bleach", Type.GetType("System.String"))
            .Columns.Add("BleachText", Type.GetType("System.String"))
            .Columns.Add("FabReqDt", Type.GetType("System.String"))
            .Columns.Add("TypeId", Type.GetType("System.Int32"))
            .Columns.Add("ContentId", Type.GetType("System.Int32"))
            .Columns.Add("Width", Type.GetType("System.String"))
            .Columns.Add("WidthUnit", Type.GetType("System.String"))
            .Columns.Add("CountId", Type.GetType("System.Int32"))
            .Columns.Add("Reference", Type.GetType("System.String"))
            .Columns.Add("Design", Type.GetType("System.String"))
            .Columns.Add("Unit", Type.GetType("System.String"))
            .Columns.Add("UserCode", Type.GetType("System.String"))
            .Columns.Add("WeavenId", Type.GetType("System.Int32"))
            .Columns.Add("SpecType", Type.GetType("System.String"))
        End With

        ' Holds a single row whose Delid is the comma-joined spec numbers to drop, or "Z" when
        ' there are none; the "DelId" spelling used later still resolves because column-name
        ' lookup ignores case when only one column matches.
        DelAry = New DataTable("Del")
        DelAry.Columns.Add("Delid", Type.GetType("System.String"))

        With grdDetails
            For Ival = 1 To .MaxRows
                .Row = Ival
                .Col = 1
                ' A row is sent when any non-zero value ticks it or when it already shows "Close",
                ' so locked rows stay in the saved set even though they cannot be ticked.
                If Trim(.Text) = "Close" Or Val(.Value) <> 0 Then
                    .Col = 3
                    SpecDr = SpecDt.NewRow
                    ' With FabBuyCode "Y", the buyer short code is prefixed; e.g. buyer "AB" and
                    ' fab code "F1" give "ABF1", otherwise just "F1".
                    If strOrderNo = "Y" Then
                        SpecDr("UserCode") = strComCode & strFabCode
                    Else
                        SpecDr("UserCode") = strFabCode
                    End If

                    ' Ids travel in CellTag, mirroring RetrieveEdit: column 3 holds FabId, column
                    ' 8 holds width text plus InsertId, and COLREFERENCE holds SpNo.
                    SpecDr("FabId") = Val(.CellTag)
                    .Col = 2
                    strStatus = Trim(.Text)
                    ' "1" is a ticked approval checkbox, "A" is the text ChangeCellType writes
                    ' into locked rows; both are stored as approved.
                    If Trim(strStatus) = "1" Or Trim(strStatus) = "A" Then
                        SpecDr("Approved") = "Y"
                    Else
                        SpecDr("Approved") = "N"
                    End If
                    .Col = 4
                    SpecDr("TypeId") = Val(.CellTag)
                    .Col = 5
                    SpecDr("ContentId") = Val(.CellTag)
                    .Col = 6
                    SpecDr("WeavenId") = Val(.CellTag)
                    .Col = 7
                    SpecDr("CountId") = Val(.CellTag)
                    .Col = 8
                    SpecDr("Width") = Val(.Text)
                    SpecDr("InsertId") = Val(.CellTag)
                    .Col = 9
                    SpecDr("WidthUnit") = Trim(.Text)
                    .Col = COLPATTERN
                    SpecDr("Design") = Trim(.Text)
                    .Col = COLREFERENCE
                    SpecDr("Reference") = Trim(.Text)
                    SpecDr("SpNo") = Val(.CellTag)
                    .Col = COLCONS
                    SpecDr("Cons") = Val(.Text)
                    .Col = COLQTYPCS
                    SpecDr("QtyPcs") = Val(.Text)
                    .Col = COLALLOW
                    SpecDr("Allow") = Val(.Text)
                    .Col = 16
                    SpecDr("Estimate") = Val(.Text)
                    ' Process, embroidery, printing and bleach each keep their free text plus a
                    ' flag that is "Y" exactly when that text is non-blank.
                    .Col = COLPROCESS
                    SpecDr("ProcessText") = Trim(.Text)
                    If Trim(.Text) = "" Then
                        SpecDr("Process") = "N"
                    Else
                        SpecDr("Process") = "Y"
                    End If
                    .Col = COLREMARKS
                    SpecDr("Remarks") = Trim(.Text)
                    .Col = COLVENDOR
                    SpecDr("VendorId") = Val(.CellTag)
                    .Col = COLPOSTITION
                    SpecDr("Pos") = Trim(.Text)
                    SpecDr("OrderId") = Val(txtOrderNo.Tag)
                    .Col = COLBASECOLOR
                    SpecDr("Color") = Trim(.Text)
                    .Col = COLSOURCE
                    SpecDr("Source") = Trim(.Text)
                    .Col = COLUNIT
                    SpecDr("Unit") = Trim(.Text)
                    .Col = COLEMB
                    SpecDr("EmbText") = Trim(.Text)
                    If Trim(.Text) = "" Then
                        SpecDr("Emb") = "N"
                    Else
                        SpecDr("Emb") = "Y"
                    End If
                    .Col = COLPRINT
                    SpecDr("PrintingText") = Trim(.Text)
                    If Trim(.Text) = "" Then
                        SpecDr("Printing") = "N"
                    Else
                        SpecDr("Printing") = "Y"
                    End If
                    .Col = COLBLEACH
                    SpecDr("BleachText") = Trim(.Text)
                    If Trim(.Text) = "" Then
                        SpecDr("Bleach") = "N"
                    Else
                        SpecDr("Bleach") = "Y"
                    End If
                    .Col = COLReqDt
                    ' Text that is not a date is saved as "19000101"; a valid date is converted by
                    ' DtToYMD.
                    If IsDate(.Text) Then
                        strRevDate = DtToYMD(.Text)
                    Else
                        strRevDate = "19000101"
                    End If
                    SpecDr("FabReqDt") = Trim(strRevDate)
                    .Col = ColSpecType
                    ' Any spec-type text other than these three leaves SpecType as DBNull in the
                    ' new row.
                    If Trim(.Text) = "Finished" Then
                        SpecDr("SpecType") = "F"
                    ElseIf Trim(.Text) = "Process" Then
                        SpecDr("SpecType") = "P"
                    ElseIf Trim(.Text) = "Grey" Then
                        SpecDr("SpecType") = "G"
                    End If
                    SpecDt.Rows.Add(SpecDr)
                Else
                    ' The cursor is still on column 1 here. Only Edit mode collects unticked rows,
                    ' using the SpNo tag that RetrieveEdit loaded; an empty tag adds 0.
                    If OpType = "Edit" And (Trim(.Text) <> "Close") Then
                        .Col = COLREFERENCE
                        AryDel = AryDel & Val(.CellTag) & ","
                    End If
                End If
            Next
        End With
        ' Replacing the DataSet makes its name "SpecDet"; the "SpecHdr" instance created earlier
        ' is discarded.
        SpecDs = New DataSet("SpecDet")
        SpecDs.Tables.Add(SpecDt)
        DelDr = DelAry.NewRow
        ' Drops the trailing comma, e.g. "12,15," becomes "12,15".
        If Not Len(Trim(AryDel)) = 0 Then
            AryDel = Mid(AryDel, 1, Len(Trim(AryDel)) - 1)
        Else
            AryDel = "Z"
        End If
        DelDr("DelId") = Trim(AryDel)
        DelAry.Rows.Add(DelDr)
        SpecDs.Tables.Add(DelAry)
        objSpecSave = New WovenServ.WovenService
        Dim ErrStr As String
        ' An empty or blank reply means success; any other text is shown as the error.
        ErrStr = objSpecSave.FabricSpecSave(GetXMLDoc(SpecDs))
        If Len(Trim(ErrStr)) = 0 Then
            MsgBox("Records Saved", MsgBoxStyle.Information, Me.Text)
            ' A positive dblWoQty offers BOM regeneration for the whole order; ReGenBoMOrderwise
            ' also signals success with an empty string.
            If Val(dblWoQty) > 0 Then
                ResultMsg = MsgBox("Work Order Raised,Do u Want Regenerate the BOM", MsgBoxStyle.YesNo)
                If ResultMsg = System.Windows.Forms.DialogResult.Yes Then
                    ErrStr = modCommon.ReGenBoMOrderwise(Val(txtOrderNo.Tag), 0)
                    If ErrStr = "" Then
                        MsgBox("BOM Regenerated Successfully!", MsgBoxStyle.Information, Me.Text)
                    Else
                        MsgBox(ErrStr, MsgBoxStyle.Information, "Error Occuring on Regeneration of BOM")
                    End If
                End If
            End If
            ' The form is reset only after a successful save; on failure the grid stays as entered
            ' so it can be corrected.
            Init()
            txtBuyer.Focus()
        Else
            MsgBox(ErrStr, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub
    ''' <summary>
    ''' For each row neither ticked (value 1) nor closed, removes from CntCnsDs every row whose
    ''' InsertId equals the row's column 8 tag. The inner loop runs backwards so a removal does not
    ''' shift rows still to be visited. Unlike Save, only a value of exactly 1 counts as ticked
    ''' here.
    ''' </summary>
    Private Sub CntCnsDelete()
        Dim CurRow As Integer
        Dim Ival As Integer
        Dim DelRow As DataRow

        With grdDetails
            For CurRow = 1 To .MaxRows
                .Row = CurRow
                .Col = 1
                If Not (Trim(.Text) = "Close" Or Val(.Value) = 1) Then
                    .Col = 8
                    Ival = Val(.CellTag)
                    For X As Integer = CntCnsDs.Rows.Count - 1 To 0 Step -1
                        If Val(CntCnsDs.Rows(X)("InsertId")) = Val(Ival) Then
                            DelRow = CntCnsDs.Rows(X)
                            CntCnsDs.Rows.Remove(DelRow)
                        End If
                    Next
                End If
            Next
        End With
    End Sub
    ''' <summary>
    ''' Fetches the order's specs from the service, converts the XML with GetDataSet and resizes the
    ''' grid to one row per returned record. Every loaded row starts ticked, so saving unchanged
    ''' data resends all of them.
    ''' </summary>
    Private Function RetrieveEdit(ByVal lngOrderId As Long) As Boolean
        Dim objService As New WovenServ.WovenService
        Dim ds As DataSet
        Dim ICol As Integer
        Dim sXml As String

        ds = New DataSet
        sXml = objService.FabricSpecRetrieve(lngOrderId).OuterXml
        ds = GetDataSet(sXml, "")

        With grdDetails
            .Enabled = True
            .MaxRows = ds.Tables(0).Rows.Count

            ' ICol indexes the table from 0 while grid rows start at 1, hence ICol + 1.
            For ICol = 0 To ds.Tables(0).Rows.Count - 1
                .Row = ICol + 1
                .Col = 1
                .Value = 1
                .Col = 2
                ' Approved "Y" checks the approval box, which Save reads back as "1".
                .Value = IIf(ds.Tables(0).Rows(ICol)("Approved") = "Y", 1, 0)
                .Col = 3
                .Text = Trim(ds.Tables(0).Rows(ICol)("ItemCode"))
                .CellTag = Val(ds.Tables(0).Rows(ICol)("FabId"))
                .Col = 4
                .Text = Trim(ds.Tables(0).Rows(ICol)("ItemType"))
                .CellTag = Val(ds.Tables(0).Rows(ICol)("TypeId"))
                .Col = 5
                .Text = Trim(ds.Tables(0).Rows(ICol)("Content"))
                .CellTag = Val(ds.Tables(0).Rows(ICol)("ContentId"))
                .Col = 7
                .Text = Trim(ds.Tables(0).Rows(ICol)("Counts"))
                .CellTag = Val(ds.Tables(0).Rows(ICol)("CountId"))
                .Col = 6
                .Text = Trim(ds.Tables(0).Rows(ICol)("WeavenType"))
                .CellTag = Val(ds.Tables(0).Rows(ICol)("WeavenId"))
                .Col = 8
                .Text = Trim(ds.Tables(0).Rows(ICol)("Width"))
                .CellTag = Val(ds.Tables(0).Rows(ICol)("InsertId"))
                .Col = 9
                .Text = Trim(ds.Tables(0).Rows(ICol)("WidthUnit"))
                .Col = COLREFERENCE
                .Text = Trim(ds.Tables(0).Rows(ICol)("Reference"))
                .CellTag = Val(ds.Tables(0).Rows(ICol)("SpNo"))
                .Col = COLCONS
                ' The "#.000" format gives 2.5 as "2.500" and 0 as ".000", because # suppresses a
                ' leading zero. Final consumption is only shown as a cell note and is not saved.
                .Text = Format(Val(ds.Tables(0).Rows(ICol)("Cons")), "#.000")
                .CellNote = "Final Cons : " & Format(Val(ds.Tables(0).Rows(ICol)("FinalCons")), "#.000")
                .Col = COLQTYPCS
                .Text = Val(ds.Tables(0).Rows(ICol)("QtyPcs"))
                .Col = COLALLOW
                .Text = Val(ds.Tables(0).Rows(ICol)("Allow"))
                ' Column 16 holds the estimate, the same literal column Save reads.
                .Col = 16
                .Text = Format(Val(ds.Tables(0).Rows(ICol)("Estimate")), "#.000")
                .Col = COLVENDOR
                .Text = Trim(ds.Tables(0).Rows(ICol)("Vendor"))
                .CellTag = Val(ds.Tables(0).Rows(ICol)("VendorId"))
                .Col = COLREMARKS
                .Text = Trim(ds.Tables(0).Rows(ICol)("Remarks"))
                .Col = COLSOURCE
                .Text = Trim(ds.Tables(0).Rows(ICol)("Source"))
                .Col = COLUNIT
                .Text = Trim(ds.Tables(0).Rows(ICol)("Unit"))
                .Col = COLBASECOLOR
                .Text = Trim(ds.Tables(0).Rows(ICol)("Color"))
                .Col = COLPATTERN
                .Text = Trim(ds.Tables(0).Rows(ICol)("Design"))
                .Col = COLPOSTITION
                .Text = Trim(ds.Tables(0).Rows(ICol)("Pos"))
                .Col = COLPROCESS
                .Text = Trim(ds.Tables(0).Rows(ICol)("ProcessText"))
                .Col = COLEMB
                .Text = Trim(ds.Tables(0).Rows(ICol)("EmbText"))
                .Col = COLPRINT
                .Text = Trim(ds.Tables(0).Rows(ICol)("PrintingText"))
                .Col = COLBLEACH
                .Text = Trim(ds.Tables(0).Rows(ICol)("BleachText"))
                .Col = COLReqDt
                .Text = Trim(ds.Tables(0).Rows(ICol)("FabReqDt"))
                .Col = COLReqRcd
                .Text = Trim(ds.Tables(0).Rows(ICol)("ReqRcd"))
                .Col = ColSpecType

                ' Codes F, P and G select combo indexes 0, 1 and 2, the inverse of Save's
                ' Finished, Process and Grey mapping. Any other code leaves the selection
                ' unchanged.
                If Trim(ds.Tables(0).Rows(ICol)("SpecType")) = "F" Then
                    .TypeComboBoxCurSel = 0
                ElseIf Trim(ds.Tables(0).Rows(ICol)("SpecType")) = "P" Then
                    .TypeComboBoxCurSel = 1
                ElseIf Trim(ds.Tables(0).Rows(ICol)("specType")) = "G" Then
                    .TypeComboBoxCurSel = 2
                End If

                ' A received requirement turns column 1 into static "Close" text. Save then still
                ' sends the row, while CheckGrey and CntCnsDelete skip it.
                If Trim(ds.Tables(0).Rows(ICol)("ReqRcd")) = "Y" Then
                    .Col = 1
                    .Text = "Close"
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .BackColor = Drawing.Color.Gray
                    .ForeColor = Drawing.Color.Blue
                End If

                ' Any non-zero ordered or received figure locks the whole row; received is only
                ' checked when ordered is zero, but either leads to the same call.
                If Val(ds.Tables(0).Rows(ICol)("Ordered")) <> 0 Then
                    ChangeCellType(ICol + 1)
                ElseIf Val(ds.Tables(0).Rows(ICol)("Received")) <> 0 Then
                    ChangeCellType(ICol + 1)
                End If
            Next
        End With
        ' After loading, the toolbar switches to its edit/delete state and header and detail entry
        ' are disabled.
        ToolbarWhenEditOrDelete(tbrGeneral)

        Ena_Head(False)
        Ena_Det(False)
    End Function
    ''' <summary>
    ''' Makes every column of the row static text, then writes a red "Close" in column 1 and "A" in
    ''' column 2. Save reads those as keep-and-resend and approved, so a locked row is saved as
    ''' approved and never queued for deletion. The grid cursor is left on column 2 of this row.
    ''' </summary>
    Private Sub ChangeCellType(ByVal lngCurRow As Long)
        Dim I As Integer
        With grdDetails
            .Row = lngCurRow
            For I = 1 To .MaxCols
                .Col = I
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
            Next
            .Col = 1
            .Text = "Close"
            .ForeColor = Drawing.Color.Red
            .Col = 2
            .Text = "A"
        End With
    End Sub
#End Region
#Region " Windows Form Designer generated code "

#End Region


End Class
