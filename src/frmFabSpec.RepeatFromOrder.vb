' Copies the fabric specification of an earlier order into the details grid for a new order. Both
' fill methods fetch the old order's spec from the web service proxy, turn the returned XML into a
' DataSet with cnvtToDs and write spec fields, ids in CellTags and computed required quantities
' into grdDetails. RepFabSpec appends to the grid and repeats each colored spec once per row of
' DsDet.Tables(1). ExactFabSpec looks each color up in the new order and rebuilds the grid from
' row one. A link click is passed on to the repeat text box's F2 key handler, and emptying that
' box clears its Tag.
#Region "Imports"

Imports System.Xml

#End Region

Partial Public Class frmFabSpec
    Inherits System.Windows.Forms.Form

#Region "Declaration"
#End Region
    ''' <summary>
    ''' Returns False and leaves the grid alone when the retrieved spec has no table. Otherwise it
    ''' returns True, even when Tables(0) has no rows, and appends grid rows for every source spec
    ''' row. A colored row gives one grid row per row of DsDet.Tables(1), and a blank-colored row
    ''' gives exactly one.
    ''' </summary>
    Private Function RepFabSpec(ByVal lngNewOrderID As Long, ByVal lngOldOrderId As Long) As Boolean
        Dim lngColor As Long
        Dim lngCnt As Long

        Dim DsColor As New DataSet("NewTrimSpec")
        Dim grd As AxFPSpread.AxvaSpread
        Dim intCntr As Integer
        Dim lngColorCnt As Long
        Dim lngQtyPcs As Long
        Dim dblCons As Double
        Dim lngColNotFound As Boolean
        Dim dblQtyCons As Double
        Dim lngRowCnt As Long
        Dim lngColCnt As Long
        Dim RetVal As Boolean
        Dim blnColNotFo As Boolean
        Dim blnChange As Boolean
        Dim DsNew As New DataSet("RepeatTrimSpec")
        Dim proxy As New WovenServ.WovenService
        Dim strColor As String
        Dim xmlDoc As New XmlDocument
        ' The old order id goes through Val before the service call, and the returned node's
        ' OuterXml is parsed again into a fresh XmlDocument so cnvtToDs gets a whole document.
        xmlDoc.LoadXml(proxy.FabricSpecRetrieve(Val(lngOldOrderId)).OuterXml)
        DsNew = New DataSet
        DsNew = cnvtToDs(xmlDoc)
        Dim drNew As System.Data.DataRow

        Dim varWhere, varwhere1 As String
        If DsNew.Tables.Count = 0 Then
            RepFabSpec = False
        Else
            RepFabSpec = True

            ' lngColor starts at 0 as a Long default and is moved on only by the inner loop near
            ' the end of this body.
            While lngColor <= DsNew.Tables(0).Rows.Count - 1
                drNew = DsNew.Tables(0).Rows(lngColor)
                blnColNotFo = False
                RetVal = False
                blnChange = False
                lngColNotFound = False
                strColor = Trim(drNew.Item("Color"))
                lngCnt = Val(drNew.Item("Insertid"))
                DsColor = New DataSet

                ' Example: two source rows colored Red and Navy, with DsDet.Tables(1) holding
                ' three rows, append six grid rows. Each spec row is repeated for all three rows,
                ' whatever its own color, and takes quantity and color from row m. An empty
                ' DsDet.Tables(1) makes a colored spec add no row.
                If Len(Trim(strColor)) <> 0 Then
                    blnChange = True
                    ' A copy is needed because a DataTable that already belongs to DsDet cannot be
                    ' added to a second DataSet.
                    DsColor.Tables.Add(DsDet.Tables(1).Copy)
                    lngColorCnt = DsColor.Tables(0).Rows.Count()
                Else
                    lngColNotFound = True
                    ' A blank color still yields one grid row, and its quantity comes from txtQty
                    ' instead of a color row.
                    lngColorCnt = 1
                End If
                drNew = Nothing

                grd = grdDetails
                grdDetails.TextTip = FPSpread.TextTipConstants.TextTipFixed
                Dim m As Long
                For m = 0 To lngColorCnt - 1
                    With grd
                        ' The row is added after the current last row, so rows already in the grid
                        ' are kept, unlike ExactFabSpec, which resets the row count.
                        grd.MaxRows = grd.MaxRows + 1
                        grd.Row = grd.MaxRows

                        grd.Col = 1
                        grd.Value = 1

                        grd.Col = 2
                        ' Only an Approved value of exactly "Y" sets the column to 1; any other
                        ' value gives 0.
                        grd.Value = IIf(DsNew.Tables(0).Rows(lngColor).Item("Approved") = "Y", 1, 0)
                        If lngColNotFound Then
                            ' Val returns a Double, and storing it in the Long rounds a fractional
                            ' entry to a whole piece count.
                            lngQtyPcs = Val(txtQty.Text)
                        Else
                            lngQtyPcs = Val(DsColor.Tables(0).Rows(m).Item("OrdQty"))
                        End If
                        grd.Col = 3
                        grd.Text = Trim(DsNew.Tables(0).Rows(lngColor).Item("ItemCode"))
                        ' Each lookup column shows the text and keeps the matching id in CellTag,
                        ' so the id travels with the row without a visible column.
                        grd.CellTag = Val(DsNew.Tables(0).Rows(lngColor).Item("FabId"))

                        grd.Col = 4
                        grd.Text = Trim(DsNew.Tables(0).Rows(lngColor).Item("ItemType"))
                        grd.CellTag = Val(DsNew.Tables(0).Rows(lngColor).Item("TypeId"))

                        grd.Col = 5
                        grd.Text = Trim(DsNew.Tables(0).Rows(lngColor).Item("Content"))
                        grd.CellTag = Val(DsNew.Tables(0).Rows(lngColor).Item("ContentId"))

                        grd.Col = 7
                        grd.Text = Trim(DsNew.Tables(0).Rows(lngColor).Item("Counts"))
                        grd.CellTag = Val(DsNew.Tables(0).Rows(lngColor).Item("CountId"))

                        .Col = 6
                        .Text = Trim(DsNew.Tables(0).Rows(lngColor).Item("WeavenType"))
                        .CellTag = Val(DsNew.Tables(0).Rows(lngColor).Item("WeavenId"))

                        .Col = 8
                        .Text = Trim(DsNew.Tables(0).Rows(lngColor).Item("Width"))
                        ' The Width column's CellTag carries the source InsertId, not a width id.
                        .CellTag = Val(DsNew.Tables(0).Rows(lngColor).Item("InsertId"))

                        .Col = 9
                        .Text = Trim(DsNew.Tables(0).Rows(lngColor).Item("WidthUnit"))

                        .Col = COLREFERENCE
                        .Text = Trim(DsNew.Tables(0).Rows(lngColor).Item("Reference"))
                        .CellTag = Val(0)

                        .Col = COLCONS
                        ' The "#.000" pattern drops the leading zero, so 0.5 shows as ".500". The
                        ' final consumption is kept only in the cell note.
                        .Text = Format(Val(DsNew.Tables(0).Rows(lngColor).Item("Cons")), "#.000")
                        .CellNote = "Final Cons :" & Format(Val(DsNew.Tables(0).Rows(lngColor).Item("FinalCons")), "#.000")

                        .Col = COLQTYPCS
                        .Text = Format(Val(lngQtyPcs), "##############")

                        ' The consumption is rounded to three decimals before multiplying, and the
                        ' allowance is then added as a percentage. Example: 1000 pieces, Cons
                        ' 1.2346 and Allow 5 give 1000 * 1.235 = 1235, then 1235 + 61.75 =
                        ' 1296.75.
                        dblQtyCons = Val(lngQtyPcs) * Format(Val(DsNew.Tables(0).Rows(lngColor).Item("Cons")), "#0.000")
                        dblQtyCons = Val(dblQtyCons) + (dblQtyCons * Val(DsNew.Tables(0).Rows(lngColor).Item("Allow")) / 100)

                        .Col = COLALLOW
                        .Text = Val(DsNew.Tables(0).Rows(lngColor).Item("Allow"))

                        ' Column 16 holds the quantity with the allowance added, computed just
                        ' above.
                        .Col = 16
                        .Text = Val(dblQtyCons)

                        .Col = COLVENDOR
                        .Text = Trim(DsNew.Tables(0).Rows(lngColor).Item("Vendor"))
                        .CellTag = Val(DsNew.Tables(0).Rows(lngColor).Item("VendorId"))

                        .Col = COLREMARKS
                        .Text = Trim(DsNew.Tables(0).Rows(lngColor).Item("Remarks"))

                        .Col = COLSOURCE
                        .Text = Trim(DsNew.Tables(0).Rows(lngColor).Item("Source"))
                        .Col = COLUNIT
                        .Text = Trim(DsNew.Tables(0).Rows(lngColor).Item("Unit"))
                        ' With the same-color option set, the pattern takes the new order's color
                        ' in place of the source Design; a spec with no color keeps its Design.
                        If chkSameColor.Checked = True And Not lngColNotFound Then
                            .Col = COLPATTERN
                            .Text = DsColor.Tables(0).Rows(m).Item("Color")
                        Else
                            .Col = COLPATTERN
                            .Text = DsNew.Tables(0).Rows(lngColor).Item("Design")
                        End If
                        .Col = COLBASECOLOR
                        ' With no color, strColor is blank here, so the base color cell is written
                        ' empty.
                        If lngColNotFound Then
                            .Text = Trim(strColor)
                        Else
                            .Text = Trim(DsColor.Tables(0).Rows(m).Item("Color"))
                        End If

                        .Col = COLPOSTITION
                        .Text = Trim(DsNew.Tables(0).Rows(lngColor).Item("Pos"))

                        .Col = COLPROCESS
                        .Text = Trim(DsNew.Tables(0).Rows(lngColor).Item("ProcessText"))

                        .Col = COLEMB
                        .Text = Trim(DsNew.Tables(0).Rows(lngColor).Item("EmbText"))
                        .Col = COLPRINT
                        .Text = Trim(DsNew.Tables(0).Rows(lngColor).Item("PrintingText"))
                        .Col = COLBLEACH
                        .Text = Trim(DsNew.Tables(0).Rows(lngColor).Item("BleachText"))
                        .Col = COLReqDt
                        .Text = Trim(DsNew.Tables(0).Rows(lngColor).Item("FabReqDt"))
                        .Col = COLReqRcd
                        .Text = Trim(DsNew.Tables(0).Rows(lngColor).Item("ReqRcd"))

                        .Col = ColSpecType
                        ' Spec type F, P and G select combo entries 0, 1 and 2. Any other value
                        ' leaves the combo selection as it was.
                        If Trim(DsNew.Tables(0).Rows(lngColor).Item("SpecType")) = "F" Then
                            .TypeComboBoxCurSel = 0
                        ElseIf Trim(DsNew.Tables(0).Rows(lngColor).Item("SpecType")) = "P" Then
                            .TypeComboBoxCurSel = 1
                        ElseIf Trim(DsNew.Tables(0).Rows(lngColor).Item("specType")) = "G" Then
                            .TypeComboBoxCurSel = 2
                        End If
                    End With
                Next

                grd = Nothing

                ' blnColNotFo is set False at the top of each outer pass and not changed, so this
                ' loop always takes the Else branch and moves lngColor on by exactly one source
                ' row.
                While lngColor <= DsNew.Tables(0).Rows.Count - 1
                    If blnColNotFo Then
                        If lngCnt <> DsNew.Tables(0).Rows(lngColor).Item("InsertId") Then
                            Exit While
                        End If
                        lngColor = lngColor + 1
                    Else
                        lngColor = lngColor + 1
                        Exit While
                    End If
                End While
            End While
            ' These calls run only on the success path, after all rows are written.
            ToolbarWhenAdd(tbrGeneral)
            Ena_Head(False)
            Ena_Det(True)
        End If

    End Function

    ''' <summary>
    ''' Returns False with the grid untouched when the retrieved spec has no table. Otherwise it
    ''' writes at most one grid row per source spec row. A colored row is kept only if
    ''' GetColorSizeDircect returns a table for that color in the new order. A blank-colored row is
    ''' always kept and takes its quantity from txtQty.
    ''' </summary>
    Private Function ExactFabSpec(ByVal lngNewOrderID As Long, ByVal lngOldOrderId As Long) As Boolean
        Dim lngColor As Long
        Dim lngCnt As Long

        Dim DsColor As New DataSet("NewTrimSpec")
        Dim grd As AxFPSpread.AxvaSpread
        Dim lngColorCnt As Long
        Dim lngQtyPcs As Long
        Dim dblCons As Double
        Dim lngColNotFound As Boolean
        Dim dblQtyCons As Double
        Dim lngRowCnt As Long
        Dim lngColCnt As Long
        Dim lngCurCol As Long
        Dim RetVal As Boolean
        Dim blnColNotFo As Boolean
        Dim DsNew As New DataSet("RepeatTrimSpec")
        Dim proxy As New WovenServ.WovenService
        Dim strColor As String
        Dim xmlDoc As New XmlDocument
        xmlDoc.LoadXml(proxy.FabricSpecRetrieve(Val(lngOldOrderId)).OuterXml)
        DsNew = New DataSet
        DsNew = cnvtToDs(xmlDoc)

        Dim varWhere, varwhere1 As String
        Dim blnChange As Boolean
        If DsNew.Tables.Count = 0 Then
            ExactFabSpec = False
        Else
            ExactFabSpec = True

            Dim drNew As System.Data.DataRow
            grd = grdDetails
            grdDetails.TextTip = FPSpread.TextTipConstants.TextTipFixed
            Dim m As Integer
            ' m indexes the source rows, and lngRowCnt counts only the rows actually written to
            ' the grid.
            For m = 0 To DsNew.Tables(0).Rows.Count - 1
                drNew = DsNew.Tables(0).Rows(m)
                blnChange = False
                RetVal = False
                blnColNotFo = False
                lngColNotFound = False
                strColor = Trim(drNew.Item("Color"))
                lngCnt = Val(drNew.Item("Insertid"))
                DsColor = New DataSet

                If Len(Trim(strColor)) <> 0 Then
                    blnChange = True
                    ' Single quotes in the color are doubled before it is placed in the filter.
                    ' Example: Sky's Blue becomes Color='Sky''s Blue'.
                    varwhere = " And Color='" & Replace(strColor, "'", "''") & "'"
                    DsColor = GetColorSizeDircect(Val(lngNewOrderID), "Color", varwhere)
                    If DsColor.Tables.Count = 0 Then
                        ' A color with no table for the new order is skipped entirely, so it takes
                        ' no grid row and does not advance lngRowCnt.
                        Continue For
                    End If
                Else
                    lngColNotFound = True
                End If
                drNew = Nothing
                With grd
                    ' The grid is enabled on each written row, so it stays enabled once any spec
                    ' is copied.
                    .Enabled = True
                    ' The grid row count is set to the number of specs written so far on every
                    ' pass. The first written spec cuts the grid to one row. A row skipped by
                    ' Continue For takes no grid row.
                    lngRowCnt = lngRowCnt + 1
                    .MaxRows = lngRowCnt
                    .Row = lngRowCnt

                    .Col = 1
                    .Value = 1

                    .Col = 2
                    .Value = IIf(DsNew.Tables(0).Rows(m).Item("Approved") = "Y", 1, 0)
                    If lngColNotFound Then
                        lngQtyPcs = Val(txtQty.Text)
                    Else
                        ' Only the first row returned for the color supplies the ordered quantity,
                        ' even if the lookup returns several rows.
                        lngQtyPcs = Val(DsColor.Tables(0).Rows(0).Item("OrdQty"))
                    End If
                    .Col = 3
                    .Text = Trim(DsNew.Tables(0).Rows(m).Item("ItemCode"))
                    .CellTag = Val(DsNew.Tables(0).Rows(m).Item("FabId"))

                    .Col = 4
                    .Text = Trim(DsNew.Tables(0).Rows(m).Item("ItemType"))
                    .CellTag = Val(DsNew.Tables(0).Rows(m).Item("TypeId"))

                    .Col = 5
                    .Text = Trim(DsNew.Tables(0).Rows(m).Item("Content"))
                    .CellTag = Val(DsNew.Tables(0).Rows(m).Item("ContentId"))

                    .Col = 7
                    .Text = Trim(DsNew.Tables(0).Rows(m).Item("Counts"))
                    .CellTag = Val(DsNew.Tables(0).Rows(m).Item("CountId"))

                    .Col = 6
                    .Text = Trim(DsNew.Tables(0).Rows(m).Item("WeavenType"))
                    .CellTag = Val(DsNew.Tables(0).Rows(m).Item("WeavenId"))

                    .Col = 8
                    .Text = Trim(DsNew.Tables(0).Rows(m).Item("Width"))
                    .CellTag = Val(DsNew.Tables(0).Rows(m).Item("InsertId"))

                    .Col = 9
                    .Text = Trim(DsNew.Tables(0).Rows(m).Item("WidthUnit"))

                    .Col = COLREFERENCE
                    .Text = Trim(DsNew.Tables(0).Rows(m).Item("Reference"))
                    .CellTag = Val(0)

                    .Col = COLCONS
                    .Text = Format(Val(DsNew.Tables(0).Rows(m).Item("Cons")), "#.000")
                    .CellNote = "Final Cons : " & Format(Val(DsNew.Tables(0).Rows(m).Item("FinalCons")), "#.000")

                    .Col = COLQTYPCS
                    .Text = Format(Val(lngQtyPcs), "##############")

                    .Col = COLALLOW
                    .Text = Val(DsNew.Tables(0).Rows(m).Item("Allow"))

                    ' This uses the same rounding-then-allowance calculation as RepFabSpec.
                    ' Example: 200 pieces, Cons 0.75 and Allow 10 give 150, then 165.
                    dblQtyCons = Val(lngQtyPcs) * Format(Val(DsNew.Tables(0).Rows(m).Item("Cons")), "#0.000")
                    dblQtyCons = Val(dblQtyCons) + (dblQtyCons * Val(DsNew.Tables(0).Rows(m).Item("Allow")) / 100)

                    .Col = 16
                    .Text = Val(dblQtyCons)

                    .Col = COLVENDOR
                    .Text = Trim(DsNew.Tables(0).Rows(m).Item("Vendor"))
                    .CellTag = Val(DsNew.Tables(0).Rows(m).Item("VendorId"))

                    .Col = COLREMARKS
                    .Text = Trim(DsNew.Tables(0).Rows(m).Item("Remarks"))

                    .Col = COLSOURCE
                    .Text = Trim(DsNew.Tables(0).Rows(m).Item("Source"))
                    .Col = COLUNIT
                    .Text = Trim(DsNew.Tables(0).Rows(m).Item("Unit"))

                    .Col = COLBASECOLOR
                    ' The base color is the source spec's own color, which is the same one used
                    ' for the lookup above.
                    .Text = Trim(strColor)

                    .Col = COLPATTERN
                    ' The pattern always comes from the source Design. This method has no
                    ' same-color option.
                    .Text = Trim(DsNew.Tables(0).Rows(m).Item("Design"))

                    .Col = COLPOSTITION
                    .Text = Trim(DsNew.Tables(0).Rows(m).Item("Pos"))

                    .Col = COLPROCESS
                    .Text = Trim(DsNew.Tables(0).Rows(m).Item("ProcessText"))

                    .Col = COLEMB
                    .Text = Trim(DsNew.Tables(0).Rows(m).Item("EmbText"))
                    .Col = COLPRINT
                    .Text = Trim(DsNew.Tables(0).Rows(m).Item("PrintingText"))
                    .Col = COLBLEACH
                    .Text = Trim(DsNew.Tables(0).Rows(m).Item("BleachText"))
                    .Col = COLReqDt
                    .Text = Trim(DsNew.Tables(0).Rows(m).Item("FabReqDt"))
                    .Col = COLReqRcd
                    .Text = Trim(DsNew.Tables(0).Rows(m).Item("ReqRcd"))

                    .Col = ColSpecType
                    If Trim(DsNew.Tables(0).Rows(m).Item("SpecType")) = "F" Then
                        .TypeComboBoxCurSel = 0
                    ElseIf Trim(DsNew.Tables(0).Rows(m).Item("SpecType")) = "P" Then
                        .TypeComboBoxCurSel = 1
                    ElseIf Trim(DsNew.Tables(0).Rows(m).Item("specType")) = "G" Then
                        .TypeComboBoxCurSel = 2
                    End If
                End With
            Next
            grd = Nothing

            ' These calls run only when a table was retrieved, even if every row was skipped.
            ToolbarWhenAdd(tbrGeneral)
            Ena_Head(False)
            Ena_Det(True)
        End If
    End Function

    ''' <summary>
    ''' Builds an F2 key event and hands it to txtRepeat_KeyDown, so clicking the link runs the same
    ''' path as pressing F2 in the repeat box.
    ''' </summary>
    Private Sub lblTrimSpec_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblTrimSpec.LinkClicked
        Dim key As System.Windows.Forms.KeyEventArgs = New System.Windows.Forms.KeyEventArgs(Keys.F2)
        txtRepeat_KeyDown(sender, key)
    End Sub

    Private Sub txtRepeat_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRepeat.KeyUp
        ' Emptying the repeat box also clears its Tag, so the Tag does not keep a value once the
        ' text is gone.
        If Len(Me.txtRepeat.Text) = 0 Then Me.txtRepeat.Tag = ""
    End Sub

    ''' <summary>
    ''' Both fill methods set the grid to fixed text tips; this handler receives the tip fetch event
    ''' and takes no action on it.
    ''' </summary>
    Private Sub grdDetails_TextTipFetch(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_TextTipFetchEvent) Handles grdDetails.TextTipFetch

    End Sub

End Class
