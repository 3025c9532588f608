' Fetches production data for the chosen buyer, style, process, IPO number and unit from a web
' service procedure, then fills the work-order list, the header boxes and an entry grid with three
' rows per color. RetrNew drives the flow: GetNewDS returns the dataset, RetrNew names its tables
' and keeps a copy in ProductionDS, and LoadListNew fills the list. LoadListNew then builds the
' grid through LoadGridNew when Optype is "New" and finally calls LoadHeader for the first work
' order. LoadGridNew places size quantities with ColSizes(K).SizeCol, one entry per Size row, and
' resizes Quantity to the finished grid.
Partial Public Class formStyleProdEntry
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#Region "dataset New"
    ''' <summary>
    ''' Builds the five procedure parameters from form controls. Val yields 0 for a blank or
    ''' non-numeric Tag or Text, so an unselected buyer, process, IPO number or unit is sent as 0
    ''' rather than raising an error.
    ''' </summary>
    Private Function GetNewDS() As DataSet
        Dim ProductionDrpServ As New WovenServ.WovenService
        Dim strParams(4) As WovenServ.SqlParameter
        Dim EmployeeParam As New WovenServ.SqlParameter
        Dim StyleParam As New WovenServ.SqlParameter
        Dim ProcessParam As New WovenServ.SqlParameter
        Dim IpoNoParam As New WovenServ.SqlParameter
        Dim UnitParam As New WovenServ.SqlParameter
        Dim xmlDoc As New Xml.XmlDocument
        Dim strSql As String
        Dim dSet As New DataSet
        EmployeeParam.ParameterName = "@BuyerId"
        EmployeeParam.DbType = WovenServ.DbType.Int64
        EmployeeParam.Value = Val(Me.txtBuyer.Tag)

        StyleParam.ParameterName = "@Style"
        StyleParam.DbType = WovenServ.DbType.String
        StyleParam.Value = Trim(TxtStyleh.Text)

        ProcessParam.ParameterName = "@ProcessId"
        ProcessParam.DbType = WovenServ.DbType.Int64
        ProcessParam.Value = Val(TxtProcess.Tag)

        IpoNoParam.ParameterName = "@IpoNo"
        IpoNoParam.DbType = WovenServ.DbType.Int64
        IpoNoParam.Value = Val(txtIpoNo.Text)

        UnitParam.ParameterName = "@UnitId"
        UnitParam.DbType = WovenServ.DbType.Int64
        UnitParam.Value = Val(txtProdUnit.Tag)

        strParams = New WovenServ.SqlParameter() {EmployeeParam, StyleParam, ProcessParam, IpoNoParam, UnitParam}

        ' The service result is taken as XML text and parsed again into an XmlDocument so that
        ' cnvtToDs can turn it into a DataSet.
        strSql = ProductionDrpServ.FillDatasetFromProcedure("SH_RetProdNew", strParams).OuterXml
        xmlDoc.LoadXml(strSql)
        dSet = cnvtToDs(xmlDoc)
        Return dSet
    End Function

    ''' <summary>
    ''' Returns True only when LoadListNew succeeds. Both early exits show a message first and then
    ''' return the Boolean default, False.
    ''' </summary>
    Private Function RetrNew() As Boolean
        Dim Dset As New DataSet
        Dset = GetNewDS()

        Dim I As Integer
        ' The procedure reports failures as a table named "Error" whose first row carries the text
        ' in its Message column.
        If Dset.Tables.Contains("Error") Then
            MsgBox(Dset.Tables("Error").Rows(0)("Message"), MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End If

        If Dset.Tables.Count = 0 Then
            MsgBox("Records not found.", MsgBoxStyle.Critical, Me.Text)
            Exit Function
        Else
            ' Tables arrive in pairs, and the first cell of each even-indexed table is the name of
            ' the table after it. For example, if table 0 holds "Color", table 1 is renamed Color
            ' and can be found by name later. This needs an even table count and at least one row
            ' in each even-indexed table.
            For I = 0 To Dset.Tables.Count - 1 Step 2
                Dset.Tables(I + 1).TableName = Dset.Tables(I).Rows(0)(0)
            Next

            ' The copy is taken after renaming, so ProductionDS keeps the named tables.
            ProductionDS = Dset.Copy()

            If LoadListNew(Dset) Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Fills the header boxes from the first WoNo row matching SelWono, so a work order with no
    ''' match fails at findSeleted(0). It then scrolls the grid to that work order's block and makes
    ''' it the active cell.
    ''' </summary>
    Private Function LoadHeader(ByVal ProdDs As DataSet, ByVal SelWono As Integer)
        Dim R As Integer
        Dim findSeleted As DataRow()
        findSeleted = ProdDs.Tables("WoNo").Select(" Wono = '" & SelWono.ToString & "'")
        txtIpoNo2.Text = findSeleted(0)("IpoNO")
        txtOrderNo.Text = findSeleted(0)("OrderNo")
        txtWoDate.Text = findSeleted(0)("WoDate")
        txtGarment.Text = findSeleted(0)("Garment")
        txtStyle.Text = findSeleted(0)("ArtNo")
        txtUnit.Text = findSeleted(0)("Unit")
        ' Only the first row of each three-row block holds the work order in column 1. With
        ' MaxRows = 9 the loop checks rows 1, 4 and 7.
        For R = 1 To Me.grdDetails.MaxRows Step 3
            Me.grdDetails.Col = 1
            Me.grdDetails.Row = R
            If Trim(Me.grdDetails.Text) = SelWono.ToString Then
                Me.grdDetails.TopRow = R
                Me.grdDetails.Focus()
                Me.grdDetails.Action = FPSpread.ActionConstants.ActionActiveCell
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Rebuilds the grid from scratch with one block per Color row: Order Qty, Issue Qty and Bal
    ''' Qty. It returns True on success. After a caught exception it returns Nothing, and
    ''' LoadListNew reads that as False.
    ''' </summary>
    Private Function LoadGridNew(ByVal ProdDs As DataSet)
        ' To Load The Product Details
        SetFontBold()

        Call AlignGrid(ProdDs.Tables("Size"), False)

        Dim I, K As Long
        Dim strWONo, CheckCond, ColorName As String
        Dim temTotal As Double
        Dim Rowscount As Long
        Dim WonoINTeger As Integer
        Dim ColorMatch() As DataRow
        strWONo = "" : Rowscount = 0

        With grdDetails
            ' Setting MaxRows to 0 drops all earlier blocks. Each pass adds three rows, and
            ' Rowscount keeps the block's offset, so the third color fills rows 7, 8 and 9.
            .MaxRows = 0
            For I = 0 To ProdDs.Tables("Color").Rows.Count - 1
                .GridColor = Color.Black
                Rowscount = .MaxRows
                .MaxRows = .MaxRows + 3

                .Col = 0
                .Row = Rowscount + 1
                .Text = "Order Qty"
                .ForeColor = Color.Indigo
                .Col = 0
                .Row = Rowscount + 2
                .Text = "Issue Qty"
                .ForeColor = Color.Indigo
                .Col = 0
                .Row = Rowscount + 3
                .Text = "Bal Qty"
                .ForeColor = Color.SteelBlue

                .Col = 1
                .Row = Rowscount + 1
                .Text = Trim(ProdDs.Tables("Color").Rows(I)("WoNo"))
                .CellType = 5
                .ForeColor = Color.Indigo
                .Col = 1
                .Row = Rowscount + 2
                .Text = ""
                .CellType = 5
                .ForeColor = Color.Blue
                .Col = 1
                .Row = Rowscount + 3
                .Text = ""
                .CellType = 5

                .Col = 2
                .Row = Rowscount + 1
                ' The first row of column 2 is a check cell captioned with the color name. It is
                ' ticked further down when the color has any quantity.
                .CellType = 10
                .TypeCheckText = Trim(ProdDs.Tables("Color").Rows(I)("Color"))
                .TypeCheckTextAlign = 1

                .ForeColor = Color.Indigo

                .Col = 2
                .Row = Rowscount + 2
                .Text = ""
                .CellType = 5
                .ForeColor = Color.Blue

                .Col = 2
                .Row = Rowscount + 3
                .Text = ""
                .CellType = 5

                .Col = 3
                .Row = Rowscount + 1
                .Text = ""
                .CellType = 5
                .Col = 3
                .Row = Rowscount + 2
                .Text = ""
                .CellType = 1
                .ForeColor = Color.Blue
                .BackColor = Color.Lavender

                .Col = 3
                .Row = Rowscount + 3
                .Text = ""
                .CellType = 5
                .ForeColor = Color.SteelBlue

                .Col = 4
                .Row = Rowscount + 1
                .Text = ""
                .CellType = 5
                .Col = 4
                .Row = Rowscount + 2
                .Text = ""
                .CellType = FPSpread.CellTypeConstants.CellTypeNumber
                .TypeNumberDecPlaces = 0
                .ForeColor = Color.Blue
                .BackColor = Color.Lavender
                .Col = 4
                .Row = Rowscount + 3
                .Text = ""
                .CellType = 5
                .ForeColor = Color.SteelBlue

                '*** Code For inserting quantities to the Grid Cells
                temTotal = 0
                ' For each size this looks up the Quantity row for the work order, color and size.
                ' If found, the order and balance rows show WoQty and the issue cell starts at 0
                ' with CellTag 1. If not, all three rows show "X" and CellTag is 0, so CellTag
                ' marks sizes that have an order quantity.
                Try
                    For K = 0 To ProdDs.Tables("Size").Rows.Count - 1
                        WonoINTeger = ProdDs.Tables("Color").Rows(I).Item("WoNo")
                        ColorName = ProdDs.Tables("Color").Rows(I).Item("Color")
                        strWONo = ProdDs.Tables("Size").Rows(K)("ASize")
                        ' Single quotes are doubled for the Select filter. For WoNo 1203, color
                        ' Men's Blue and size M this gives WoNo = '1203' and Color = 'Men''s Blue'
                        ' and ASize = 'M'.
                        CheckCond = " WoNo = '" & WonoINTeger.ToString & "' and Color = '" & Replace(ColorName, "'", "''") & "' and ASize = '" & Replace(strWONo, "'", "''") & "'"
                        ColorMatch = ProdDs.Tables("Quantity").Select(CheckCond)

                        .Row = Rowscount + 1
                        ' ColSizes needs at least as many entries as the Size table has rows, or
                        ' this index fails.
                        .Col = ColSizes(K).SizeCol
                        If ColorMatch.Length > 0 Then
                            .Text = Val(ColorMatch(0).Item("WoQty"))
                        Else
                            .Text = "X"
                        End If
                        .ForeColor = Color.Red
                        .BackColor = Color.LightGray
                        .CellType = 5
                        .TypeHAlign = 1

                        .Row = Rowscount + 2
                        .Col = ColSizes(K).SizeCol
                        If ColorMatch.Length > 0 Then
                            .Text = 0
                            .CellType = 13
                            .ForeColor = Color.DarkGreen
                            .BackColor = Color.White
                            .CellTag = 1
                        Else
                            .Text = "X"
                            .CellType = 5
                            .ForeColor = Color.DarkGreen
                            .CellTag = 0
                        End If
                        .TypeNumberDecPlaces = 0
                        .TypeNumberMin = 0
                        .TypeHAlign = 1

                        .Row = Rowscount + 3
                        .Col = ColSizes(K).SizeCol
                        .ForeColor = Color.Blue
                        If ColorMatch.Length > 0 Then
                            .Text = Val(ColorMatch(0).Item("WoQty"))
                            .CellType = 5
                            ' temTotal sums the order quantity over the matched sizes. With S =
                            ' 10, M missing and L = 15 it reaches 25, which goes into the first
                            ' row of COLADDTOTAL.
                            temTotal = temTotal + Val(ColorMatch(0).Item("WoQty"))
                        Else
                            .Text = "X"
                            .CellType = 5
                        End If
                        .TypeHAlign = 1
                    Next
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Function
                End Try

                Try
                    ' The issue and balance totals of the block start at 0 in both total columns.
                    .Col = COLADDTOTAL
                    .Row = Rowscount + 2
                    .Text = 0
                    .CellType = 5
                    .TypeNumberDecPlaces = 0
                    .TypeHAlign = 1

                    .ForeColor = Color.DarkGreen

                    .Col = COLADDTOTAL
                    .Row = Rowscount + 3
                    .Text = 0
                    .CellType = 5

                    .ForeColor = Color.Blue
                    .TypeHAlign = 1

                    .Col = COLADDTOTAL
                    .Row = Rowscount + 1
                    .Text = Val(temTotal)

                    .CellType = 5
                    .ForeColor = Color.Red
                    .TypeHAlign = 1

                    .Col = COLTOTAL
                    .Row = Rowscount + 2
                    .Text = 0
                    .CellType = 13
                    .TypeNumberDecPlaces = 0
                    .TypeHAlign = 1

                    .ForeColor = Color.DarkGreen

                    .Col = COLTOTAL
                    .Row = Rowscount + 3
                    .Text = 0
                    .CellType = 5

                    .ForeColor = Color.Blue
                    .TypeHAlign = 1

                    .Col = COLTOTAL
                    .Row = Rowscount + 1
                    ' COLTOTAL shows the color's own TotalQty field, which is separate from the
                    ' size sum in COLADDTOTAL.
                    .Text = Val(ProdDs.Tables("Color").Rows(I)("TotalQty"))

                    .CellType = 5
                    .ForeColor = Color.Red
                    .TypeHAlign = 1

                    ' The check cell is ticked when either the summed size quantity or TotalQty is
                    ' positive.
                    If ((Val(temTotal)) > 0 Or (Val(ProdDs.Tables("Color").Rows(I)("TotalQty")) > 0)) Then
                        .Col = 2
                        .Row = Rowscount + 1
                        .Text = 1
                    Else
                        .Text = 0
                    End If

                    .Col = COLRETURN
                    .Row = Rowscount + 2
                    .Text = 0
                    ' The issue cell of the return column gets the same editable cell type as the
                    ' size issue cells only when ProdSlNo is above 1. Otherwise it is a static
                    ' cell.
                    If (ProdDs.Tables("Color").Rows(I)("ProdSlNo") > 1) Then
                        .CellType = 13
                        .TypeNumberDecPlaces = 0
                    Else
                        .CellType = 5
                    End If
                    .ForeColor = Color.DarkGreen
                    .TypeHAlign = 1

                    .Col = COLRETURN
                    .Row = Rowscount + 3
                    .Text = ""
                    .CellType = 5
                    .ForeColor = Color.Blue
                    .TypeHAlign = 1

                    .Col = COLRETURN
                    .Row = Rowscount + 1
                    .Text = ""
                    .CellType = 5

                    .ForeColor = Color.Red
                    .TypeHAlign = 1
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Function
                End Try
            Next

        End With
        ' Quantity is a jagged array indexed as Quantity(col)(row) that matches grid coordinates
        ' from 0 to MaxCols and 0 to MaxRows. It is sized after all blocks exist, and ReDim
        ' without Preserve discards any earlier contents.
        ReDim Quantity(grdDetails.MaxCols)
        For I = 0 To UBound(Quantity)
            ReDim Quantity(I)(grdDetails.MaxRows)
        Next
        Return True
    End Function

    ''' <summary>
    ''' Worker counts fall back to 0 when the procedure returns no Worker table. When Optype is not
    ''' "New", the grid is left as it was but the header is still loaded.
    ''' </summary>
    Private Function LoadListNew(ByVal ProdDs As DataSet) As Boolean
        Dim I As Integer
        If ProdDs.Tables.Contains("Worker") Then
            TxtPresent.Text = Val(ProdDs.Tables("Worker").Rows(0)("Preworker"))
            Txtabsent.Text = Val(ProdDs.Tables("Worker").Rows(0)("Absworker"))
        Else
            TxtPresent.Text = 0
            Txtabsent.Text = 0
        End If
        ' Clear removes the columns as well as the items, so the single Wono column is not added
        ' twice on a reload.
        lstWono.Clear()
        lstWono.Items.Clear()
        lstWono.View = View.Details
        lstWono.ForeColor = Color.Red
        lstWono.FullRowSelect = True
        lstWono.GridLines = True
        lstWono.AllowColumnReorder = True
        lstWono.Columns.Add("Wono", 80, HorizontalAlignment.Left)
        For I = 0 To ProdDs.Tables("Wono").Rows.Count - 1
            lstWono.Items.Add(ProdDs.Tables("Wono").Rows(I)("Wono"))
        Next
        ' Selecting Items(0), and later reading Wono row 0 for LoadHeader, requires the Wono table
        ' to have at least one row.
        lstWono.Items(0).Selected = True
        lstWono.SelectedItems(0).BackColor = Color.Yellow
        If Me.Optype = "New" Then
            ' CBool turns the Object result into a Boolean, so Nothing returned after a grid-load
            ' exception becomes False and stops the load.
            If Not CBool(LoadGridNew(ProdDs)) Then Return False
        End If
        ' This runs after LoadGridNew, so the row search in LoadHeader scans the grid as it stands
        ' after this load.
        LoadHeader(ProdDs, ProdDs.Tables("Wono").Rows(0)("Wono"))

        Return True

    End Function

#End Region

#End Region

End Class
