Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports FPSpread
Partial Public Class frmAssortmentCry
    Inherits System.Windows.Forms.Form

#Region "Form Variables "

#End Region

#Region "FIll Records "
    ''' <summary>
    ''' Builds grid rows from the dataset, one or two rows per colour, and returns True once every
    ''' colour is placed.
    ''' </summary>
    Private Function LoadRecords(ByVal LDS As DataSet) As Boolean
        Dim LngCurrentRowIndex As Integer
        Dim BlnRatio As Boolean
        Dim LngActiveRow As Integer
        Dim LngDSIndex As Integer
        Dim LngSizeCount As Integer
        Dim LngSizeLoopCount As Integer
        Dim LngRatioCount As Long
        Dim StrStmt As String
        Dim Llngcol As Long
        Dim LngOfGridColumns As Integer
        Dim LngRecordsPerColor As Integer
        Dim LngColorLoopIndex As Integer
        Dim LngColorCount As Integer

        LoadRecords = False

        ' Size captions sit at indexes 1 to UBound and index 0 is unused, so UBound is the number
        ' of sizes and size n lives in grid column 8 + n.
        LngOfGridColumns = UBound(StrSizeCap)

        'For a Size array of 5 Numbers. i.e. 5 Sizes are there and we are returning 15 Rows in Dataset 
        'Since the Number of Rows in the Dataset is based on the Number of sizes we divide number of rows
        ' returned from the dataset with the number of sizes to get the number of colors
        ' for each color a given number of records will be returned from the dataset 

        'Therefore, LDS.Tables(0).Rows.Count/ Number of Sizes (UBOUND(StrSizeCap)) will give the number of 
        ' colors

        LngRecordsPerColor = LDS.Tables(0).Rows.Count / LngOfGridColumns

        ' We Initially Enter the total Quantity and Main Colors for Ratio Calculation on which the 
        'rest of the color details will be calculated

        Me.txtEnterQty.Text = Me.txtTotalQty.Text
        ' The dataset must hold exactly one row per size for each colour, grouped by colour in
        ' size order, since LngDSIndex moves on by one row per size column. Example: 5 sizes and
        ' 15 rows give 3 colours.
        Me.txtColors.Text = LngRecordsPerColor
        'Set the Starting position of the Spread for the detail quantities for the Ratio of Sizes Of
        'every Color 

        LngDSIndex = 0

        With Me.grdAssort
            .MaxRows = 0
            .LeftCol = 1

            For LngColorLoopIndex = 1 To LngRecordsPerColor

                'Rotate through the number of records returned from the Dataset. The Number of records
                ' is multiplied with 2 to get the number of rows the spread will show in the Grid
                ' As for every color we will have the Caption in the first Row and the Detail Quantities
                ' (in case of Ratio or size quantities is solid) in the second Row

                If LDS.Tables(0).Rows(LngDSIndex)("Type") = "S" Then
                    .MaxRows += 1
                    LngCurrentRowIndex = .MaxRows
                    LngSizeCount = 0
                    BlnRatio = False
                    SolidFixedChanges(LngCurrentRowIndex)
                Else

                    BlnRatio = True

                    LngSizeCount = 1
                    ' A ratio colour takes two rows: the first holds the ratios and the second the
                    ' quantities. The current index therefore points one row above the new last
                    ' row.
                    .MaxRows += 2
                    LngCurrentRowIndex = .MaxRows - LngSizeCount

                    'Save the Current Index in particular variable

                    RatioFixedChanges(LngCurrentRowIndex)

                End If

                ' Colour, allowance and rate always go on the first row of the colour. The total,
                ' cancel, hold and ship cells go on the quantity row, which is the same row for
                ' solid colours.
                .Row = LngCurrentRowIndex
                .Col = 1
                .Text = Trim(LDS.Tables(0).Rows(LngDSIndex)("Color"))
                ' The tag carries the ColorId that Save sends back; the text alone does not
                ' identify the colour.
                .CellTag = Val(LDS.Tables(0).Rows(LngDSIndex)("ColorId"))

                If BlnSpec = True Or BlnWO = True Then .CellType = 5

                .Row = LngCurrentRowIndex
                .Col = 3
                .Text = Val(LDS.Tables(0).Rows(LngDSIndex)("HdrAllow"))
                .Row = LngCurrentRowIndex
                .Col = 4
                .Text = Val(LDS.Tables(0).Rows(LngDSIndex)("HdrRate"))


                'Assign the Total Quantity for that color
                .Row = LngCurrentRowIndex + LngSizeCount
                .Col = 5

                .TypeNumberDecPlaces = 0
                .TypeNumberDecimal = 0
                .CellType = CellTypeConstants.CellTypeEdit
                ' Math.Round with no mode rounds halves to even, so 2.5 shows as 2 and 3.5 as 4.
                .Text = Math.Round(Val(LDS.Tables(0).Rows(LngDSIndex)("HdrOrderQty")), 0)
                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                .Row = LngCurrentRowIndex + LngSizeCount
                .Col = 6

                .TypeNumberDecPlaces = 0
                .TypeNumberDecimal = 0
                .CellType = CellTypeConstants.CellTypeEdit
                .Text = Math.Round(Val(LDS.Tables(0).Rows(LngDSIndex)("HdrCancelQty")), 0)
                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                .Row = LngCurrentRowIndex + LngSizeCount
                .Col = 7

                .TypeNumberDecPlaces = 0
                .TypeNumberDecimal = 0
                .CellType = CellTypeConstants.CellTypeEdit
                .Text = Math.Round(Val(LDS.Tables(0).Rows(LngDSIndex)("HdrHoldQty")), 0)
                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                .Row = LngCurrentRowIndex + LngSizeCount
                .Col = 8

                .TypeNumberDecPlaces = 0
                .TypeNumberDecimal = 0
                .CellType = CellTypeConstants.CellTypeEdit
                .Text = Math.Round(Val(LDS.Tables(0).Rows(LngDSIndex)("HdrShipQty")), 0)
                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                LngRatioCount = 0

                'Now rotate until the UBound of the Size_Capt based on the number of colors returned by the dataset

                For LngSizeLoopCount = 1 To LngOfGridColumns
                    If BlnRatio = False Then
                        .Row = LngCurrentRowIndex
                        .Col = 8 + LngSizeLoopCount
                        ' Header values come from the first dataset row of the colour. Each size
                        ' column then takes its quantity from the next row in turn.
                        .Text = Val(LDS.Tables(0).Rows(LngDSIndex)("DtlOrderQty"))
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        .TypeMaxEditLen = 8
                    Else
                        ' Assign the Value in Ratio_Cnt in the Current Row 

                        .Row = LngCurrentRowIndex
                        .Col = 8 + LngSizeLoopCount
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        .Text = Val(LDS.Tables(0).Rows(LngDSIndex)("Ratio"))
                        .TypeMaxEditLen = 8

                        ' Calculate the Ratio Value By adding Up the column ratios

                        LngRatioCount = LngRatioCount + Val(LDS.Tables(0).Rows(LngDSIndex)("Ratio"))


                        'Assign the Corresponding Size Order QTY 

                        .Row = LngCurrentRowIndex + 1
                        .Col = 8 + LngSizeLoopCount
                        .Text = Math.Round(Val(LDS.Tables(0).Rows(LngDSIndex)("DtlOrderQty")), 0)
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        .TypeNumberDecimal = 0
                        .TypeNumberDecPlaces = 0
                        .TypeMaxEditLen = 8

                    End If
                    LngDSIndex = LngDSIndex + 1
                Next


                If BlnRatio = True Then
                    .Row = LngCurrentRowIndex
                    .Col = 5
                    .CellType = CellTypeConstants.CellTypeStaticText
                    ' For a ratio colour the total cell on the ratio row shows the sum of the
                    ' ratios. Example: ratios 1, 2, 2, 1 show 6.
                    .Text = Math.Round(Val(LngRatioCount), 0)
                    .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                Else
                    .Row = LngCurrentRowIndex
                    .Col = 5
                    ' The solid row keeps the order total already written into column 5; it is
                    ' only made read-only here.
                    .CellType = CellTypeConstants.CellTypeStaticText

                    .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                End If

                'Reset the Next Row Index

                LngCurrentRowIndex = LngCurrentRowIndex + LngSizeCount + 1

            Next
        End With

        LoadRecords = True

    End Function
