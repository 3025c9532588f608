' Fills the GrdDetails spread grid with one costing record per DataSet row, and extra rows for
' some records. Three strHeader flags shape the grid. Index 9 shows the buyer price. Index 10 adds
' the style-picture handling, frozen columns, and the fabric-group breakdown with its hidden price
' columns. Index 11 adds ten amendment price columns under a second header line. Column positions
' are computed first, then headers are written, then data rows are written. A running ExtraRows
' count keeps each record's row index and the grid's MaxRows in step. The form-level DS field is
' left referencing the caller's DataSet.
Imports System.IO
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing
Imports System.Web.HttpServerUtility
Partial Public Class frmCostingStatus
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


#Region "Function/Sub"
    ''' <summary>
    ''' Builds the whole grid from NewDS.Tables(0) in one pass. It expects these columns in that
    ''' table: CostNo, CostActNo, CostDt, Buyer, Style, Image, ImageData, Fabric, Garment, Division,
    ''' CostSize, Curr, WithGSP, Approved, ApprovedBy, AppDt, ConfirmStatus, TargetPrice_Buyer and
    ''' ArrivedPrice_Factory. When the flags are on it also needs ArrivedPrice_Buyer, the
    ''' Group/TG/PG/FG/BG columns and the amendment price columns. Any missing column or failed
    ''' conversion ends the fill through the Catch at the bottom, and the rows already written stay
    ''' in the grid.
    ''' </summary>
    Public Sub CostingStatusReport(ByVal NewDS As DataSet)
        ' These eleven leading columns have fixed positions. Every column after them is numbered
        ' at run time, because the flags at strHeader(10) and strHeader(11) decide which optional
        ' blocks exist.
        Const OrderCol As Integer = 1
        Const CostDtCol As Integer = 2
        Const StyleImgCol As Integer = 3
        Const BuyerCol As Integer = 4
        Const DivCol As Integer = 5
        Const StyleNoCol As Integer = 6
        Const FabricCol As Integer = 7
        Const GarmentCol As Integer = 8
        Const costsizeCol As Integer = 9
        Const CurrCol As Integer = 10
        Const TargetCol As Integer = 11
        ' DS ends up referencing NewDS, so later handlers on this form that read DS see the same
        ' DataSet shown in the grid.
        DS = New DataSet
        DS = NewDS
        Dim II As Integer
        Dim I As Integer
        Dim RowOffSet As Integer
        Dim FrcRealization As Integer
        Dim FirstRowOffset As Integer = 0
        Dim ExtraRows As Integer = 0
        Dim HeaderRows As Integer
        Dim MaxCols As Integer
        ' These optional column numbers stay 0 when their block is not created. Fabric, trim and
        ' process stay 0 unless strHeader(10) is set, and the amendment numbers stay 0 unless
        ' strHeader(11) is set.
        Dim FabPriceCol, TrimPriceCol, ProcPriceCol As Integer
        Dim FPriceCol, BPriceCol, ProfitPCol, ProfitPicesCol, WithGSPCol As Integer
        Dim ApprovedCol, ApprovedByCol, AppDtCol, ApprovedStatusCol, CnfFabricCol As Integer
        Dim Amend1FPriceCol, Amend1BPriceCol, Amend2FPriceCol, Amend2BPriceCol, Amend3FPriceCol As Integer
        Dim Amend3BPriceCol, Amend4FPriceCol, Amend4BPriceCol, Amend5FPriceCol, Amend5BPriceCol As Integer
        ' The same flag, strHeader(10), is read again below to decide whether the fabric, trim and
        ' process columns exist and whether rows are broken down by fabric group.
        Dim HasImage As Boolean = strHeader(10)
        'if user wants image
        If HasImage = True Then
            FirstRowOffset = 0
            RowOffSet = 1
            FrcRealization = 0
        Else
            FirstRowOffset = 1
            RowOffSet = 2
            FrcRealization = 1
        End If
        'Grid Structure
        MaxCols = 11
        ' With strHeader(10) set, the three hidden breakdown columns are placed right after Target
        ' Price, at 12, 13 and 14. Every later column then moves right by three.
        If strHeader(10) = True Then
            FabPriceCol = MaxCols + 1
            TrimPriceCol = FabPriceCol + 1
            ProcPriceCol = TrimPriceCol + 1
            MaxCols = ProcPriceCol
        End If
        ' Worked layout with strHeader(10) on: Factory 15, Buyer 16, Profit % 17, Profit/Pieces
        ' 18, With GSP 19, Approved 20, Approved By 21, Approved Date 22, Confirm Status 23, group
        ' Fabric 24. With the flag off, the same run starts at 12 and ends with group Fabric at
        ' 21.
        FPriceCol = MaxCols + 1
        MaxCols = FPriceCol
        BPriceCol = FPriceCol + 1
        ProfitPCol = BPriceCol + 1
        ProfitPicesCol = ProfitPCol + 1
        WithGSPCol = ProfitPicesCol + 1
        ' These offsets are counted from ProfitPicesCol, so WithGSP (+1) and the five approval and
        ' fabric columns (+2 to +6) form one contiguous run. Inserting a column here means
        ' changing every later offset.
        ApprovedCol = ProfitPicesCol + 2
        ApprovedByCol = ProfitPicesCol + 3
        AppDtCol = ProfitPicesCol + 4
        ApprovedStatusCol = ProfitPicesCol + 5
        CnfFabricCol = ProfitPicesCol + 6
        MaxCols = CnfFabricCol
        ' HeaderRows is the number of grid rows above the first data row. It is 1 normally and 2
        ' when the amendment sub-header line is added. The loop uses it to locate data rows for
        ' RowHeight.
        HeaderRows = 1
        ' Ten amendment columns are appended as five Factory/Buyer pairs. For example, with
        ' strHeader(10) on, Amend-1 takes 25 and 26 and Amend-5 takes 33 and 34, giving MaxCols
        ' 34. With strHeader(10) off, they take 22 to 31.
        If strHeader(11) = True Then
            HeaderRows = 2
            Amend1FPriceCol = MaxCols + 1
            Amend1BPriceCol = Amend1FPriceCol + 1
            Amend2FPriceCol = Amend1BPriceCol + 1
            Amend2BPriceCol = Amend2FPriceCol + 1
            Amend3FPriceCol = Amend2BPriceCol + 1
            Amend3BPriceCol = Amend3FPriceCol + 1
            Amend4FPriceCol = Amend3BPriceCol + 1
            Amend4BPriceCol = Amend4FPriceCol + 1
            Amend5FPriceCol = Amend4BPriceCol + 1
            Amend5BPriceCol = Amend5FPriceCol + 1
            MaxCols = Amend5BPriceCol
        End If
        ' MaxRows is reset to 0, which clears any earlier result before this call rebuilds the
        ' grid. From here on, MaxRows is only increased one row at a time.
        GrdDetails.MaxCols = MaxCols
        GrdDetails.MaxRows = 0
        II = 0
        ' In amendment mode one row is added for the Factory/Buyer sub-headers. Row 0 then carries
        ' the Amend-1 to Amend-5 group titles.
        If strHeader(11) = True Then
            With GrdDetails
                GrdDetails.MaxRows = GrdDetails.MaxRows + 1
                .Row = II
                .Col = Amend1FPriceCol
                ' AddCellSpan(col, 0, 2, 1) merges two columns by one row on row 0. Each Amend-n
                ' title therefore sits centred over its Factory Price and Buyer Price pair.
                .AddCellSpan(Amend1FPriceCol, 0, 2, 1)
                .FontBold = True
                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                .Text = "Amend-1"
                .Col = Amend2FPriceCol
                .AddCellSpan(Amend2FPriceCol, 0, 2, 1)
                .FontBold = True
                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                .Text = "Amend-2"
                .Col = Amend3FPriceCol
                .AddCellSpan(Amend3FPriceCol, 0, 2, 1)
                .FontBold = True
                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                .Text = "Amend-3"
                .Col = Amend4FPriceCol
                .AddCellSpan(Amend4FPriceCol, 0, 2, 1)
                .FontBold = True
                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                .Text = "Amend-4"
                .Col = Amend5FPriceCol
                .AddCellSpan(Amend5FPriceCol, 0, 2, 1)
                .FontBold = True
                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                .Text = "Amend-5"
            End With
            ' II now points at the sub-header row (1) in amendment mode, and stays 0 otherwise.
            ' Both the header block and the data-row offset below depend on this value.
            II = II + 1
        End If
        With GrdDetails
            .Row = II
            ' Freezing six columns keeps Cost No through Style No visible while the wide price and
            ' amendment columns scroll horizontally.
            If strHeader(10) = True Then .ColsFrozen = 6
            ' The main captions always land on row 0. In amendment mode II is 1, so II - 1 points
            ' at the same row as the Amend-n titles. Only the Factory/Buyer sub-captions go on row
            ' 1.
            If strHeader(11) = True Then
                .Row = II - 1
            Else
                .Row = II
            End If
            .Col = OrderCol
            .Text = "Cost No"
            ' These header widths are provisional. The data loop resets the widths of Cost No,
            ' Style No, Fabric and Garment on every row, so those later values are the ones that
            ' show.
            .ColWidth(OrderCol) = 4

            .Col = CostDtCol
            .Text = "Cost Date"
            .ColWidth(CostDtCol) = 8

            .Col = StyleImgCol
            .Text = "Style Pict"
            .Col = BuyerCol
            .Text = "Buyer"
            .ColWidth(BuyerCol) = 10

            .Col = StyleNoCol
            .Text = "Style No"
            .ColWidth(StyleNoCol) = 10

            .Col = FabricCol
            .Text = "Fabric"
            .ColWidth(FabricCol) = 25

            .Col = GarmentCol
            .Text = "Garment"
            .ColWidth(GarmentCol) = 15

            .Col = DivCol
            .Text = "Division"

            .Col = costsizeCol
            .Text = "CostSize"

            .Col = CurrCol
            .Text = "Currency"

            .Col = WithGSPCol
            .Text = "With GSP"
            .ColWidth(WithGSPCol) = 5

            .Col = ApprovedCol
            .Text = "Approved"

            .Col = ApprovedByCol
            .Text = "Approved By"

            .Col = AppDtCol
            .Text = "Approved Date"

            .Col = ApprovedStatusCol
            .Text = "Confirm Status"
            .Col = TargetCol
            .Text = "Target Price"
            ' A width of 0 hides the column while keeping its cell values. Target Price is loaded
            ' for each record but is never visible.
            .ColWidth(TargetCol) = 0
            If strHeader(10) = True Then
                .Col = CnfFabricCol
                .Text = "Fabric"
                .ColWidth(CnfFabricCol) = 15

                .Col = FabPriceCol
                .Text = "Fabric Price"
                ' Fabric, Trim and Process prices are filled for each fabric-group row but kept at
                ' width 0, so they stay hidden.
                .ColWidth(FabPriceCol) = 0

                .Col = TrimPriceCol
                .Text = "Trim Price"
                .ColWidth(TrimPriceCol) = 0

                .Col = ProcPriceCol
                .Text = "Process Price"
                .ColWidth(ProcPriceCol) = 0
            End If
            .Col = FPriceCol
            .Text = "Factory Price"
            .ColWidth(FPriceCol) = 6

            .Col = BPriceCol
            .Text = "Buyer Price"
            .ColWidth(BPriceCol) = 6

            .Col = ProfitPCol
            .Text = "Profit %"
            .ColWidth(ProfitPCol) = 6

            .Col = ProfitPicesCol
            .Text = "Profit / Pieces"
            .ColWidth(ProfitPicesCol) = 5

            ' When strHeader(9) is off, Buyer Price is hidden by width. The data loop also skips
            ' writing it, but the profit columns are still computed from buyer prices.
            If strHeader(9) = False Then
                .Col = BPriceCol
                .ColWidth(BPriceCol) = 0
            End If

            ' The sub-captions go on row II (1). Because II > 0 is required here, this block only
            ' runs after the amendment title row has been added.
            If strHeader(11) = True Then
                .Row = II
                .Col = Amend1FPriceCol
                .Text = "Factory Price"
                .Col = Amend1BPriceCol
                .Text = "Buyer Price"
                .Col = Amend2FPriceCol
                .Text = "Factory Price"
                .Col = Amend2BPriceCol
                .Text = "Buyer Price"
                .Col = Amend3FPriceCol
                .Text = "Factory Price"
                .Col = Amend3BPriceCol
                .Text = "Buyer Price"
                .Col = Amend4FPriceCol
                .Text = "Factory Price"
                .Col = Amend4BPriceCol
                .Text = "Buyer Price"
                .Col = Amend5FPriceCol
                .Text = "Factory Price"
                .Col = Amend5BPriceCol
                .Text = "Buyer Price"
            End If
        End With

        ' The first data row comes directly under the headers. II + 1 always equals HeaderRows (1
        ' in plain mode, 2 in amendment mode), so the two formulas used below for the current row
        ' agree.
        RowOffSet = II + 1
        Try
            ' ExtraRows is declared outside the loop. Every extra fabric-group row added for an
            ' earlier record pushes all later records down by one.
            For I = 0 To DS.Tables(0).Rows.Count - 1
                With GrdDetails
                    ' MaxRows grows by one here and once for each extra group row. That keeps
                    ' MaxRows equal to the index of the last row written: (HeaderRows - 1) + I + 1
                    ' + ExtraRows.
                    .MaxRows = .MaxRows + 1
                    ' Example in amendment mode: the first record goes to row 2 + 0 + 0 = 2. If
                    ' that record added two group rows (3 and 4), the second record goes to row 2
                    ' + 1 + 2 = 5.
                    .Row = RowOffSet + I + ExtraRows
                    'Costing Details

                    .Col = OrderCol
                    .Text = DS.Tables(0).Rows(I).Item("CostNo")
                    ' CellTag holds CostActNo on the Cost No cell without displaying it. Any code
                    ' reading the cell can then get that number alongside the visible CostNo.
                    .CellTag = DS.Tables(0).Rows(I).Item("CostActNo")
                    .FontUnderline = True
                    .ForeColor = System.Drawing.Color.Red
                    .FontBold = True
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                    ' This per-row width (7) replaces the header width of 4 set above. It is
                    ' reapplied on every record with the same value.
                    .ColWidth(OrderCol) = 7

                    .TextTip = FPUSpreadADO.TextTipConstants.TextTipFixed
                    ' TextTipFixed shows this note as a fixed tip on the Cost No cell. The note
                    ' prompts the user to double-click the cost number.
                    .CellNote = " Double Click Cost No:" & Trim(DS.Tables(0).Rows(I).Item("CostNo")) & " To View Costing Report "

                    .Col = CostDtCol
                    .Text = DS.Tables(0).Rows(I).Item("CostDt")
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type

                    .Col = BuyerCol
                    .Text = DS.Tables(0).Rows(I).Item("Buyer") 'buyer code
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type

                    .Col = StyleNoCol
                    .Text = DS.Tables(0).Rows(I).Item("Style") 'Style code
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                    ' Style No, Fabric and Garment get width 12 here, which replaces the header
                    ' widths of 10, 25 and 15.
                    .ColWidth(StyleNoCol) = 12

                    .Col = StyleImgCol
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypePicture 'picture type
                    .TypePictStretch = True
                    .TypePictCenter = True
                    .TypePictMaintainScale = True
                    ' The picture row is given height 20 first. It is raised to 40 only when real
                    ' image bytes are present, so rows without a picture stay compact.
                    .RowHeight(HeaderRows + I + ExtraRows) = 20
                    ' DoEvents lets the form repaint and handle input between records, so a long
                    ' fill does not leave the window frozen.
                    Application.DoEvents()
                    ' The Image flag must equal 1 before ImageData is read. Any other value leaves
                    ' the picture cell empty.
                    If DS.Tables(0).Rows(I).Item("Image") = 1 Then
                        Dim byImg() As Byte = DS.Tables(0).Rows(I).Item("ImageData")
                        ' A byte array of length 0 or 1 is treated as no picture and does not
                        ' enlarge the row.
                        If byImg.Length > 1 Then
                            .RowHeight(HeaderRows + I + ExtraRows) = 40
                            Dim newMemoryStream As MemoryStream = New MemoryStream(byImg)
                            Try
                                ' Image.FromStream needs its stream to stay open for the life of
                                ' the Image, so the MemoryStream is left open while the picture is
                                ' assigned to the cell. If the bytes are not a readable image, the
                                ' empty Catch below leaves the cell blank and the loop continues.
                                Dim newImage As Image = Image.FromStream(newMemoryStream)
                                .TypePictPicture = newImage
                            Catch ex As Exception

                            End Try
                        End If
                    End If
                    Application.DoEvents()
                    .Col = FabricCol
                    .Text = DS.Tables(0).Rows(I).Item("Fabric") 'fabric code
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                    .ColWidth(FabricCol) = 12

                    .Col = GarmentCol
                    .Text = DS.Tables(0).Rows(I).Item("Garment") 'garment name
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                    .ColWidth(GarmentCol) = 12

                    .Col = DivCol
                    .Text = DS.Tables(0).Rows(I).Item("Division") 'division name
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type

                    .Col = costsizeCol
                    .Text = DS.Tables(0).Rows(I).Item("CostSize") 'cost size
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type

                    .Col = CurrCol
                    .Text = DS.Tables(0).Rows(I).Item("Curr") 'Currency
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter

                    .Col = WithGSPCol
                    .Text = DS.Tables(0).Rows(I).Item("WithGSP") 'GSP Info
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter

                    .Col = ApprovedCol
                    .Text = DS.Tables(0).Rows(I).Item("Approved") 'Approved status
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter

                    .Col = ApprovedByCol
                    .Text = DS.Tables(0).Rows(I).Item("ApprovedBy") 'Approved by
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type

                    .Col = AppDtCol
                    .Text = DS.Tables(0).Rows(I).Item("AppDt") 'Approved Date
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type


                    .Col = ApprovedStatusCol
                    ' The status is matched case-insensitively. "y" or "Y" gives Yes, "n" or "N"
                    ' gives No, and every other value, including an empty string, shows as
                    ' Pipeline.
                    Select Case LCase(DS.Tables(0).Rows(I).Item("ConfirmStatus"))
                        Case Is = "y"
                            .Text = "Yes" 'Confirm Status
                        Case Is = "n"
                            .Text = "No" 'Confirm Status
                        Case Else
                            .Text = "Pipeline" 'Confirm Status
                    End Select

                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter

                    .Col = TargetCol
                    ' Target Price is written to a column hidden at width 0, so the value is in
                    ' the grid without being shown.
                    .Text = DS.Tables(0).Rows(I).Item("TargetPrice_Buyer") 'Target price
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                    ' FirstTime is reset to True for each record. The first block that writes
                    ' below uses the record's own row, and each later block opens a new extra row
                    ' first.
                    Dim FirstTime As Boolean = True
                    ' In breakdown mode a record can span several rows: one for its confirmed
                    ' fabric group, then one for each other group 1 to 4 whose fabric total is
                    ' above zero. Without strHeader(10), the Else branch writes a single row.
                    If strHeader(10) = True Then
                        ' When CNFGroup is positive, that confirmed group fills the record's own
                        ' row in bold. Its price cells come from the Arrived prices, and its
                        ' fabric cells from the Group<n> columns. For example, CNFGroup 3 reads
                        ' Group3, Group3_FNTotal, TG3 and PG3.
                        If DS.Tables(0).Rows(I).Item("CNFGroup") > 0 Then
                            ' This check cannot pass here, because FirstTime is still True at this
                            ' point for every record. The confirmed group always uses the record's
                            ' main row.
                            If FirstTime = False Then
                                ExtraRows = ExtraRows + 1
                                .Row = HeaderRows + I + ExtraRows
                                GrdDetails.MaxRows = GrdDetails.MaxRows + 1
                                .RowHeight(.Row) = 20
                            End If
                            .Col = CnfFabricCol
                            ' The column name is built from the CNFGroup value, so only values
                            ' whose "Group<n>" column exists in the table will work. Others raise
                            ' an error, which goes to the Catch.
                            .Text = DS.Tables(0).Rows(I).Item("Group" & DS.Tables(0).Rows(I).Item("CNFGroup"))
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignLeft
                            .FontBold = True
                            .Col = FabPriceCol
                            .Text = DS.Tables(0).Rows(I).Item("Group" & DS.Tables(0).Rows(I).Item("CNFGroup") & "_FNTotal")
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            .FontBold = True
                            .Col = TrimPriceCol
                            .Text = DS.Tables(0).Rows(I).Item("TG" & DS.Tables(0).Rows(I).Item("CNFGroup")) 'amount
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            .FontBold = True
                            .Col = ProcPriceCol
                            .Text = DS.Tables(0).Rows(I).Item("PG" & DS.Tables(0).Rows(I).Item("CNFGroup")) 'amount
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            .FontBold = True

                            .Col = FPriceCol
                            .Text = DS.Tables(0).Rows(I).Item("ArrivedPrice_Factory") 'Factory Price
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            .FontBold = True
                            ' Buyer Price is written only when strHeader(9) shows the column. The
                            ' profit figures below still read ArrivedPrice_Buyer either way.
                            If strHeader(9) = True Then
                                .Col = BPriceCol
                                .Text = DS.Tables(0).Rows(I).Item("ArrivedPrice_Buyer") 'Buyer Price
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            End If
                            .Col = ProfitPCol
                            ' Profit % is the margin on the buyer price, rounded to 2 places.
                            ' Example: buyer 10, factory 8 gives (10 - 8) / 10 * 100 = 20. A buyer
                            ' price that is zero, negative or non-numeric (Val returns 0) shows 0
                            ' instead, which avoids dividing by zero.
                            If Val(DS.Tables(0).Rows(I).Item("ArrivedPrice_Buyer")) > 0 Then
                                .Text = Math.Round(((DS.Tables(0).Rows(I).Item("ArrivedPrice_Buyer") - DS.Tables(0).Rows(I).Item("ArrivedPrice_Factory")) / DS.Tables(0).Rows(I).Item("ArrivedPrice_Buyer")) * 100, 2)
                            Else : .Text = 0
                            End If
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            .Col = ProfitPicesCol
                            ' Profit per piece is buyer minus factory, rounded to 2 places.
                            ' Example: 10 - 8 = 2. It shows 0 under the same buyer-price test as
                            ' Profit %.
                            If Val(DS.Tables(0).Rows(I).Item("ArrivedPrice_Buyer")) > 0 Then
                                .Text = Math.Round(DS.Tables(0).Rows(I).Item("ArrivedPrice_Buyer") - DS.Tables(0).Rows(I).Item("ArrivedPrice_Factory"), 2)
                            Else : .Text = 0
                            End If
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            ' In group rows only the first four amendment pairs are filled. The
                            ' first digit of the source name marks the block (1 for the confirmed
                            ' row, 2 to 5 for groups 1 to 4), and the last digit picks the
                            ' amendment column.
                            If strHeader(11) = True Then
                                .Col = Amend1FPriceCol
                                .Text = DS.Tables(0).Rows(I).Item("Amend1FPrice1") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend1BPriceCol
                                .Text = DS.Tables(0).Rows(I).Item("Amend1BPrice1") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend2FPriceCol
                                .Text = DS.Tables(0).Rows(I).Item("Amend1FPrice2") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend2BPriceCol
                                .Text = DS.Tables(0).Rows(I).Item("Amend1BPrice2") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend3FPriceCol
                                .Text = DS.Tables(0).Rows(I).Item("Amend1FPrice3") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend3BPriceCol
                                .Text = DS.Tables(0).Rows(I).Item("Amend1BPrice3") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend4FPriceCol
                                .Text = DS.Tables(0).Rows(I).Item("Amend1FPrice4") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend4BPriceCol
                                .Text = DS.Tables(0).Rows(I).Item("Amend1BPrice4") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            End If
                            ' After this first block, FirstTime is False, so any non-confirmed
                            ' group below opens a new row.
                            FirstTime = False
                        End If
                        ' Group 1 gets its own row unless it is the confirmed group, which was
                        ' already shown above, or its fabric total is not above zero. If CNFGroup
                        ' is 0, nothing was written yet, so the first qualifying group fills the
                        ' record's main row.
                        If Val(DS.Tables(0).Rows(I).Item("CNFGroup")) <> 1 And Val(DS.Tables(0).Rows(I).Item("Group1_FNTotal")) > 0 Then
                            If FirstTime = False Then
                                ExtraRows = ExtraRows + 1
                                .Row = HeaderRows + I + ExtraRows
                                GrdDetails.MaxRows = GrdDetails.MaxRows + 1
                                .RowHeight(.Row) = 20
                            End If
                            .Col = CnfFabricCol
                            ' Non-confirmed group rows are not bold. Their factory and buyer
                            ' prices come from FG<n> and BG<n> rather than the Arrived prices.
                            .Text = DS.Tables(0).Rows(I).Item("Group1")
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignLeft

                            .Col = FabPriceCol
                            .Text = DS.Tables(0).Rows(I).Item("Group1_FNTotal") 'amount
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                            .Col = TrimPriceCol
                            .Text = DS.Tables(0).Rows(I).Item("TG1") 'amount
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                            .Col = ProcPriceCol
                            .Text = DS.Tables(0).Rows(I).Item("PG1") 'amount
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                            .Col = FPriceCol
                            ' Group-level factory (FG1) and buyer (BG1) prices feed both the
                            ' displayed price cells and the profit figures on this row.
                            .Text = DS.Tables(0).Rows(I).Item("FG1") 'Factory Price
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            If strHeader(9) = True Then
                                .Col = BPriceCol
                                .Text = DS.Tables(0).Rows(I).Item("BG1") 'Buyer Price
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            End If
                            .Col = ProfitPCol
                            ' Same margin rule as the confirmed row, using BG1 and FG1. Example:
                            ' BG1 12.5 and FG1 10 give 20 % and 2.5 per piece. A BG1 of zero or
                            ' less gives 0 for both.
                            If Val(DS.Tables(0).Rows(I).Item("BG1")) > 0 Then
                                .Text = Math.Round(((DS.Tables(0).Rows(I).Item("BG1") - DS.Tables(0).Rows(I).Item("FG1")) / DS.Tables(0).Rows(I).Item("BG1")) * 100, 2)
                            Else : .Text = 0
                            End If
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                            .Col = ProfitPicesCol
                            If Val(DS.Tables(0).Rows(I).Item("BG1")) > 0 Then
                                .Text = Math.Round(DS.Tables(0).Rows(I).Item("BG1") - DS.Tables(0).Rows(I).Item("FG1"), 2)
                            Else : .Text = 0
                            End If
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            ' For group 1 the amendment values are read from the Amend2…Price1 to
                            ' Price4 columns, following the block numbering described above.
                            If strHeader(11) = True Then
                                .Col = Amend1FPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend2FPrice1") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend1BPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend2BPrice1") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend2FPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend2FPrice2") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend2BPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend2BPrice2") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend3FPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend2FPrice3") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend3BPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend2BPrice3") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend4FPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend2FPrice4") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend4BPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend2BPrice4") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            End If
                            FirstTime = False
                        End If
                        'group 2
                        If Val(DS.Tables(0).Rows(I).Item("CNFGroup")) <> 2 And Val(DS.Tables(0).Rows(I).Item("Group2_FNTotal")) > 0 Then
                            ' Group 2 follows the same rule as group 1. Worked case: CNFGroup 2
                            ' with totals Group1 5, Group2 7, Group3 0, Group4 3 gives the main
                            ' row for group 2, an extra row for group 1, no row for groups 2 or 3,
                            ' and an extra row for group 4. ExtraRows grows by 2.
                            If FirstTime = False Then
                                ExtraRows = ExtraRows + 1
                                .Row = HeaderRows + I + ExtraRows
                                GrdDetails.MaxRows = GrdDetails.MaxRows + 1
                                .RowHeight(.Row) = 20
                            End If

                            .Col = CnfFabricCol
                            .Text = DS.Tables(0).Rows(I).Item("Group2")
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignLeft

                            .Col = FabPriceCol
                            .Text = DS.Tables(0).Rows(I).Item("Group2_FNTotal") 'amount
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                            .Col = TrimPriceCol
                            .Text = DS.Tables(0).Rows(I).Item("TG2") 'amount
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                            .Col = ProcPriceCol
                            .Text = DS.Tables(0).Rows(I).Item("PG2") 'amount
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                            .Col = FPriceCol
                            .Text = DS.Tables(0).Rows(I).Item("FG2") 'Factory Price
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            If strHeader(9) = True Then
                                .Col = BPriceCol
                                .Text = DS.Tables(0).Rows(I).Item("BG2") 'Buyer Price
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            End If
                            .Col = ProfitPCol
                            If Val(DS.Tables(0).Rows(I).Item("BG2")) > 0 Then
                                .Text = Math.Round(((DS.Tables(0).Rows(I).Item("BG2") - DS.Tables(0).Rows(I).Item("FG2")) / DS.Tables(0).Rows(I).Item("BG2")) * 100, 2)
                            Else : .Text = 0
                            End If
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            .Col = ProfitPicesCol
                            If Val(DS.Tables(0).Rows(I).Item("BG2")) > 0 Then
                                .Text = Math.Round(DS.Tables(0).Rows(I).Item("BG2") - DS.Tables(0).Rows(I).Item("FG2"), 2)
                            Else : .Text = 0
                            End If
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            If strHeader(11) = True Then
                                .Col = Amend1FPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend3FPrice1") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend1BPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend3BPrice1") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend2FPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend3FPrice2") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend2BPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend3BPrice2") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend3FPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend3FPrice3") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend3BPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend3BPrice3") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend4FPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend3FPrice4") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend4BPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend3BPrice4") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            End If
                            FirstTime = False
                        End If
                        ' Group 3 is added as its own row only if it is not the confirmed group
                        ' and Group3_FNTotal is above zero.
                        If Val(DS.Tables(0).Rows(I).Item("CNFGroup")) <> 3 And Val(DS.Tables(0).Rows(I).Item("Group3_FNTotal")) > 0 Then
                            If FirstTime = False Then
                                ExtraRows = ExtraRows + 1
                                .Row = HeaderRows + I + ExtraRows
                                GrdDetails.MaxRows = GrdDetails.MaxRows + 1
                                .RowHeight(.Row) = 20
                            End If
                            .Col = CnfFabricCol
                            .Text = DS.Tables(0).Rows(I).Item("Group3")
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignLeft

                            .Col = FabPriceCol
                            .Text = DS.Tables(0).Rows(I).Item("Group3_FNTotal") 'amount
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                            .Col = TrimPriceCol
                            .Text = DS.Tables(0).Rows(I).Item("TG3") 'amount
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                            .Col = ProcPriceCol
                            .Text = DS.Tables(0).Rows(I).Item("PG3") 'amount
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                            .Col = FPriceCol
                            .Text = DS.Tables(0).Rows(I).Item("FG3") 'Factory Price
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            If strHeader(9) = True Then
                                .Col = BPriceCol
                                .Text = DS.Tables(0).Rows(I).Item("BG3") 'Buyer Price
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            End If
                            .Col = ProfitPCol
                            If Val(DS.Tables(0).Rows(I).Item("BG3")) > 0 Then
                                .Text = Math.Round(((DS.Tables(0).Rows(I).Item("BG3") - DS.Tables(0).Rows(I).Item("FG3")) / DS.Tables(0).Rows(I).Item("BG3")) * 100, 2)
                            Else : .Text = 0
                            End If
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                            .Col = ProfitPicesCol
                            If Val(DS.Tables(0).Rows(I).Item("BG3")) > 0 Then
                                .Text = Math.Round(DS.Tables(0).Rows(I).Item("BG3") - DS.Tables(0).Rows(I).Item("FG3"), 2)
                            Else : .Text = 0
                            End If
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            If strHeader(11) = True Then
                                .Col = Amend1FPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend4FPrice1") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend1BPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend4BPrice1") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend2FPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend4FPrice2") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend2BPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend4BPrice2") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend3FPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend4FPrice3") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend3BPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend4BPrice3") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend4FPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend4FPrice4") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend4BPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend4BPrice4") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            End If
                            FirstTime = False
                        End If
                        ' Group 4 is the last group checked. After it, the record's total row
                        ' count is 1 plus the extra rows added for groups 1 to 4.
                        If Val(DS.Tables(0).Rows(I).Item("CNFGroup")) <> 4 And Val(DS.Tables(0).Rows(I).Item("Group4_FNTotal")) > 0 Then
                            If FirstTime = False Then
                                ExtraRows = ExtraRows + 1
                                .Row = HeaderRows + I + ExtraRows
                                GrdDetails.MaxRows = GrdDetails.MaxRows + 1
                                .RowHeight(.Row) = 20
                            End If
                            .Col = CnfFabricCol
                            .Text = DS.Tables(0).Rows(I).Item("Group4")
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignLeft

                            .Col = FabPriceCol
                            .Text = DS.Tables(0).Rows(I).Item("Group4_FNTotal") 'amount
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                            .Col = TrimPriceCol
                            .Text = DS.Tables(0).Rows(I).Item("TG4") 'amount
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                            .Col = ProcPriceCol
                            .Text = DS.Tables(0).Rows(I).Item("PG4") 'amount
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                            .Col = FPriceCol
                            .Text = DS.Tables(0).Rows(I).Item("FG4") 'Factory Price
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            If strHeader(9) = True Then
                                .Col = BPriceCol
                                .Text = DS.Tables(0).Rows(I).Item("BG4") 'Buyer Price
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            End If
                            .Col = ProfitPCol
                            If Val(DS.Tables(0).Rows(I).Item("BG4")) > 0 Then
                                .Text = Math.Round(((DS.Tables(0).Rows(I).Item("BG4") - DS.Tables(0).Rows(I).Item("FG4")) / DS.Tables(0).Rows(I).Item("BG4")) * 100, 2)
                            Else : .Text = 0
                            End If
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            .Col = ProfitPicesCol
                            If Val(DS.Tables(0).Rows(I).Item("BG4")) > 0 Then
                                .Text = Math.Round(DS.Tables(0).Rows(I).Item("BG4") - DS.Tables(0).Rows(I).Item("FG4"), 2)
                            Else : .Text = 0
                            End If
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                            If strHeader(11) = True Then

                                ' Group 4's amendment values come from the Amend5…Price1 to Price4
                                ' columns. As in every group row, the Amend-5 pair is left empty.
                                .Col = Amend1FPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend5FPrice1") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend1BPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend5BPrice1") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend2FPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend5FPrice2") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend2BPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend5BPrice2") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend3FPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend5FPrice3") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend3BPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend5BPrice3") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend4FPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend5FPrice4") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = Amend4BPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend5BPrice4") 'amount
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            End If
                            FirstTime = False
                        End If
                    Else
                        ' Without the breakdown, each record uses exactly one row, ExtraRows stays
                        ' 0, and prices come straight from ArrivedPrice_Factory and
                        ' ArrivedPrice_Buyer.
                        .Col = FPriceCol
                        .Text = DS.Tables(0).Rows(I).Item("ArrivedPrice_Factory") 'Factory Price
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                        If strHeader(9) = True Then
                            .Col = BPriceCol
                            .Text = DS.Tables(0).Rows(I).Item("ArrivedPrice_Buyer") 'Buyer Price
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                        End If
                        .Col = ProfitPCol
                        If Val(DS.Tables(0).Rows(I).Item("ArrivedPrice_Buyer")) > 0 Then
                            .Text = Math.Round(((DS.Tables(0).Rows(I).Item("ArrivedPrice_Buyer") - DS.Tables(0).Rows(I).Item("ArrivedPrice_Factory")) / DS.Tables(0).Rows(I).Item("ArrivedPrice_Buyer")) * 100, 2)
                        Else : .Text = 0
                        End If
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                        .Col = ProfitPicesCol
                        If Val(DS.Tables(0).Rows(I).Item("ArrivedPrice_Buyer")) > 0 Then
                            .Text = Math.Round(DS.Tables(0).Rows(I).Item("ArrivedPrice_Buyer") - DS.Tables(0).Rows(I).Item("ArrivedPrice_Factory"), 2)
                        Else : .Text = 0
                        End If
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText 'cell type
                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                        ' In this mode all five amendment pairs are filled from the …PriceCnf
                        ' columns. These cells keep the grid's default cell type and alignment.
                        If strHeader(11) = True Then
                            .Col = Amend1FPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend1FPriceCnf") 'amount
                            .Col = Amend1BPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend1BPriceCnf") 'amount
                            .Col = Amend2FPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend2FPriceCnf") 'amount
                            .Col = Amend2BPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend2BPriceCnf") 'amount
                            .Col = Amend3FPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend3FPriceCnf") 'amount
                            .Col = Amend3BPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend3BPriceCnf") 'amount
                            .Col = Amend4FPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend4FPriceCnf") 'amount
                            .Col = Amend4BPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend4BPriceCnf") 'amount
                            .Col = Amend5FPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend5FPriceCnf") 'amount
                            .Col = Amend5BPriceCol : .Text = DS.Tables(0).Rows(I).Item("Amend5BPriceCnf") 'amount

                        End If
                    End If
                    ' Scrolling to the row just written keeps the newest record in view while the
                    ' grid fills.
                    .TopRow = .Row
                    Application.DoEvents()

                End With
            Next
            ' After the last record the view returns to the first row, so the user starts at the
            ' top of the finished grid.
            GrdDetails.TopRow = 1
        Catch ex As Exception
            ' Any failure while reading rows is shown as a warning, with the form caption as the
            ' title. The loop stops there and the rows filled so far stay in the grid.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
#End Region
#End Region
End Class
