' Builds the order-status grid on this form for fabric, booked and pending orders. Each entry
' function fetches a DataSet through GetFabricDS, GetBookDS or GetPendDS and stores it in the form
' field DS. It keeps a copy in TempDS, fills CmbItems with the column names, then hands off to a
' loader that writes headers and cells into grdDetails. Success is reported through the shared Ret
' field and the two labels rather than a return value. The loaders share the Company, Buyer,
' Season and IpoNo fields to hide values that repeat from one row to the next.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class FrmOrderStatus
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' For the four grouped fields, returns True when Value matches the value stored in the first
    ''' row of SuppDS; otherwise it stores Value there and returns False. A run of equal values
    ''' therefore gives False once and then True for each repeat. Any other field name never
    ''' suppresses. SuppDS must already hold a table with at least one row and those columns.
    ''' </summary>
    Private Function Suppress(ByVal Field As String, ByVal Value As Object) As Boolean
        Select Case Field
            Case "company", "buyer", "season", "ipono"
                If Value = SuppDS.Tables(0).Rows(0).Item(Field) Then
                    Suppress = True
                Else
                    SuppDS.Tables(0).Rows(0).Item(Field) = Value
                    Suppress = False
                End If
            Case Else
                Suppress = False
        End Select
    End Function
    ''' <summary>
    ''' Type "B" calls Columns before the data is fetched, and Pending changes only the title text.
    ''' The function has no return type and never assigns its own name, so it returns Nothing;
    ''' callers must read Ret instead.
    ''' </summary>
    Function FabricOrder(ByVal Cond As String, Optional ByVal Pending As Boolean = False, Optional ByVal [Type] As String = "A")
        If [Type] = "B" Then
            Columns()
        End If
        DS = GetFabricDS(Cond, [Type])
        ' The fabric result must already contain a table named "First"; unlike the booked and
        ' pending paths, nothing here renames a table.
        If DS.Tables.Contains("First") = False Then
            Ret = False
            Exit Function
        End If
        ' DataSet.Copy duplicates structure and data, so the grid loaders and later edits to DS
        ' leave this snapshot unchanged.
        TempDS = DS.Copy
        LoadItems()
        If DS.Tables.Count > 0 Then

            ' The count comes from the "First" table, the same table LoadItems lists.
            LblReturn.Text = DS.Tables("First").Rows.Count.ToString & " records returned "

            LoadFabricOrder()
            If Pending = True Then
                lblTitle.Text = "Order Status for Fabric - Pending orders"
            Else
                lblTitle.Text = "Order Status for Fabric"
            End If
            Call BlockGrid(grdDetails, True)
            Ret = True
        Else
            Ret = False
            LblReturn.Text = " Records not found "
        End If

    End Function
    ''' <summary>
    ''' cond and Sel are passed straight to GetBookDS. An empty result is reported with a message
    ''' box, which the pending path does not do.
    ''' </summary>
    Function BookedOrder(ByVal cond As String, ByVal Sel As String)

        DS = GetBookDS(cond, Sel)
        If DS.Tables.Count = 0 Then
            ' Ret is set to False on this path.
            Ret = False
            MsgBox("Records not found", MsgBoxStyle.Information, "Order Status")
            Exit Function
        End If
        ' LoadItems looks the table up by this name, so the rename must happen before that call.
        DS.Tables(0).TableName = "First"
        TempDS = DS.Copy
        LoadItems()
        If DS.Tables.Count > 0 Then
            LoadBookedOrder()
            LblReturn.Text = DS.Tables(0).Rows.Count.ToString & " records returned "
            lblTitle.Text = "Booked Order Details"
            Call BlockGrid(grdDetails, True)
            Ret = True
        Else
            Ret = False
            LblReturn.Text = "Records not Found"
        End If
    End Function
    ''' <summary>
    ''' Same flow as BookedOrder, but an empty result only updates LblReturn and shows no message
    ''' box.
    ''' </summary>
    Function PendingOrder(ByVal cond As String, ByVal sel As String)

        DS = GetPendDS(cond, sel)
        If DS.Tables.Count = 0 Then
            Ret = False
            LblReturn.Text = "Records not Found"
            Exit Function
        End If
        ' The table is renamed so that LoadItems, which reads the table called "First", finds the
        ' pending result.
        DS.Tables(0).TableName = "First"
        TempDS = DS.Copy
        LoadItems()
        If DS.Tables.Count > 0 Then
            LoadPendingOrder()
            LblReturn.Text = DS.Tables(0).Rows.Count.ToString & " records returned "
            lblTitle.Text = "Pending Order Details"
            Call BlockGrid(grdDetails, True)
            Ret = True
        Else
            Ret = False
            LblReturn.Text = "Records not Found"
        End If

    End Function
    ''' <summary>
    ''' Lists every column of the "First" table in CmbItems and selects the first entry. Items are
    ''' appended to whatever the list already holds. The table needs at least one column, because
    ''' index 0 must exist.
    ''' </summary>
    Private Function LoadItems()
        Dim i As Integer
        For i = 0 To DS.Tables("First").Columns.Count - 1
            CmbItems.Items.Add(DS.Tables("First").Columns(i).ColumnName)
        Next
        CmbItems.SelectedIndex = 0
    End Function
    ''' <summary>
    ''' Fills grdDetails from the first table of DS, adds captions, formats cells by column name,
    ''' hides repeated group values and appends a Grand Total row. Qty, ShipQty and Balance are
    ''' summed as the rows are written.
    ''' </summary>
    Private Function LoadBookedOrder()
        Dim i As Integer
        Dim j As Integer
        Dim t As Integer
        Dim balQty As Double
        Dim jobQty As Double
        Dim shipqty As Double
        Dim BalCol As Integer
        Dim Col As Integer
        Dim ShipCol As Integer
        Dim Value As Object
        With grdDetails
            ' Grid row 0 is the header. Grid row t and column j map to table row t-1 and column
            ' j-1, which is why every table index below subtracts one.
            .MaxCols = DS.Tables(0).Columns.Count
            .MaxRows = DS.Tables(0).Rows.Count
            ' Freezing two columns keeps the light-blue and lavender key columns visible while
            ' scrolling.
            .ColsFrozen = 2
            For i = 1 To DS.Tables(0).Columns.Count
                .Col = i
                .Row = 0
                ' Only the listed names get friendly captions. Perc becomes "Ship %", and any
                ' other name is shown as it stands.
                Select Case DS.Tables(0).Columns(i - 1).ColumnName
                    Case "OrderNo"
                        .Text = "Order No"
                    Case "OrderDt"
                        .Text = "Order Date"
                    Case "ShipMode"
                        .Text = "Ship Mode"
                    Case "Qty"
                        .Text = "Order Quantity"
                    Case "ShipQty"
                        .Text = "Shipped Quantity"
                    Case "ShipDate"
                        .Text = "Ship Date"
                    Case "Dest"
                        .Text = "Destination"
                    Case "Balance"
                        .Text = "Balance Quantity"
                    Case "Curr"
                        .Text = "Currency"
                    Case "ArtNo"
                        .Text = "Art No"
                    Case "Unit"
                        .Text = "UOM"
                    Case Else
                        .Text = IIf(DS.Tables(0).Columns(i - 1).ColumnName = "Perc", "Ship %", DS.Tables(0).Columns(i - 1).ColumnName)
                End Select

            Next

            For t = 1 To DS.Tables(0).Rows.Count
                For j = 1 To DS.Tables(0).Columns.Count
                    .Col = j
                    .Row = t
                    If j = 1 Then
                        .BackColor = Color.LightBlue
                    ElseIf j = 2 Then
                        .BackColor = Color.Lavender
                    End If
                    Value = DS.Tables(0).Rows(t - 1).Item(j - 1)
                    ' On the first row the group fields are seeded from that row's values. The
                    ' comparisons below then see no change, and row 1 still shows black text
                    ' because their t > 1 test fails.
                    If t = 1 Then
                        Select Case LCase(Trim(DS.Tables(0).Columns(j - 1).ColumnName))
                            Case "company"
                                Company = Trim(Value.ToString)
                            Case "buyer"
                                Buyer = Trim(Value.ToString)
                            Case "season"
                                Season = Trim(Value.ToString)
                            Case "ipono"
                                IpoNo = Val(Value)
                        End Select
                    End If
                    ' Column names are compared in lower case, so the casing the query returns
                    ' does not matter.
                    Select Case LCase(DS.Tables(0).Columns(j - 1).ColumnName)
                        ' Perc and Status cells take their colour from the row's Status text:
                        ' Partial is yellow with black text, Full is green, Short is blue and Nil
                        ' is red. Any other status keeps white text on the existing background.
                        ' Item("Status") requires a Status column in the booked result.
                        Case LCase("Perc"), LCase("Status")
                            .ForeColor = Color.White
                            Select Case DS.Tables(0).Rows(t - 1).Item("Status").ToString
                                Case "Partial"
                                    .BackColor = Color.Yellow
                                    .ForeColor = Color.Black
                                Case "Full"
                                    .BackColor = Color.Green
                                Case "Short"
                                    .BackColor = Color.Blue
                                Case "Nil"
                                    .BackColor = Color.Red
                            End Select
                            .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                        ' Each of Balance, Qty and ShipQty records its grid column for the totals
                        ' row and adds the cell's numeric value to a running sum. For example, Qty
                        ' values of 100 and 250 leave jobQty at 350.
                        Case LCase("Balance")
                            BalCol = .Col
                            .CellType = FPSpread.CellTypeConstants.CellTypeNumber
                            .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                            .TypeNumberDecPlaces = 0
                            .Text = Val(DS.Tables(0).Rows(t - 1).Item(j - 1))
                            balQty += Val(.Text)
                        Case LCase("Qty")
                            .FontBold = True
                            Col = .Col
                            .CellType = FPSpread.CellTypeConstants.CellTypeNumber
                            .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                            .TypeNumberDecPlaces = 0
                            .Text = Val(DS.Tables(0).Rows(t - 1).Item(j - 1))
                            jobQty += Val(.Text)
                        Case LCase("shipqty")
                            .FontBold = True
                            ShipCol = .Col
                            .CellType = FPSpread.CellTypeConstants.CellTypeNumber
                            .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                            .TypeNumberDecPlaces = 0
                            .Text = Val(DS.Tables(0).Rows(t - 1).Item(j - 1))
                            shipqty += Val(.Text)
                        ' CDate needs a value it can convert to a date; otherwise it raises an
                        ' error.
                        Case LCase("shipdt")
                            .FontBold = True
                            .ColWidth(j) = 9
                            .CellType = FPSpread.CellTypeConstants.CellTypeDate
                            .TypeDateFormat = FPSpread.TypeDateFormatConstants.TypeDateFormatDDMMYY
                            .TypeDateSeparator = 47
                            .Text = CDate(Value).ToShortDateString
                            .FontBold = True
                        ' Repeat hiding for the group columns. For buyers A, A, B, row 1 is black,
                        ' row 2 has its text painted in the cell's own background so it
                        ' disappears, and row 3 is black and Buyer becomes B.
                        Case LCase("company")
                            If LCase(Company) <> LCase(Value.ToString) Then
                                .ForeColor = Color.Black
                                Company = Value.ToString
                            ElseIf t > 1 Then
                                ' BackColor here is the cell's current background, so the text
                                ' blends with whatever colour this cell already has.
                                .ForeColor = .BackColor
                            Else
                                .ForeColor = Color.Black
                            End If
                        Case LCase("buyer")
                            If LCase(Buyer) <> LCase(Value.ToString) Then
                                .ForeColor = Color.Black
                                Buyer = Value.ToString
                            ElseIf t > 1 Then
                                .ForeColor = .BackColor
                            Else
                                .ForeColor = Color.Black
                            End If
                        Case LCase("garment")
                            .Text = Value
                            .ColWidth(.Col) = 20
                        Case LCase("Style")
                            .Text = Value
                            .ColWidth(.Col) = 15
                        Case LCase("season")
                            If LCase(Season) <> LCase(Value.ToString) Then
                                .ForeColor = Color.Black
                                Season = Value.ToString
                            ElseIf t > 1 Then
                                .ForeColor = .BackColor
                            Else
                                .ForeColor = Color.Black
                            End If
                        ' IpoNo is compared as a number through Val, not as case-folded text like
                        ' the other group fields.
                        Case LCase("ipono")
                            If IpoNo <> Val(Value) Then
                                .ForeColor = Color.Black
                                IpoNo = Val(Value)
                            ElseIf t > 1 Then
                                .ForeColor = .BackColor
                            Else
                                .ForeColor = Color.Black
                            End If
                        Case LCase("rate")
                            .CellType = FPSpread.CellTypeConstants.CellTypeNumber
                            .TypeNumberDecPlaces = 4
                            .Text = Val(DS.Tables(0).Rows(t - 1).Item(j - 1))
                    End Select
                    ' This runs after the Select, so it replaces any text set in the cases above
                    ' with the raw value. The cell type, decimals and alignment chosen there still
                    ' apply.
                    .Text = Value
                Next
            Next
            ' Adds the totals row below the data. Its layout depends on the Qty, ShipQty and
            ' Balance columns having been met in the loop, because their indexes come from there.
            .MaxRows = .MaxRows + 1
            .Row = .MaxRows
            ' The label spans from column 1 up to the column before Qty. For example, if Qty is
            ' grid column 6, "Grand Total" covers columns 1 to 5.
            .AddCellSpan(1, .MaxRows, Col - 1, 1)
            .Col = 1
            .Text = "Grand Total"
            .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
            .FontBold = True
            .Row = .MaxRows
            .Col = Col
            .Text = Val(jobQty)
            .FontBold = True
            .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
            .Col = ShipCol
            .Text = Val(shipqty)
            .FontBold = True
            .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
            .Col = BalCol
            .Text = Val(balQty)
            .FontBold = True
            .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
        End With
    End Function
    ''' <summary>
    ''' Fills grdDetails from the pending table with raw column names as captions, except Perc,
    ''' which becomes "Pending %". There is no totals row and no first-row seeding. The group fields
    ''' keep whatever an earlier load left, but row 1 always shows because the i &gt; 1 test fails
    ''' when the values match.
    ''' </summary>
    Private Function LoadPendingOrder()
        Dim i As Integer
        Dim j As Integer
        Dim Value As Object
        Dim Ship As Double
        With grdDetails
            .MaxCols = DS.Tables(0).Columns.Count
            .MaxRows = DS.Tables(0).Rows.Count
            .ColsFrozen = 2
            For i = 1 To DS.Tables(0).Columns.Count
                .Col = i
                .Row = 0
                .Text = IIf(DS.Tables(0).Columns(i - 1).ColumnName = "Perc", "Pending %", DS.Tables(0).Columns(i - 1).ColumnName)
            Next

            For i = 1 To DS.Tables(0).Rows.Count
                For j = 1 To DS.Tables(0).Columns.Count
                    .Col = j
                    .Row = i
                    If j = 1 Then
                        .BackColor = Color.LightBlue
                    ElseIf j = 2 Then
                        .BackColor = Color.Lavender
                    End If
                    Value = DS.Tables(0).Rows(i - 1).Item(j - 1)
                    Select Case LCase(DS.Tables(0).Columns(j - 1).ColumnName)
                        ' The bands are tested in order, so shared edges go to the higher band. 80
                        ' is red, 50 is blue, 30 is yellow with black text, and 25 or 120 fall
                        ' through to green.
                        Case LCase("perc")
                            .ForeColor = Color.White
                            Ship = Val(Value)
                            If Ship >= 80 And Ship <= 100 Then
                                .BackColor = Color.Red
                            ElseIf Ship >= 50 And Ship <= 80 Then
                                .BackColor = Color.Blue
                            ElseIf Ship >= 30 And Ship <= 50 Then
                                .BackColor = Color.Yellow
                                .ForeColor = Color.Black
                            Else
                                .BackColor = Color.Green
                            End If
                            .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                        Case LCase("Balance")
                            .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                        Case LCase("OrderQty")
                            .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                            .FontBold = True
                        Case LCase("shipqty")
                            .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                            .FontBold = True
                        ' CDate needs a value it can convert to a date; otherwise it raises an
                        ' error.
                        Case LCase("shipdt")
                            .FontBold = True
                            .ColWidth(j) = 9
                            .CellType = FPSpread.CellTypeConstants.CellTypeDate
                            .TypeDateFormat = FPSpread.TypeDateFormatConstants.TypeDateFormatDDMMYY
                            .TypeDateSeparator = 47
                            .Text = CDate(Value).ToShortDateString
                            .FontBold = True
                        Case LCase("AvailDays")
                            .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                        ' Same repeat hiding as in LoadBookedOrder: a value equal to the previous
                        ' row's is painted in the cell background, and a new value is shown in
                        ' black and stored for the next row.
                        Case LCase("company")

                            If LCase(Company) <> LCase(Value.ToString) Then
                                .ForeColor = Color.Black
                                Company = Value.ToString
                            ElseIf i > 1 Then
                                .ForeColor = .BackColor
                            Else
                                .ForeColor = Color.Black
                            End If
                        Case LCase("buyer")
                            If LCase(Buyer) <> LCase(Value.ToString) Then
                                .ForeColor = Color.Black
                                Buyer = Value.ToString
                            ElseIf i > 1 Then
                                .ForeColor = .BackColor
                            Else
                                .ForeColor = Color.Black
                            End If
                        Case LCase("season")
                            If LCase(Season) <> LCase(Value.ToString) Then
                                .ForeColor = Color.Black
                                Season = Value.ToString
                            ElseIf i > 1 Then
                                .ForeColor = .BackColor
                            Else
                                .ForeColor = Color.Black
                            End If
                        Case LCase("ipono")
                            If IpoNo <> Val(Value) Then
                                .ForeColor = Color.Black
                                IpoNo = Val(Value)
                            ElseIf i > 1 Then
                                .ForeColor = .BackColor
                            Else
                                .ForeColor = Color.Black
                            End If
                    End Select
                    ' This replaces the date string written in the shipdt case with the raw value;
                    ' the date cell type set there stays in effect.
                    .Text = Value
                Next
            Next

        End With
    End Function
End Class