#End Region

#Region "Fixed Column Changes "

    ''' <summary>
    ''' Column 2 is hidden, yet the "S" written there is what Save reads to treat this colour as one
    ''' row.
    ''' </summary>
    Private Sub SolidFixedChanges(ByVal lngCurRow As Long)

        With Me.grdAssort
            .Row = lngCurRow
            .Col = 0
            .Text = "Solid"
            .FontBold = True
            .Row = lngCurRow
            .Col = 2
            .Text = "S"
        End With


    End Sub

#End Region

#Region "Align Grid In Edit and New Mode "

    ''' <summary>
    ''' Lays out headers for the loaded sizes: eight fixed columns followed by one column per size
    ''' caption.
    ''' </summary>
    Private Function AlignGrid_Edit() As Long
        Dim lngClr As Integer

        With Me.grdAssort

            Clear()

            .MaxRows = 0 'start with a Zero Rows before loading them from Dataset

            'Set the Grid for Total Coulumns taking the fixed number of Fixed Columns
            '  in the Spread and the Number of Size Captions in the SIZE CAPT array 

            .MaxCols = 8 + UBound(StrSizeCap)

            ' Caption the Header Columns

            .Row = 0
            .Col = 1
            .Text = "Color"
            .FontBold = True
            .Col = 3
            .Text = "Allow"
            .FontBold = True
            .Col = 4
            .Text = "Rate"
            .FontBold = True
            .Col = 5
            .Text = "Total"
            .FontBold = True
            .Col = 6
            .Text = "Cancel Qty"
            .FontBold = True
            .Col = 7
            .Text = "Hold Qty"
            .FontBold = True
            .Col = 8
            .Text = "Ship Qty"
            .FontBold = True
            .Col = 2
            .Text = "Type"
            .FontBold = True
            ' The type column is hidden rather than removed because Save reads the assortment type
            ' from it.
            .ColWidth(2) = 0

            'Caption the Size Header Rows by Incrementing column from Number assigned for ORDER QTY column

            .Row = 0
            For lngClr = 1 To UBound(StrSizeCap)
                .Col = lngClr + 8
                .Text = StrSizeCap(lngClr)
                .FontBold = True
                .TypeMaxEditLen = 8
                If BlnSpec = True Or BlnWO = True Then .CellType = 5

            Next

            txtSizes.Text = UBound(StrSizeCap)

        End With
    End Function

    ''' <summary>
    ''' Thirteen columns are the eight fixed columns plus the five default sizes captioned below;
    ''' txtSizes is set to match.
    ''' </summary>
    Private Sub AlignGrid_New()
        With Me.grdAssort
            .MaxRows = 0 'start with a Zero Rows before loading them from Dataset

            'Set the Grid for Total Coulumns taking the fixed number of Fixed Columns
            '  in the Spread and the Number of Size Captions in the SIZE CAPT array 

            .MaxCols = 13

            ' Caption the Header Columns

            .Row = 0
            .Col = 1
            .Text = "Color"
            .FontBold = True
            .Col = 3
            .Text = "Allow"
            .FontBold = True
            .Col = 4
            .Text = "Rate"
            .FontBold = True
            .Col = 5
            .Text = "Total"
            .FontBold = True
            .Col = 2
            .Text = "Type"
            .FontBold = True

            .Row = 0
            .ColWidth(2) = 0

            'Caption the Size Header Rows by Incrementing column from Number assigned for ORDER QTY column

            For LngClr As Long = 1 To 5


                .Col = LngClr + 8

                ' Choose is 1-based, so the loop index maps straight to the captions.
                .Text = Choose(LngClr, "S", "M", "L", "XL", "XXL")

                .FontBold = True

                .TypeMaxEditLen = 5

            Next LngClr

            AddRows()
            Calc_TotColors()

            txtSizes.Text = 5

        End With

    End Sub
