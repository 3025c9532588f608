' Fills the grdDetails spread grid with a costing status report, with one block of rows for each
' record in the first table of the passed DataSet. Three Boolean flags from the form's Tag array
' shape the layout. Item 10 turns on a per-group breakdown with extra price columns and extra
' rows, item 11 adds five pairs of amendment price columns under spanned headings, and item 9
' decides whether buyer prices are shown. Column positions are worked out from those flags first,
' then the headings are written, then each data row is filled, so every later step depends on the
' indexes chosen at the start. Any exception during the fill stops it and is shown in a message
' box.
Imports System.IO

Partial Public Class FrmOrderStatus
    Inherits System.Windows.Forms.Form

    Public Sub CostingStatusReport(ByVal NewDS As DataSet)

        ' The passed DataSet replaces the form-level DS. The freshly created DataSet is
        ' overwritten at once, so the rest of the method reads only NewDS.
        DS = New DataSet : DS = NewDS
        ' Me.Tag must hold a String array of at least 12 items, and items 9, 10 and 11 must
        ' convert with CBool. Otherwise the cast or CBool throws here, outside the Try block, so
        ' the error goes to the caller.
        Dim tmpArr() As String = CType(Me.Tag, String())
        ' Counts the extra grid rows added so far for group breakdowns. Every later record is
        ' moved down by this amount so that its rows follow the sub-rows of the records before it.
        Dim AddRowCount As Integer = 0

        With grdDetails

            Dim FrozenStartCol As Integer
            Dim FrozenEndCol As Integer
            Dim FrozenTotCol As Integer

            If CBool(tmpArr(10)) Then
                FrozenStartCol = 0
                FrozenEndCol = 1
                FrozenTotCol = 0
            Else
                FrozenStartCol = 1
                FrozenEndCol = 2
                FrozenTotCol = 1
            End If
            ' Column 11 holds the target price, so computed columns start after it. Cnfgroup
            ' tracks the last column used so far and ends up as the grid's column count.
            Dim Cnfgroup As Integer = 11
            Dim FPCol, FTGCol, PGCol As Integer
            Dim FGCol, BGCol, PrftPCol, PrftPPCol, GSPCol, ACol, BCol, AppDtCol, cnfstsCol, FabricCol As Integer
            Dim Amed1FPriceCol, Amed1BPriceCol, Amed2FPriceCol, Amed2BPriceCol, Amed3FPriceCol, Amed3BPriceCol As Integer
            Dim Amed4FPriceCol, Amed4BPriceCol, Amed5FPriceCol, Amed5BPriceCol As Integer

            ' In group mode three breakdown price columns come right after the target price: FPCol
            ' 12, FTGCol 13 and PGCol 14. Without group mode they stay 0 and are only written
            ' inside group-mode branches.
            If CBool(tmpArr(10)) Then
                FPCol = Cnfgroup + 1
                FTGCol = FPCol + 1
                PGCol = FTGCol + 1
                Cnfgroup = PGCol
            End If
            ' Worked layout with group mode: FGCol 15, BGCol 16, PrftPCol 17, PrftPPCol 18, GSPCol
            ' 19, ACol 20, BCol 21, AppDtCol 22, cnfstsCol 23 and FabricCol 24. Without group mode
            ' each of these is three lower, running from FGCol 12 to FabricCol 21.
            FGCol = Cnfgroup + 1
            Cnfgroup = FGCol
            BGCol = FGCol + 1
            PrftPCol = BGCol + 1
            PrftPPCol = PrftPCol + 1
            GSPCol = PrftPPCol + 1
            ' ACol through FabricCol are offsets from PrftPPCol, so GSPCol through FabricCol form
            ' one unbroken run of six columns.
            ACol = PrftPPCol + 2
            BCol = PrftPPCol + 3
            AppDtCol = PrftPPCol + 4
            cnfstsCol = PrftPPCol + 5
            FabricCol = PrftPPCol + 6
            Cnfgroup = FabricCol

            Dim cCol, gcol As Integer
            ' gcol is the grid row of the first data record: 1, or 2 when the amendment
            ' sub-heading row exists. It is used for row heights and group sub-rows, and it must
            ' stay equal to cCol below, or row heights and sub-rows drift off their records.
            gcol = 1
            ' The ten amendment columns follow FabricCol as factory/buyer pairs. With both flags
            ' set they run from 25 to 34; with only this flag they run from 22 to 31.
            If CBool(tmpArr(11)) Then
                gcol = 2
                Amed1FPriceCol = Cnfgroup + 1
                Amed1BPriceCol = Amed1FPriceCol + 1
                Amed2FPriceCol = Amed1BPriceCol + 1
                Amed2BPriceCol = Amed2FPriceCol + 1
                Amed3FPriceCol = Amed2BPriceCol + 1
                Amed3BPriceCol = Amed3FPriceCol + 1
                Amed4FPriceCol = Amed3BPriceCol + 1
                Amed4BPriceCol = Amed4FPriceCol + 1
                Amed5FPriceCol = Amed4BPriceCol + 1
                Amed5BPriceCol = Amed5FPriceCol + 1
                Cnfgroup = Amed5BPriceCol
            End If
            ' MaxCols is the last computed column: 34 with both flags, 24 with group mode only, 31
            ' with amendments only, and 21 with neither.
            .MaxCols = Cnfgroup
            ' Clearing the rows drops any earlier report, so each call rebuilds the grid from the
            ' start.
            .MaxRows = 0
            Dim tRow As Integer
            tRow = 0

            ' Row 0 is the grid's heading row, so the amendment titles go there. MaxRows is raised
            ' to 1 because the next row becomes a second heading line for the factory/buyer
            ' labels.
            If CBool(tmpArr(11)) Then
                With grdDetails
                    .MaxRows = .MaxRows + 1
                    .Row = tRow
                    ' AddCellSpan with two columns and one row merges each amendment's factory and
                    ' buyer heading cells, so "Amend-1" sits over both of its price columns (25
                    ' and 26 when both flags are set).
                    .Col = Amed1FPriceCol : .AddCellSpan(Amed1FPriceCol, 0, 2, 1) : .FontBold = True : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter : .Text = "Amend-1"
                    .Col = Amed2FPriceCol : .AddCellSpan(Amed2FPriceCol, 0, 2, 1) : .FontBold = True : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter : .Text = "Amend-2"
                    .Col = Amed3FPriceCol : .AddCellSpan(Amed3FPriceCol, 0, 2, 1) : .FontBold = True : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter : .Text = "Amend-3"
                    .Col = Amed4FPriceCol : .AddCellSpan(Amed4FPriceCol, 0, 2, 1) : .FontBold = True : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter : .Text = "Amend-4"
                    .Col = Amed5FPriceCol : .AddCellSpan(Amed5FPriceCol, 0, 2, 1) : .FontBold = True : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter : .Text = "Amend-5"
                End With
                ' tRow moves to 1, so the sub-labels and the first data record land one row lower.
                tRow += 1
            End If
            With grdDetails
                .Row = tRow
                ' Freezing six columns keeps cost number through style number in view while the
                ' wide group and amendment columns scroll.
                If CBool(tmpArr(10)) Then .ColsFrozen = 6
                ' Both branches select row 0, because tRow is 1 only when the amendment heading
                ' row exists. The main headings therefore always share the heading row with the
                ' amendment titles.
                If CBool(tmpArr(11)) Then
                    .Row = tRow - 1
                Else
                    .Row = tRow
                End If
                ' When at least one record is filled, the loop overwrites the widths of columns 1,
                ' 6, 7 and 8 on every data row (7, 12, 12 and 12).
                .Col = 1 : .Text = "Cost No" : .ColWidth(1) = 4
                .Col = 2 : .Text = "Cost Date" : .ColWidth(2) = 8
                .Col = 3 : .Text = "Style Pict"
                .Col = 4 : .Text = "Buyer" : .ColWidth(4) = 10
                .Col = 6 : .Text = "Style No" : .ColWidth(6) = 10
                .Col = 7 : .Text = "Fabric" : .ColWidth(7) = 25
                .Col = 8 : .Text = "Garment" : .ColWidth(8) = 15
                .Col = 5 : .Text = "Division"
                .Col = 9 : .Text = "CostSize"
                .Col = 10 : .Text = "Currency"
                .Col = GSPCol : .Text = "WithGSP"
                .Col = ACol : .Text = "Approved"
                .Col = BCol : .Text = "Approved By"
                .Col = AppDtCol : .Text = "Approved Date"
                .Col = cnfstsCol : .Text = "Confirm Status"
                ' The target price is written for each record, but its column has zero width, so
                ' the value is kept in the grid without being seen.
                .Col = 11 : .Text = "Target Price" : .ColWidth(11) = 0
                ' FabricCol gets a heading only in group mode, where it holds each group's name.
                ' The three breakdown price columns have zero width, so their values are held but
                ' not shown.
                If CBool(tmpArr(10)) Then
                    .Col = FabricCol : .Text = "Fabric" : .ColWidth(FabricCol) = 15
                    .Col = FPCol : .Text = "Fabric Price" : .ColWidth(FPCol) = 0
                    .Col = FTGCol : .Text = "Trim Price" : .ColWidth(FTGCol) = 0
                    .Col = PGCol : .Text = "Process Price" : .ColWidth(PGCol) = 0
                End If
                .Col = FGCol : .Text = "Factory Price"
                .Col = BGCol : .Text = "Buyer Price"
                .Col = PrftPCol : .Text = "Profit %"
                .Col = PrftPPCol : .Text = "Profit/Per Pcs"
                ' When buyer prices are off, the column is kept but hidden at zero width, and the
                ' loop never writes to it. The profit columns are still computed from the buyer
                ' prices in the data.
                If CBool(tmpArr(9)) = False Then
                    .Col = BGCol : .ColWidth(BGCol) = 0
                End If
                ' Row 1 is a data row used as a second heading line. It labels each column of
                ' every amendment pair under its spanned title.
                If CBool(tmpArr(11)) Then
                    .Row = tRow
                    .Col = Amed1FPriceCol : .Text = "Factory Price"
                    .Col = Amed1BPriceCol : .Text = "Buyer Price"
                    .Col = Amed2FPriceCol : .Text = "Factory Price"
                    .Col = Amed2BPriceCol : .Text = "Buyer Price"
                    .Col = Amed3FPriceCol : .Text = "Factory Price"
                    .Col = Amed3BPriceCol : .Text = "Buyer Price"
                    .Col = Amed4FPriceCol : .Text = "Factory Price"
                    .Col = Amed4BPriceCol : .Text = "Buyer Price"
                    .Col = Amed5FPriceCol : .Text = "Factory Price"
                    .Col = Amed5BPriceCol : .Text = "Buyer Price"
                End If
            End With
            ' The first data row is 1 without amendment headings and 2 with them. It equals gcol
            ' in both cases.
            cCol = tRow + 1
            Dim i As Integer
            Dim b() As Byte
            Dim mstream As MemoryStream
            Dim Img As System.Drawing.Image

            ' Any failure in the fill, such as a missing column name or a value that will not
            ' convert, jumps to the Catch. Rows already written stay in place.
            Try
                For i = 0 To DS.Tables(0).Rows.Count - 1

                    With grdDetails

                        ' One row is added for each record before it is written. Group sub-rows
                        ' add their own rows further down.
                        .MaxRows = .MaxRows + 1

                        ' Record i's main row is its index past the first data row, plus all
                        ' sub-rows that earlier records added. For example, with cCol 1 and two
                        ' earlier sub-rows, record 3 lands on row 6.
                        .Row = cCol + i + AddRowCount
                        ' The cell shows CostNo but stores CostActNo in its tag, so the displayed
                        ' number and the stored key stay separate within the same cell.
                        .Col = 1 : .Text = DS.Tables(0).Rows(i)("CostNo") : .CellTag = DS.Tables(0).Rows(i)("CostActNo") : .FontUnderline = True
                        .ForeColor = System.Drawing.Color.Red : .FontBold = True : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                        .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter : .ColWidth(1) = 7 : .TextTip = FPSpread.TextTipConstants.TextTipFixed
                        ' The note text asks the user to double-click the cost number, and
                        ' TextTipFixed shows it as a fixed tip.
                        .CellNote = " Double Click Cost No:" + Trim(DS.Tables(0).Rows(i)("CostNo")) + " To View Costing Report "
                        .Col = 2 : .Text = DS.Tables(0).Rows(i)("CostDt") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                        .Col = 4 : .Text = DS.Tables(0).Rows(i)("Buyer") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                        .Col = 6 : .Text = DS.Tables(0).Rows(i)("Style") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .ColWidth(6) = 12
                        ' Column 3 becomes a picture cell that stretches and centres the image
                        ' while keeping its proportions.
                        .Col = 3 : .CellType = FPSpread.CellTypeConstants.CellTypePicture : .TypePictStretch = True : .TypePictCenter = True : .TypePictMaintainScale = True
                        ' This is the default height for a record row. It is raised to 40 below
                        ' only when usable image bytes are found.
                        .RowHeight(gcol + i + AddRowCount) = 20
                        ' DoEvents lets the form repaint and respond while a long report fills,
                        ' since the loop runs on the UI thread.
                        Application.DoEvents()
                        ' ImageData is read only for rows flagged with Image = 1. A null value in
                        ' either field fails its conversion and ends the fill through the outer
                        ' Catch.
                        If DS.Tables(0).Rows(i)("Image") = 1 Then

                            b = DirectCast(DS.Tables(0).Rows(i)("ImageData"), Byte())
                            ' Arrays of zero or one byte are treated as no image, leaving the row
                            ' at height 20 and the picture cell empty.
                            If b.Length > 1 Then
                                .RowHeight(gcol + i + AddRowCount) = 40
                                ' The stream is not closed here, because Image.FromStream needs
                                ' its stream to stay open for as long as the image is used.
                                mstream = New System.IO.MemoryStream(b)

                                ' Bytes that do not form a valid image are ignored. The record
                                ' still shows, with an empty picture cell, instead of stopping the
                                ' report.
                                Try
                                    Img = DirectCast(System.Drawing.Image.FromStream(mstream), System.Drawing.Image)
                                    .TypePictPicture = CType(Img, System.Drawing.Image)
                                Catch ex As Exception

                                End Try
                            End If
                        End If
                        Application.DoEvents()
                        ' These values go to the record's main row, since .Row is still the one
                        ' set at the start of this record.
                        .Col = 7 : .Text = DS.Tables(0).Rows(i)("Fabric") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .ColWidth(7) = 12
                        .Col = 8 : .Text = DS.Tables(0).Rows(i)("Garment") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .ColWidth(8) = 12
                        .Col = 5 : .Text = DS.Tables(0).Rows(i)("Division") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                        .Col = 9 : .Text = DS.Tables(0).Rows(i)("CostSize") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                        .Col = 10 : .Text = DS.Tables(0).Rows(i)("Curr") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter

                        .Col = GSPCol : .Text = DS.Tables(0).Rows(i)("WithGSP") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter

                        .Col = ACol : .Text = DS.Tables(0).Rows(i)("Approved") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
                        .Col = BCol : .Text = DS.Tables(0).Rows(i)("ApprovedBy") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                        .Col = AppDtCol : .Text = DS.Tables(0).Rows(i)("AppDt") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                        .Col = cnfstsCol 'Confirm Status
                        ' Confirm status maps "y" to Yes and "n" to No, ignoring case. Any other
                        ' value, including an empty string, shows as Pipeline.
                        If LCase(DS.Tables(0).Rows(i)("ConfirmStatus")) = "y" Then
                            .Text = "Yes"
                        ElseIf LCase(DS.Tables(0).Rows(i)("ConfirmStatus")) = "n" Then
                            .Text = "No"
                        Else
                            .Text = "Pipeline"
                        End If
                        .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                        .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter

                        .Col = 11 : .Text = DS.Tables(0).Rows(i)("TargetPrice_Buyer") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                        ' RowVisi is True while the record's main row still has free group
                        ' columns. Once a group has been written there it turns False, and each
                        ' further group then opens a new row below.
                        Dim RowVisi As Boolean
                        RowVisi = True
                        ' Group mode writes one row per costing group. The confirmed group goes
                        ' first, on the main row, and each other group 1 to 4 with a positive
                        ' fabric total gets its own row.
                        If CBool(tmpArr(10)) Then

                            ' A positive CNFGroup names the confirmed group. When it is 0, this
                            ' block is skipped and the first qualifying group below takes the main
                            ' row instead.
                            If DS.Tables(0).Rows(i)("CNFGroup") > 0 Then

                                If RowVisi = False Then
                                    AddRowCount += 1
                                    .Row = gcol + i + AddRowCount
                                    grdDetails.MaxRows = grdDetails.MaxRows + 1
                                    .RowHeight(.Row) = 20
                                End If

                                ' Column names are built from the group number, so CNFGroup 2
                                ' reads Group2, Group2_FNTotal, TG2 and PG2. The confirmed group
                                ' is set in bold so it stands out from the other group rows.
                                .Col = FabricCol : .Text = DS.Tables(0).Rows(i)("Group" & DS.Tables(0).Rows(i)("CNFGroup")) : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignLeft : .FontBold = True
                                .Col = FPCol : .Text = DS.Tables(0).Rows(i)("Group" & DS.Tables(0).Rows(i)("CNFGroup") & "_FNTotal") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight : .FontBold = True
                                .Col = FTGCol : .Text = DS.Tables(0).Rows(i)("TG" & DS.Tables(0).Rows(i)("CNFGroup")) : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight : .FontBold = True
                                .Col = PGCol : .Text = DS.Tables(0).Rows(i)("PG" & DS.Tables(0).Rows(i)("CNFGroup")) : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight : .FontBold = True
                                ' For the confirmed group, factory and buyer prices come from the
                                ' record's arrived prices, not from the FG/BG fields used for the
                                ' other groups.
                                .Col = FGCol : .Text = DS.Tables(0).Rows(i)("ArrivedPrice_Factory") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight : .FontBold = True
                                If CBool(tmpArr(9)) Then
                                    .Col = BGCol : .Text = DS.Tables(0).Rows(i)("ArrivedPrice_Buyer") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                End If

                                .Col = PrftPCol
                                ' Val turns non-numeric text into 0, so a zero, negative or
                                ' non-numeric buyer price shows a profit of 0 instead of dividing
                                ' by it. Example: buyer 10 and factory 8 give (10 - 8) / 10 * 100
                                ' = 20.
                                If Val(DS.Tables(0).Rows(i)("ArrivedPrice_Buyer")) > 0 Then
                                    .Text = Math.Round(((DS.Tables(0).Rows(i)("ArrivedPrice_Buyer") - DS.Tables(0).Rows(i)("ArrivedPrice_Factory")) / DS.Tables(0).Rows(i)("ArrivedPrice_Buyer")) * 100, 2) 'PROFIT %
                                Else
                                    .Text = 0
                                End If
                                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                                ' Profit per piece is the buyer price minus the factory price,
                                ' rounded to two places (10 - 8 = 2). It is 0 when the buyer price
                                ' is not positive.
                                .Col = PrftPPCol 'PROFIT PER PC
                                If Val(DS.Tables(0).Rows(i)("ArrivedPrice_Buyer")) > 0 Then
                                    .Text = Math.Round(DS.Tables(0).Rows(i)("ArrivedPrice_Buyer") - DS.Tables(0).Rows(i)("ArrivedPrice_Factory"), 2)
                                Else
                                    .Text = 0
                                End If
                                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                                ' The confirmed group's amendment cells read the fields ending in
                                ' 1.
                                If CBool(tmpArr(11)) Then
                                    'Amend
                                    .Col = Amed1FPriceCol : .Text = DS.Tables(0).Rows(i)("Amend1FPrice1") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed1BPriceCol : .Text = DS.Tables(0).Rows(i)("Amend1BPrice1") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed2FPriceCol : .Text = DS.Tables(0).Rows(i)("Amend2FPrice1") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed2BPriceCol : .Text = DS.Tables(0).Rows(i)("Amend2BPrice1") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed3FPriceCol : .Text = DS.Tables(0).Rows(i)("Amend3FPrice1") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed3BPriceCol : .Text = DS.Tables(0).Rows(i)("Amend3BPrice1") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed4FPriceCol : .Text = DS.Tables(0).Rows(i)("Amend4FPrice1") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed4BPriceCol : .Text = DS.Tables(0).Rows(i)("Amend4BPrice1") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                                End If
                                ' Marks the main row as used, so the next qualifying group opens a
                                ' new row.
                                RowVisi = False

                            End If


                            ' Group 1 gets its own row only if it is not the confirmed group
                            ' already shown and its fabric total is positive. And evaluates both
                            ' sides, so Group1_FNTotal must exist even when CNFGroup is 1.
                            If Val(DS.Tables(0).Rows(i)("CNFGroup")) <> 1 And Val(DS.Tables(0).Rows(i)("Group1_FNTotal")) > 0 Then

                                ' A new row is needed when the main row is taken. AddRowCount
                                ' grows by one and the row becomes gcol + i + AddRowCount: record
                                ' 0 with gcol 1 and CNFGroup 2 puts group 1 on row 2. The higher
                                ' count also pushes every later record down.
                                If RowVisi = False Then
                                    AddRowCount += 1
                                    .Row = gcol + i + AddRowCount
                                    grdDetails.MaxRows = grdDetails.MaxRows + 1
                                    .RowHeight(.Row) = 20
                                End If

                                ' Sub-rows repeat no record details. They carry only the group
                                ' name and its prices, lined up under the main row's columns.
                                .Col = FabricCol : .Text = DS.Tables(0).Rows(i)("Group1") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignLeft
                                .Col = FPCol : .Text = DS.Tables(0).Rows(i)("Group1_FNTotal") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                .Col = FTGCol : .Text = DS.Tables(0).Rows(i)("TG1") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                .Col = PGCol : .Text = DS.Tables(0).Rows(i)("PG1") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                .Col = FGCol : .Text = DS.Tables(0).Rows(i)("FG1") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                If CBool(tmpArr(9)) Then
                                    .Col = BGCol : .Text = DS.Tables(0).Rows(i)("BG1") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                End If

                                ' Same profit rule as the main row, but using group 1's own prices
                                ' BG1 and FG1.
                                .Col = PrftPCol
                                If Val(DS.Tables(0).Rows(i)("BG1")) > 0 Then
                                    .Text = Math.Round(((DS.Tables(0).Rows(i)("BG1") - DS.Tables(0).Rows(i)("FG1")) / DS.Tables(0).Rows(i)("BG1")) * 100, 2)
                                Else
                                    .Text = 0
                                End If
                                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                                .Col = PrftPPCol
                                If Val(DS.Tables(0).Rows(i)("BG1")) > 0 Then
                                    .Text = Math.Round(DS.Tables(0).Rows(i)("BG1") - DS.Tables(0).Rows(i)("FG1"), 2)
                                Else
                                    .Text = 0
                                End If
                                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                ' A group's amendment fields carry a suffix one higher than the
                                ' group number (group 1 reads the Price2 fields, group 2 the
                                ' Price3 fields), while the confirmed-group row reads suffix 1.
                                If CBool(tmpArr(11)) Then
                                    'Amend
                                    .Col = Amed1FPriceCol : .Text = DS.Tables(0).Rows(i)("Amend1FPrice2") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed1BPriceCol : .Text = DS.Tables(0).Rows(i)("Amend1BPrice2") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed2FPriceCol : .Text = DS.Tables(0).Rows(i)("Amend2FPrice2") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed2BPriceCol : .Text = DS.Tables(0).Rows(i)("Amend2BPrice2") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed3FPriceCol : .Text = DS.Tables(0).Rows(i)("Amend3FPrice2") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed3BPriceCol : .Text = DS.Tables(0).Rows(i)("Amend3BPrice2") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed4FPriceCol : .Text = DS.Tables(0).Rows(i)("Amend4FPrice2") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed4BPriceCol : .Text = DS.Tables(0).Rows(i)("Amend4BPrice2") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                                End If
                                RowVisi = False

                            End If

                            ' Group 2 follows the same pattern. It is skipped when it is the
                            ' confirmed group or its fabric total is not positive; otherwise it
                            ' goes on the main row if that is free, or on a new row.
                            If Val(DS.Tables(0).Rows(i)("CNFGroup")) <> 2 And Val(DS.Tables(0).Rows(i)("Group2_FNTotal")) > 0 Then
                                If RowVisi = False Then
                                    AddRowCount += 1
                                    .Row = gcol + i + AddRowCount
                                    grdDetails.MaxRows = grdDetails.MaxRows + 1
                                    .RowHeight(.Row) = 20
                                End If
                                .Col = FabricCol : .Text = DS.Tables(0).Rows(i)("Group2") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignLeft
                                .Col = FPCol : .Text = DS.Tables(0).Rows(i)("Group2_FNTotal") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                .Col = FTGCol : .Text = DS.Tables(0).Rows(i)("TG2") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                .Col = PGCol : .Text = DS.Tables(0).Rows(i)("PG2") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                .Col = FGCol : .Text = DS.Tables(0).Rows(i)("FG2") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                If CBool(tmpArr(9)) Then
                                    .Col = BGCol : .Text = DS.Tables(0).Rows(i)("BG2") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                End If

                                .Col = PrftPCol
                                If Val(DS.Tables(0).Rows(i)("BG2")) > 0 Then
                                    .Text = Math.Round(((DS.Tables(0).Rows(i)("BG2") - DS.Tables(0).Rows(i)("FG2")) / DS.Tables(0).Rows(i)("BG2")) * 100, 2)
                                Else
                                    .Text = 0
                                End If
                                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                                .Col = PrftPPCol
                                If Val(DS.Tables(0).Rows(i)("BG2")) > 0 Then
                                    .Text = Math.Round(DS.Tables(0).Rows(i)("BG2") - DS.Tables(0).Rows(i)("FG2"), 2)
                                Else
                                    .Text = 0
                                End If
                                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                                If CBool(tmpArr(11)) Then
                                    'Amend
                                    .Col = Amed1FPriceCol : .Text = DS.Tables(0).Rows(i)("Amend1FPrice3") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed1BPriceCol : .Text = DS.Tables(0).Rows(i)("Amend1BPrice3") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed2FPriceCol : .Text = DS.Tables(0).Rows(i)("Amend2FPrice3") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed2BPriceCol : .Text = DS.Tables(0).Rows(i)("Amend2BPrice3") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed3FPriceCol : .Text = DS.Tables(0).Rows(i)("Amend3FPrice3") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed3BPriceCol : .Text = DS.Tables(0).Rows(i)("Amend3BPrice3") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed4FPriceCol : .Text = DS.Tables(0).Rows(i)("Amend4FPrice3") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed4BPriceCol : .Text = DS.Tables(0).Rows(i)("Amend4BPrice3") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                                End If
                                RowVisi = False

                            End If
                            ' Group 3 reads Group3, FG3, BG3 and amendment suffix 4. Example: with
                            ' CNFGroup 2 and positive totals only for groups 1 and 4, group 2
                            ' takes the main row, group 1 the next row, group 3 is skipped, and
                            ' group 4 the row after, so AddRowCount rises by 2.
                            If Val(DS.Tables(0).Rows(i)("CNFGroup")) <> 3 And Val(DS.Tables(0).Rows(i)("Group3_FNTotal")) > 0 Then
                                If RowVisi = False Then
                                    AddRowCount += 1
                                    .Row = gcol + i + AddRowCount
                                    grdDetails.MaxRows = grdDetails.MaxRows + 1
                                    .RowHeight(.Row) = 20
                                End If
                                .Col = FabricCol : .Text = DS.Tables(0).Rows(i)("Group3") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignLeft
                                .Col = FPCol : .Text = DS.Tables(0).Rows(i)("Group3_FNTotal") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                .Col = FTGCol : .Text = DS.Tables(0).Rows(i)("TG3") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                .Col = PGCol : .Text = DS.Tables(0).Rows(i)("PG3") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                .Col = FGCol : .Text = DS.Tables(0).Rows(i)("FG3") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                If CBool(tmpArr(9)) Then
                                    .Col = BGCol : .Text = DS.Tables(0).Rows(i)("BG3") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                End If

                                .Col = PrftPCol
                                If Val(DS.Tables(0).Rows(i)("BG3")) > 0 Then
                                    .Text = Math.Round(((DS.Tables(0).Rows(i)("BG3") - DS.Tables(0).Rows(i)("FG3")) / DS.Tables(0).Rows(i)("BG3")) * 100, 2)
                                Else
                                    .Text = 0
                                End If
                                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                .Col = PrftPPCol
                                If Val(DS.Tables(0).Rows(i)("BG3")) > 0 Then
                                    .Text = Math.Round(DS.Tables(0).Rows(i)("BG3") - DS.Tables(0).Rows(i)("FG3"), 2)
                                Else
                                    .Text = 0
                                End If
                                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                If CBool(tmpArr(11)) Then
                                    'Amend
                                    .Col = Amed1FPriceCol : .Text = DS.Tables(0).Rows(i)("Amend1FPrice4") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed1BPriceCol : .Text = DS.Tables(0).Rows(i)("Amend1BPrice4") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed2FPriceCol : .Text = DS.Tables(0).Rows(i)("Amend2FPrice4") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed2BPriceCol : .Text = DS.Tables(0).Rows(i)("Amend2BPrice4") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed3FPriceCol : .Text = DS.Tables(0).Rows(i)("Amend3FPrice4") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed3BPriceCol : .Text = DS.Tables(0).Rows(i)("Amend3BPrice4") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed4FPriceCol : .Text = DS.Tables(0).Rows(i)("Amend4FPrice4") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed4BPriceCol : .Text = DS.Tables(0).Rows(i)("Amend4BPrice4") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                                End If
                                RowVisi = False

                            End If


                            ' Group 4 is the last group checked. With CNFGroup between 0 and 4, a
                            ' record uses at most four rows, since the confirmed group is not
                            ' repeated and, when there is none, the first group takes the main
                            ' row.
                            If Val(DS.Tables(0).Rows(i)("CNFGroup")) <> 4 And Val(DS.Tables(0).Rows(i)("Group4_FNTotal")) > 0 Then
                                If RowVisi = False Then
                                    AddRowCount += 1
                                    .Row = gcol + i + AddRowCount
                                    grdDetails.MaxRows = grdDetails.MaxRows + 1
                                    .RowHeight(.Row) = 20
                                End If
                                .Col = FabricCol : .Text = DS.Tables(0).Rows(i)("Group4") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignLeft
                                .Col = FPCol : .Text = DS.Tables(0).Rows(i)("Group4_FNTotal") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                .Col = FTGCol : .Text = DS.Tables(0).Rows(i)("TG4") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                .Col = PGCol : .Text = DS.Tables(0).Rows(i)("PG4") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                .Col = FGCol : .Text = DS.Tables(0).Rows(i)("FG4") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                If CBool(tmpArr(9)) Then
                                    .Col = BGCol : .Text = DS.Tables(0).Rows(i)("BG4") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                End If

                                .Col = PrftPCol
                                If Val(DS.Tables(0).Rows(i)("BG4")) > 0 Then
                                    .Text = Math.Round(((DS.Tables(0).Rows(i)("BG4") - DS.Tables(0).Rows(i)("FG4")) / DS.Tables(0).Rows(i)("BG4")) * 100, 2)
                                Else
                                    .Text = 0
                                End If
                                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                .Col = PrftPPCol
                                If Val(DS.Tables(0).Rows(i)("BG4")) > 0 Then
                                    .Text = Math.Round(DS.Tables(0).Rows(i)("BG4") - DS.Tables(0).Rows(i)("FG4"), 2)
                                Else
                                    .Text = 0
                                End If
                                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                If CBool(tmpArr(11)) Then
                                    'Amend
                                    .Col = Amed1FPriceCol : .Text = DS.Tables(0).Rows(i)("Amend1FPrice5") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed1BPriceCol : .Text = DS.Tables(0).Rows(i)("Amend1BPrice5") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed2FPriceCol : .Text = DS.Tables(0).Rows(i)("Amend2FPrice5") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed2BPriceCol : .Text = DS.Tables(0).Rows(i)("Amend2BPrice5") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed3FPriceCol : .Text = DS.Tables(0).Rows(i)("Amend3FPrice5") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed3BPriceCol : .Text = DS.Tables(0).Rows(i)("Amend3BPrice5") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed4FPriceCol : .Text = DS.Tables(0).Rows(i)("Amend4FPrice5") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                                    .Col = Amed4BPriceCol : .Text = DS.Tables(0).Rows(i)("Amend4BPrice5") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                                End If
                                RowVisi = False

                            End If
                        Else

                            ' Without group mode each record is a single row, and factory and
                            ' buyer prices come straight from the arrived-price fields.
                            .Col = FGCol : .Text = DS.Tables(0).Rows(i)("ArrivedPrice_Factory") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                            If CBool(tmpArr(9)) Then
                                .Col = BGCol : .Text = DS.Tables(0).Rows(i)("ArrivedPrice_Buyer") : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                            End If

                            ' Same profit percentage rule as in group mode: buyer 12.5 and factory
                            ' 10 give (12.5 - 10) / 12.5 * 100 = 20.
                            .Col = PrftPCol
                            If Val(DS.Tables(0).Rows(i)("ArrivedPrice_Buyer")) > 0 Then
                                .Text = Math.Round(((DS.Tables(0).Rows(i)("ArrivedPrice_Buyer") - DS.Tables(0).Rows(i)("ArrivedPrice_Factory")) / DS.Tables(0).Rows(i)("ArrivedPrice_Buyer")) * 100, 2) 'PROFIT %
                            Else
                                .Text = 0
                            End If
                            .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                            .Col = PrftPPCol 'PROFIT PER PC
                            If Val(DS.Tables(0).Rows(i)("ArrivedPrice_Buyer")) > 0 Then
                                .Text = Math.Round(DS.Tables(0).Rows(i)("ArrivedPrice_Buyer") - DS.Tables(0).Rows(i)("ArrivedPrice_Factory"), 2)
                            Else
                                .Text = 0
                            End If
                            .CellType = FPSpread.CellTypeConstants.CellTypeStaticText : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                            ' Outside group mode all five amendment pairs come from the Cnf
                            ' fields, and these cells keep the grid's default cell type and
                            ' alignment.
                            If CBool(tmpArr(11)) Then
                                .Col = Amed1FPriceCol : .Text = DS.Tables(0).Rows(i)("Amend1FPriceCnf")
                                .Col = Amed1BPriceCol : .Text = DS.Tables(0).Rows(i)("Amend1BPriceCnf")
                                .Col = Amed2FPriceCol : .Text = DS.Tables(0).Rows(i)("Amend2FPriceCnf")
                                .Col = Amed2BPriceCol : .Text = DS.Tables(0).Rows(i)("Amend2BPriceCnf")
                                .Col = Amed3FPriceCol : .Text = DS.Tables(0).Rows(i)("Amend3FPriceCnf")
                                .Col = Amed3BPriceCol : .Text = DS.Tables(0).Rows(i)("Amend3BPriceCnf")
                                .Col = Amed4FPriceCol : .Text = DS.Tables(0).Rows(i)("Amend4FPriceCnf")
                                .Col = Amed4BPriceCol : .Text = DS.Tables(0).Rows(i)("Amend4BPriceCnf")
                                .Col = Amed5FPriceCol : .Text = DS.Tables(0).Rows(i)("Amend5FPriceCnf")
                                .Col = Amed5BPriceCol : .Text = DS.Tables(0).Rows(i)("Amend5BPriceCnf")
                            End If
                        End If

                        ' Scrolling to the row just written, with the DoEvents that follows, lets
                        ' the user watch the report grow. TopRow is the grid's first visible row.
                        .TopRow = .Row
                        Application.DoEvents()

                    End With
                Next
                ' After the last record the view returns to the top of the report.
                .TopRow = 1

            Catch ex As Exception
                ' The message takes the form's caption as its title. The loop does not resume, so
                ' the grid shows only the records written before the error.
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try

        End With
    End Sub

End Class