#End Region

    Private Sub txtBuyer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBuyer.TextChanged

    End Sub

    Private Sub txtIpoNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIpoNo.KeyUp

        ' Val returns 0 for empty or non-numeric text, so clearing the IPO number also drops the
        ' order id held in the tag, which Save, Delete and colour help read.
        If Val(txtIpoNo.Text) = 0 Then txtIpoNo.Tag = "" 'set Ipoid Tag as Delete Ipo if Ipoid  text is Deleted
    End Sub

    Private Sub txtColors_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtColors.TextChanged

    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Dim chr As Char
        Select Case e.Button.Tag

            Case "Add"

                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)

                Call Clear()

                '' Enable the Head Part
                Call Ena_DisHdr(True)
                Call Ena_DisDtl(False)


            Case "Edit"
                OpType = "Edit"

                GenrForTblr(e, tbrGeneral, Me)

                Call Ena_DisHdr(False)
                Call Ena_DisDtl(True)

            Case "Delete"
                OpType = "Delete"

                ' Arguments are passed as order id, destination, country and IPO number; Delete
                ' reorders them for the service call.
                Call Delete(Val(txtIpoNo.Tag), Val(lblDest.Tag), Val(lblCountry.Tag), Val(txtIpoNo.Text))

            Case "Exit"
                Me.Close()

            Case "Mode"

                GenrForTblr(e, tbrGeneral, Me)
                Init()

            Case "Save" '' Save 

                Save()

        End Select
    End Sub

    Private Sub txtColors_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtColors.KeyDown
        Dim LngColorCount As Long
        Dim LngSizeCount As Long
        Dim LngStartRow As Long
        Dim LngStartCol As Long

        Dim LngNewTotalQty As Long
        Dim LngNewSizeQty As Long
        Dim BlnValid As Boolean
    End Sub


    Private Sub pnlTop_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlTop.Paint

    End Sub

    Private Sub optSolid_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optSolid.CheckedChanged

    End Sub

#Region "Save "
    Public Sub Save()
        Dim BlnValid As Boolean
        Dim OpT As String
        Dim cntr As Integer

        Dim dblAllow As Double
        Dim dblCancel As Double
        Dim dblHold As Double
        Dim dblShip As Double

        Dim dblRatio As Double
        Dim dblHdrFabRate As Double
        Dim dblRatioPc As Double
        Dim LngHdrOdrQty As Double
        Dim LngRtnSlNo As Long
        Dim LngColHdrTotal As Double
        Dim LngRatioQty As Integer
        Dim DtRowAssHdr As DataRow
        Dim DtTblAssHdr As DataTable
        Dim DtRowAssDtl As DataRow
        Dim DtTblAssDtl As DataTable
        Dim LngColSlNo As Long
        Dim LngRowLoop As Long
        Dim LngSizeSlNo As Integer
        Dim LngColLoop As Integer
        Dim LngCurRow As Long
        Dim BlnRatio As Boolean
        Dim LngAsstRowAdd As Long
        Dim StrClr As String
        Dim StrSize As String
        Dim LngColorId As Long
        Dim LngStartCol As Long
        Dim DsSave As DataSet
        Dim LngColumnCount As Double
        Dim Lng_RatioID As Long
        Dim lngHdrSlNo As Long
        Dim RetVal As String
        Dim StrxMl As String
        Dim bBC As Target.WovenServ.WovenService
        Dim cnt As Long
        Dim calStartrow As Long

        With Me.grdAssort

            ''Validate the Header Part
            BlnValid = ValidToSave()
            If BlnValid = False Then Exit Sub
            ' Every header and detail row is sent as "New", whatever the toolbar mode. Replacing
            ' an existing assortment relies on the delete call made before the insert.
            OpT = "New"
            LngColSlNo = 1

            ' Rows start at 1 because row 0 holds the column captions.
            LngCurRow = 1 ' Start from Row 1 for COlor or Solid Assortment
            'Add a Dataset 
            DsSave = New DataSet("AssortMaster")

            DtTblAssHdr = New DataTable("tblAssortHdr")

            With DtTblAssHdr
                'The Table Structure
                .Columns.Add("Orderid", Type.GetType("System.Int64"))
                .Columns.Add("Color", Type.GetType("System.String"))
                .Columns.Add("ColorSlNo", Type.GetType("System.Int64"))
                .Columns.Add("Qty", Type.GetType("System.Int64"))
                .Columns.Add("OrderQty", Type.GetType("System.Int64"))
                .Columns.Add("Allow", Type.GetType("System.Int64"))
                .Columns.Add("AssortType", Type.GetType("System.String"))
                .Columns.Add("Rate", Type.GetType("System.Double"))
                .Columns.Add("Optype", Type.GetType("System.String"))
                .Columns.Add("OrderSlno", Type.GetType("System.Int64"))
                .Columns.Add("ConSlno", Type.GetType("System.Int64"))
                .Columns.Add("Ipono", Type.GetType("System.Int64"))
                .Columns.Add("CancelQty", Type.GetType("System.Int64"))
                .Columns.Add("HoldQty", Type.GetType("System.Int64"))
                .Columns.Add("ShipQty", Type.GetType("System.Int64"))

                .Columns.Add("ColorId", Type.GetType("System.Int64"))

            End With

            DtTblAssDtl = New DataTable("tblAssortDtl")

            With DtTblAssDtl
                'The Table Structure
                .Columns.Add("Orderid", Type.GetType("System.Int32"))
                .Columns.Add("Color", Type.GetType("System.String"))
                .Columns.Add("ColorSlNo", Type.GetType("System.Int32"))
                .Columns.Add("Qty", Type.GetType("System.Int32"))
                .Columns.Add("OrderQty", Type.GetType("System.Int32"))
                .Columns.Add("ASize", Type.GetType("System.String"))
                .Columns.Add("SizeSlNo", Type.GetType("System.Int32"))
                .Columns.Add("Ratio", Type.GetType("System.Int32"))
                .Columns.Add("Optype", Type.GetType("System.String"))
                .Columns.Add("OrderSlno", Type.GetType("System.Int32"))
                .Columns.Add("ConSlno", Type.GetType("System.Int32"))

                .Columns.Add("ColorId", Type.GetType("System.Int64"))

            End With

            Do While .MaxRows >= LngCurRow

                'Read the Information as it is arranged in the Grid

                'Is the Current Row for R or S

                .Col = 2
                ' Readt information from the second Column fixed for the color Re-write the values to the dataset

                .Row = LngCurRow
                StrAssType = UCase(Trim(.Text))
                ' Only "R" in the hidden type column marks a ratio colour. Any other text, blank
                ' included, is read as a single-row solid colour.
                BlnRatio = StrAssType = "R"
                LngAsstRowAdd = 0

                If BlnRatio = True Then LngAsstRowAdd = 1


                ' REad the Color Information from Row corre. to Current Row
                ' Col fixed for COLOR
                .Row = LngCurRow
                .Col = 1
                StrClr = Trim(.Text)

                ' Color is uses toi hold the values in the ColorId
                LngColorId = Val(.CellTag)

                'Add Up the Total Color Allow Qty

                .Row = LngCurRow + LngAsstRowAdd

                '' Set The total Column Row

                .Col = 5
                ' Total, cancel, hold and ship come from the quantity row, which is the second row
                ' for a ratio colour. Allowance and rate below come from the first row.
                LngColHdrTotal = Val(.Text)

                ' Column to be read from Cancel Qty
                ' Column fixed for Cancel Qty

                .Col = 6
                dblCancel = Val(.Text)

                .Col = 7
                dblHold = Val(.Text)

                .Col = 8
                dblShip = Val(.Text)

                .Row = LngCurRow
                .Col = 3
                dblAllow = Val(.Text)

                .Row = LngCurRow
                .Col = 4
                dblHdrFabRate = Val(.Text)

                'Calculate the RatioInc. for the Header Total Qty

                If Val(dblAllow) > 0 Then
                    'Calculate the Ratio

                    dblRatio = LngColHdrTotal + (LngColHdrTotal * (dblAllow / 100))
                    ' CInt rounds halves to even, so it can round down; the check below then adds
                    ' 1, which gives the ceiling of total plus allowance. Example: a total of 90
                    ' with 5% allowance is 94.5, CInt gives 94, and the check raises it to 95.
                    LngHdrOdrQty = CInt(dblRatio)
                    If dblRatio > LngHdrOdrQty Then
                        LngHdrOdrQty = LngHdrOdrQty + 1
                    End If
                Else
                    ' A zero or negative allowance leaves the quantity as entered.
                    LngHdrOdrQty = Val(LngColHdrTotal)
                End If

                '''''Set the Next Row row Total

                'Add the Row Corresponding to the Current columns in the Dataset
                'and Read only the Header information in the Datatable The dt for the Blank Column
                ' when entered for the Solid Rows set the seoncd row blank in the Datattable

                DtRowAssHdr = DtTblAssHdr.NewRow()
                DtRowAssHdr("Orderid") = Val(txtIpoNo.Tag)
                DtRowAssHdr("Color") = StrClr
                ' Give a new Sl.No for the Current color
                DtRowAssHdr("ColorSlno") = LngColSlNo
                ' Qty carries the total with allowance, and OrderQty the total as entered.
                DtRowAssHdr("Qty") = Val(LngHdrOdrQty)
                DtRowAssHdr("OrderQty") = Val(LngColHdrTotal)
                DtRowAssHdr("Allow") = Val(dblAllow)
                DtRowAssHdr("AssortType") = Trim(StrAssType)
                DtRowAssHdr("Rate") = Val(dblHdrFabRate)
                DtRowAssHdr("Optype") = OpT
                DtRowAssHdr("OrderSlno") = Val(lblDest.Tag)
                DtRowAssHdr("ConSlno") = Val(lblCountry.Tag)
                DtRowAssHdr("Ipono") = Val(txtIpoNo.Text)
                DtRowAssHdr("CancelQty") = Val(dblCancel)
                DtRowAssHdr("HoldQty") = Val(dblHold)
                DtRowAssHdr("ShipQty") = Val(dblShip)
                DtRowAssHdr("ColorId") = Val(LngColorId)
                ' Add Row to the Fixed Table 
                DtTblAssHdr.Rows.Add(DtRowAssHdr)


                LngSizeSlNo = 0

                'Now Read Information in the Grid till the end of the Columns
                'Read the total number of columns in the header from the Max. Number of Columns in Grid
                ' Start after the Fixed Columns (8) in Header part to read from the first SIZE
                'column

                For LngColLoop = 9 To .MaxCols

                    ' Size serial numbers count from 1 in column order and restart for each
                    ' colour.
                    LngSizeSlNo = LngSizeSlNo + 1

                    .Row = 0
                    .Col = LngColLoop
                    ' The size name is taken from the header caption, so the captions set when the
                    ' grid was laid out are what get saved.
                    StrSize = Trim(.Text)

                    ' For Ratio Assortment We have to read information from Row + 1 for Column LngColLoop
                    'and the information from Row for the Column LngColLoop


                    If StrAssType = "R" Then

                        ' Read Information from the Current row and column for Ratio value
                        .Row = LngCurRow
                        .Col = LngColLoop

                        LngRatioQty = Val(.Text)

                        'For Ration Qty information will be read from the .ROw + 1 for the corresponding column
                        .Row = LngCurRow + 1
                        .Col = LngColLoop

                        LngColumnCount = Val(.Text)

                    Else

                        .Row = LngCurRow
                        .Col = LngColLoop

                        LngColumnCount = Val(.Text)

                        ' Solid colours send a ratio of 0.
                        LngRatioQty = 0
                    End If


                    If Val(dblAllow) > 0 Then
                        'Calculate the Ratio

                        dblRatio = LngColumnCount + (LngColumnCount * (dblAllow / 100))
                        ' Each size is rounded up on its own, so the detail quantities can add up
                        ' to more than the header quantity. Example: three sizes of 10 at 5% give
                        ' 11 each, 33 in all, while the header total of 30 gives 32.
                        dblRatioPc = CInt(dblRatio)
                        If dblRatio > dblRatioPc Then
                            dblRatioPc = dblRatioPc + 1
                        End If
                    Else
                        dblRatioPc = Val(LngColumnCount)
                    End If

                    '''''Set the Next Row row Total

                    'Add the Row Corresponding to the Current columns in the Dataset
                    'and Read only the Header information in the Datatable The dt for the Blank Column
                    ' when entered for the Solid Rows set the seoncd row blank in the Datattable

                    DtRowAssDtl = DtTblAssDtl.NewRow()
                    DtRowAssDtl("Orderid") = Val(txtIpoNo.Tag)
                    DtRowAssDtl("Color") = StrClr
                    ' Give a new Sl.No for the Current color
                    DtRowAssDtl("ColorSlno") = LngColSlNo
                    DtRowAssDtl("Qty") = Val(dblRatioPc)
                    DtRowAssDtl("OrderQty") = Val(LngColumnCount)
                    DtRowAssDtl("ASize") = Trim(StrSize)
                    DtRowAssDtl("SizeSlNo") = Val(LngSizeSlNo)
                    DtRowAssDtl("Ratio") = Val(LngRatioQty)
                    DtRowAssDtl("Optype") = OpT
                    DtRowAssDtl("OrderSlno") = Val(lblDest.Tag)

                    DtRowAssDtl("ConSlno") = Val(lblCountry.Tag)

                    DtRowAssDtl("ColorId") = Val(LngColorId)

                    'Add Row to the Fixed Table 
                    DtTblAssDtl.Rows.Add(DtRowAssDtl)

                Next 'For Col. Loop
                ' ColorSlNo numbers colours from 1 in grid order and links a header row to its
                ' detail rows.
                LngColSlNo = LngColSlNo + 1
                ' Ratio colours take two grid rows and solid colours one. The type in column 2
                ' must match how the rows were laid out, or the next colour is read from the wrong
                ' row.
                LngCurRow = LngCurRow + 1 + LngAsstRowAdd
            Loop ' .MaxRows >=Lngcurrrow

            DsSave.Tables.Add(DtTblAssHdr)
            DsSave.Tables.Add(DtTblAssDtl)

            'Call Service
            bBC = New Target.WovenServ.WovenService()

            Try
                ' Any operation other than Add first removes the stored assortment for this IPO,
                ' order, destination and country. The insert below then replaces it rather than
                ' adding to it. The two calls are separate, so an exception in the insert is
                ' reported after the delete has already run.
                If OpType <> "New" Then
                    RetVal = bBC.CAssortDel(Val(txtIpoNo.Text), Val(txtIpoNo.Tag), Val(lblDest.Tag), Val(lblCountry.Tag))
                    If Trim(RetVal) <> "" Then
                        bBC = Nothing
                        Me.Cursor = Cursors.Default
                        MsgBox(RetVal, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
                        Exit Sub
                    End If
                End If

                RetVal = bBC.bCAssortmentInsert(GetXMLDoc(DsSave))

                bBC = Nothing

            Catch Ex As Exception

                bBC = Nothing
                Me.Cursor = Cursors.Default
                MsgBox(Ex.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Sub

            End Try
            Me.Cursor = Cursors.Default

            ' An empty reply means success. Any other text is shown as the error, and the grid is
            ' left as it is so the entry can be corrected.
            If Trim(RetVal) = "" Then
                Me.Cursor = Cursors.Default
                MsgBox("Record Saved", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            Else
                MsgBox(RetVal, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If

            ' The form resets only after a successful save.
            Call Init()

        End With
    End Sub
#End Region

#Region "Delete "
    '' Color/Solid Assortment Quantities
    Private Sub Delete(ByVal lngOrderid As Long, ByVal lngOrderSlno As Long, ByVal lngConSlno As Long, ByVal lngIpono As Long)

        Dim bBC As Target.WovenServ.WovenService
        Dim StrRet As String
        bBC = New Target.WovenServ.WovenService()
        ' The service takes the IPO number first, in the same order Save uses for its own delete
        ' call.
        Try
            StrRet = bBC.CAssortDel(lngIpono, lngOrderid, lngOrderSlno, lngConSlno)
        Catch Ex As Exception
            bBC = Nothing
            MsgBox(Ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' An empty reply means the delete succeeded. Otherwise the reply is shown and the form
        ' keeps its data.
        If Len(Trim(StrRet)) = 0 Then
            Call MsgBox("Records Deleted", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            Init()

        Else
            MsgBox(StrRet, MsgBoxStyle.Information, Me.Text)

        End If
        bBC = Nothing


    End Sub
#End Region

#Region "Help For Color "
    Public Function AssortColor(Optional ByVal DefText As String = "") As String
        Dim Temp1 As New clsGblSearch
        Dim AColor As New clsGblSearch.AColor


        ' The colour list is limited to the order held in the IPO tag.
        AColor = Temp1.ColorHelp(DefText, Val(txtIpoNo.Tag))
        If AColor.Ret = True Then
            AssortColor = AColor.Color
        Else
            ' An empty string means no colour was chosen.
            AssortColor = ""
        End If
    End Function
#End Region

#Region "Key Down Assort"
    Private Sub grdAssort_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdAssort.KeyDownEvent
        ' Color Help
        If e.keyCode = Keys.F2 And grdAssort.ActiveCol = 1 Then
            Call GetDetails(Val(Me.grdAssort.ActiveRow), Val(Me.grdAssort.ActiveCol))

        ElseIf e.keyCode = Keys.Left Then
            ' The grid is moved by hand and the key code then cleared, so the grid does not handle
            ' the same key again.
            Me.grdAssort.SetActiveCell(Me.grdAssort.ActiveCol - 1, Me.grdAssort.ActiveRow)

            Me.grdAssort.Focus()

            e.keyCode = 0
        End If


    End Sub

    Private Function GetDetails(ByVal Actrow As Integer, ByVal ActCol As Integer)
        Dim LngRow As Integer
        Try

            Dim StrDefText As String
            Dim LngCount As Integer

            StrDefText = ""
            LngCount = 0

            With grdAssort
                .Row = Actrow
                .Col = ActCol

                Select Case ActCol
                    Case 1
                        Call ColorMasterhelp(Trim(.Text), Actrow, ActCol)

                End Select

            End With
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

    End Function

    Private Sub ColorMasterhelp(Optional ByVal StrDefText As String = "", Optional ByVal Actrow As Integer = 1, Optional ByVal ActCol As Integer = 1)
        Dim strAL As Long, strAM As Long
        Dim Temp1 As New clsGblSearch

        Dim StrChoosedText As String
        Dim ColorCode As New clsGblSearch.ColorCode

        StrChoosedText = ""

        ColorCode = Temp1.ColorDescHelp(Trim(StrDefText), StrChoosedText, 1)

        If ColorCode.Ret = True Then
            Me.grdAssort.Row = Actrow
            Me.grdAssort.Col = ActCol

            Me.grdAssort.Text = ColorCode.ColorDesc
            ' The tag holds the ColorId that Save sends, so picking through this help sets both
            ' the text and the id.
            Me.grdAssort.CellTag = ColorCode.ColorId

        End If
    End Sub
#End Region

#Region "GET ID "
    Private Sub grdAssort_OLESetData(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_OLESetDataEvent) Handles grdAssort.OLESetData

    End Sub


#End Region

#Region "focus Change Color"
    Private Sub txtIpoNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIpoNo.GotFocus

        Dim col As Integer

        ' RGB returns an OLE colour value, which is why it is converted with FromOle.
        col = RGB(247, 254, 214)
        txtIpoNo.BackColor = System.Drawing.ColorTranslator.FromOle(col)

    End Sub

    Private Sub txtIpoNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIpoNo.LostFocus
        txtIpoNo.BackColor = System.Drawing.Color.White
    End Sub

#End Region

    Private Sub grdAssort_DblClick(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_DblClickEvent) Handles grdAssort.DblClick
        If e.col = 1 Then
            ' 113 equals Keys.F2, so a double-click in the colour column follows the same path as
            ' pressing F2 there.
            Dim args As New AxFPSpread._DSpreadEvents_KeyDownEvent(113, 1)
            grdAssort_KeyDownEvent(Me, args)
        End If
    End Sub


End Class
