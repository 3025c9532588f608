' Loads a saved daily production sheet back into the form for viewing or editing. GetEditDS calls
' a stored procedure and turns its XML result into a multi-table DataSet. LoadGrid names that
' DataSet's tables, copies it into ProductionDS and lays out three grid rows per work order and
' colour line. DailyProdHelp lets the user pick a sheet, fills the header boxes with separate
' queries, then calls Retrieve_Edit and locks the form. ProdNoHelp fills the shared StrColName,
' StrColCap, StrColWidth and HelpQry values before it shows frmHelp, and returns whatever HelpDT
' holds afterwards.
Option Strict Off
Option Explicit On

Partial Public Class formStyleProdEntry
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Returns True only when it reaches the end; each early Exit Function leaves the default
	''' False. Other code depends on the layout it builds: three grid rows per line and the size
	''' columns taken from ColSizes.
	''' </summary>
	Private Function LoadGrid() As Boolean
        Dim objDS As New DataSet
        Dim size, strColor As String
        Dim ListQty, listTotClose, listTotAmt As Double

        ' The sheet is chosen by txtProdNo.Tag, TxtProcess.Tag and TxtStyleh, so those must be set
        ' before this call.
        objDS = GetEditDS()
        If objDS.Tables.Count = 0 Then
            MsgBox("Records not Found.", MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End If
        ' The result comes in pairs: a one-cell table holding a name, followed by the table it
        ' names. With 10 tables, i runs 0, 2, 4, 6, so tables 1, 3, 5 and 7 get their names. The
        ' last two tables are left unnamed and are later reached by index.
        For i As Integer = 0 To objDS.Tables.Count - 3 Step 2
            objDS.Tables(i + 1).TableName = Trim(objDS.Tables(i).Rows(0).Item(0))
        Next
        ' If all three optional header tables are present but there are fewer than 10 tables in
        ' all, the sheet is treated as having no detail records.
        If objDS.Tables.Count < 10 Then
            If objDS.Tables.Contains("CurrUnit") Then
                If objDS.Tables.Contains("Worker") Then
                    If objDS.Tables.Contains("Issued") Then
                        MsgBox("Records not found.", MsgBoxStyle.Information, Me.Text)
                        Exit Function
                    End If
                End If
            End If
        End If
        ' The copy keeps the loaded data in ProductionDS, apart from objDS, which is used to build
        ' the grid.
        Me.ProductionDS = objDS.Copy()
        LoadListNew(objDS)
        SetFontBold()
        ' A table named "Size" must have come from the pairing loop, or this line and the size
        ' loop below fail.
        Me.AlignGrid(objDS.Tables("Size"), False)
        If objDS.Tables.Contains("CurrUnit") Then
            Me.txtCurrUnit.Text = Trim(objDS.Tables("CurrUnit").Rows(0).Item("CurrUnit"))
            Me.txtCurrUnit.Tag = Val(objDS.Tables("CurrUnit").Rows(0).Item("CurrID"))
        End If
        If objDS.Tables.Contains("Worker") Then
            ' When there is no Worker table, both counts show 0 rather than keeping earlier
            ' values.
            Me.TxtPresent.Text = Val(objDS.Tables("Worker").Rows(0).Item("Preworker"))
            Me.Txtabsent.Text = Val(objDS.Tables("Worker").Rows(0).Item("Absworker"))
        Else
            Me.TxtPresent.Text = 0
            Me.Txtabsent.Text = 0
        End If
        If objDS.Tables.Contains("Issued") Then
            Me.txtIssUnit.Text = Trim(objDS.Tables("Issued").Rows(0).Item("IssuedTo"))
            Me.txtIssUnit.Tag = Val(objDS.Tables("Issued").Rows(0).Item("IssuedID"))
        End If
        With grdDetails


            ' Clearing the grid first means each call rebuilds it from nothing, so lines are not
            ' appended to an earlier load.
            .MaxRows = 0
            Dim Rw As Integer
            ' Table Count-2 holds one row per work order and colour, and each of its rows becomes
            ' a block of three grid rows.
            For Ctr As Long = 0 To objDS.Tables(objDS.Tables.Count - 2).Rows.Count - 1
                .GridColor = Color.Black
                Rw = .MaxRows
                ' In each block, Rw+1 is the order row, Rw+2 the issue row and Rw+3 the balance
                ' row. Every cell below is addressed by these offsets.
                .MaxRows = .MaxRows + 3

                .Col = 0 : .Row = Rw + 2
                .Text = "Issue Qty"
                .ForeColor = Color.Indigo

                .Col = 0 : .Row = Rw + 3
                .Text = "Bal Qty"
                .ForeColor = Color.SteelBlue

                .Col = 0 : .Row = Rw + 1
                .Text = "Order Qty"
                .ForeColor = Color.Indigo


                .Col = 1 : .Row = Rw + 2
                .Text = ""
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .ForeColor = Color.Blue


                .Col = 1 : .Row = Rw + 3
                .Text = ""
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText


                .Col = 1 : .Row = Rw + 1
                .Text = Trim(objDS.Tables(objDS.Tables.Count - 2).Rows(Ctr).Item("Wono"))
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .ForeColor = Color.Indigo

                .Col = 2 : .Row = Rw + 2
                .Text = ""
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .ForeColor = Color.Blue

                .Col = 2 : .Row = Rw + 3
                .Text = ""
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText

                ' The colour is the caption of a checkbox on the order row. Its checked state is
                ' set further down from the quantities.
                .Col = 2 : .Row = Rw + 1
                .CellType = FPSpread.CellTypeConstants.CellTypeCheckBox
                .TypeCheckText = Trim(objDS.Tables(objDS.Tables.Count - 2).Rows(Ctr).Item("Color"))
                .TypeCheckTextAlign = FPSpread.TypeCheckTextAlignConstants.TypeCheckTextAlignRight
                .ForeColor = Color.Indigo

                ' The line name is editable, and its LineId is kept in CellTag so the id can be
                ' read back from the cell.
                .Col = 3 : .Row = Rw + 2
                .Text = Trim(objDS.Tables(objDS.Tables.Count - 2).Rows(Ctr).Item("LineName"))
                .CellTag = Trim(objDS.Tables(objDS.Tables.Count - 2).Rows(Ctr).Item("LineId"))
                .CellType = FPSpread.CellTypeConstants.CellTypeEdit
                .BackColor = Color.Lavender
                .ForeColor = Color.Blue

                .Col = 3 : .Row = Rw + 3
                .Text = ""
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .ForeColor = Color.SteelBlue
                .Col = 3 : .Row = Rw + 1
                .Text = ""
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText

                .Col = 4 : .Row = Rw + 2
                .Text = Trim(objDS.Tables(objDS.Tables.Count - 2).Rows(Ctr).Item("Wrkd"))
                .CellType = FPSpread.CellTypeConstants.CellTypeNumber
                .TypeNumberDecPlaces = 0
                .BackColor = Color.Lavender
                .ForeColor = Color.Blue

                .Col = 4 : .Row = Rw + 3
                .Text = ""
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .ForeColor = Color.SteelBlue
                .Col = 4 : .Row = Rw + 1
                .Text = ""
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText

                ' The totals are reset for each block, so each line gets its own sums across
                ' sizes.
                ListQty = 0 : listTotClose = 0 : listTotAmt = 0
                Dim WoNo As Integer
                Dim col As Integer
                For col = 0 To objDS.Tables("Size").Rows.Count - 1
                    size = objDS.Tables("Size").Rows(col).Item("ASize")
                    WoNo = objDS.Tables(objDS.Tables.Count - 2).Rows(Ctr).Item("WoNo")
                    strColor = objDS.Tables(objDS.Tables.Count - 2).Rows(Ctr).Item("color")
                    Dim Rows() As DataRow
                    With objDS.Tables(objDS.Tables.Count - 1)
                        ' Finds the detail row in the last table for this work order, colour and
                        ' size. Only the first match is used.
                        Rows = .Select(" Wono = '" & WoNo.ToString & "' and Color = '" & strColor & "' and ASize = '" & size & "'")
                    End With
                    If Rows.Length > 0 Then
                        .Row = Rw + 1
                        ' ColSizes maps the position of a size in the Size table to its grid
                        ' column, so both must list sizes in the same order.
                        .Col = ColSizes(col).SizeCol
                        .Text = Val(Rows(0).Item("TotalQty"))
                        .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                        .ForeColor = Color.Red
                        .BackColor = Color.LightGray
                        .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                        .Row = Rw + 2
                        .Col = ColSizes(col).SizeCol
                        .Text = Val(Rows(0).Item("EnterQty"))
                        ' CellTag 1 marks a size cell that has data and can be edited, unlike the
                        ' "X" cells below.
                        .CellTag = 1
                        .CellType = FPSpread.CellTypeConstants.CellTypeNumber
                        .ForeColor = Color.DarkGreen
                        .BackColor = Color.White
                        .TypeNumberDecPlaces = 0
                        .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                        .TypeNumberMin = 0

                        .Row = Rw + 3
                        .Col = ColSizes(col).SizeCol
                        ' A negative balance is shown as 0 in the cell, and listTotAmt adds the
                        ' cells as shown. For example, balances of 5 and -3 show as 5 and 0, and
                        ' the total shows 5.
                        If Val(Rows(0).Item("BalQty")) > 0 Then
                            .Text = Val(Rows(0).Item("BalQty"))
                        Else : .Text = 0
                        End If
                        .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                        .ForeColor = Color.Blue
                        .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                        ListQty = ListQty + Val(Rows(0).Item("TotalQty"))
                        listTotClose = listTotClose + Val(Rows(0).Item("EnterQty"))
                        listTotAmt = listTotAmt + Val(.Text)
                    Else
                        ' A size that this line does not have gets "X" in all three rows as static
                        ' text, and it adds nothing to the totals.
                        .Row = Rw + 1
                        .Col = ColSizes(col).SizeCol
                        .Text = "X"
                        .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                        .ForeColor = Color.Red
                        .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                        .Row = Rw + 2
                        .Col = ColSizes(col).SizeCol
                        .Text = "X"
                        .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                        .ForeColor = Color.DarkGreen
                        .TypeNumberDecPlaces = 0
                        .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                        .TypeNumberMin = 0

                        .Row = Rw + 3
                        .Col = ColSizes(col).SizeCol
                        .Text = "X"
                        .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                        .ForeColor = Color.Blue
                        .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    End If
                Next
                ' For example, sizes with TotalQty 10 and 5 and EnterQty 4 and 7 give an order
                ' total of 15 and an issue total of 11 in this column.
                .Col = COLADDTOTAL : .Row = Rw + 2
                .Text = Val(listTotClose)
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .TypeNumberDecPlaces = 0
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .ForeColor = Color.DarkGreen

                ' listTotAmt already holds the displayed balances, which are never negative, so
                ' this check only matters when it is 0.
                .Col = COLADDTOTAL : .Row = Rw + 3
                If Val(listTotAmt) > 0 Then
                    .Text = Val(listTotAmt)
                Else : .Text = 0
                End If
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .ForeColor = Color.Blue
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                .Col = COLADDTOTAL : .Row = Rw + 1
                If Val(ListQty) > 0 Then
                    .Text = Val(ListQty)
                Else : .Text = 0
                End If
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .ForeColor = Color.Red
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                ' The COLTOTAL issue cell takes EnterQty from the line's own row, not the per-size
                ' sum, and it stays editable with a minimum of 0.
                .Col = COLTOTAL : .Row = Rw + 2
                .Text = Val(objDS.Tables(objDS.Tables.Count - 2).Rows(Ctr).Item("EnterQty"))
                .CellType = FPSpread.CellTypeConstants.CellTypeNumber
                .TypeNumberDecPlaces = 0
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .ForeColor = Color.DarkGreen
                .TypeNumberMin = 0

                .Col = COLTOTAL : .Row = Rw + 3
                .Text = 0
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .ForeColor = Color.Blue
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .Col = COLTOTAL : .Row = Rw + 1
                If Val(objDS.Tables(objDS.Tables.Count - 2).Rows(Ctr).Item("TotalQty")) > 0 Then
                    .Text = Val(objDS.Tables(objDS.Tables.Count - 2).Rows(Ctr).Item("TotalQty"))
                Else : .Text = 0
                End If
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .ForeColor = Color.Red
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .Col = 2 : .Row = Rw + 1
                ' The line's checkbox is ticked when any size has an order quantity or the line
                ' has an entered quantity. Otherwise it is cleared.
                If Val(ListQty) > 0 Or Val(objDS.Tables(objDS.Tables.Count - 2).Rows(Ctr).Item("EnterQty")) > 0 Then
                    .Text = 1
                Else : .Text = 0
                End If

                .Col = COLRETURN : .Row = Rw + 2
                .Text = Val(objDS.Tables(objDS.Tables.Count - 2).Rows(Ctr).Item("ReturnQty"))
                ' The return quantity can be edited only when ProdSlno is above 1. For 0 or 1 it
                ' is shown as static text.
                If Val(objDS.Tables(objDS.Tables.Count - 2).Rows(Ctr).Item("ProdSlno")) > 1 Then
                    .CellType = FPSpread.CellTypeConstants.CellTypeNumber
                    .TypeNumberDecPlaces = 0
                Else
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                End If
                .ForeColor = Color.DarkGreen
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .Col = COLRETURN : .Row = Rw + 3
                .Text = ""
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .ForeColor = Color.Blue
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .Col = COLRETURN : .Row = Rw + 1
                .Text = ""
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .ForeColor = Color.Red
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
            Next
        End With
        ' Quantity gets one entry per grid column, from 0 to MaxCols, sized to the grid as it
        ' stands after loading.
        ReDim Quantity(grdDetails.MaxCols)
        Dim P As Integer
        For P = 0 To UBound(Quantity)
            ' The Dim with bounds runs on each pass, so every column gets its own zeroed array of
            ' MaxRows+1 integers.
            Dim TempArr(grdDetails.MaxRows) As Integer
            Quantity(P) = TempArr
        Next
        LoadGrid = True
    End Function
	
	''' <summary>
	''' Val of an empty Tag gives 0, so missing selections send 0 for the sheet and process ids.
	''' </summary>
	Private Function GetEditDS() As DataSet
        Dim rsTemp As New DataSet
        Dim xmldoc As New Xml.XmlDocument
        Dim obj As New WovenServ.WovenService
        Dim param1, param2, param3 As New WovenServ.SqlParameter
        param1.ParameterName = "@ProdNo"
        param1.DbType = WovenServ.DbType.Int64
        param1.Value = Val(txtProdNo.Tag)

        param2.ParameterName = "@ProdProcessId"
        param2.DbType = WovenServ.DbType.Int64
        param2.Value = Val(TxtProcess.Tag)
        param3.ParameterName = "@Style"

        param3.DbType = WovenServ.DbType.String
        param3.Value = Trim(TxtStyleh.Text)

        Dim xmlstr As String
        ' The service returns XML. It is reparsed and converted by cnvtToDs, so the table order
        ' follows the stored procedure's result sets.
        xmlstr = obj.FillDatasetFromProcedure("SH_DlyProdEdit", _
                                    New WovenServ.SqlParameter() {param1, param2, param3}).OuterXml
        xmldoc.LoadXml(xmlstr)
        rsTemp = cnvtToDs(xmldoc)

        Return rsTemp
    End Function
	
	''' <summary>
	''' Runs only when Optype is empty. It fills the header from the chosen sheet and then loads the
	''' details through Retrieve_Edit.
	''' </summary>
	Private Sub DailyProdHelp()
        If Optype <> "" Then Exit Sub
        Dim Str As String
        Dim hDT As DataTable
        Dim Rs As DataSet

        ' The filter starts with "And" because SheetNo_Help appends it to its own query, limiting
        ' the list to this work order, this process and type 'D' sheets.
        Str = " And WoNo = " & Val(ColNames.WoNo) & " And ProdProcessId = " & Val(ColNames.ProdProcessId) & " And Type = 'D'"
        hDT = New DataTable
        hDT = SheetNo_Help(Str, False, Trim(txtProdNo.Text))
        ' When nothing is picked or found, the form is left unchanged.
        If Not hDT.Rows.Count = 0 Then
            txtProdNo.Text = Val(hDT.Rows(0)("ProdNo"))
            dtpProdDt.Text = Trim(hDT.Rows(0)("ProdDt"))
            txtRemarks.Text = Trim(hDT.Rows(0)("Remarks"))
            ' The date is set twice, and the PoDt value is the one that stays.
            dtpProdDt.Text = hDT.Rows(0)("PoDt")

            ' Each inner Try swallows its errors and leaves the boxes it could not fill unchanged.
            ' A failure in the unit query skips the worker query, but the issued-to query still
            ' runs.
            Try
                Dim obj As New WovenServ.WovenService
                Dim str1, xmlstr As String
                Try
                    str1 = " Select G.AccName as CurrUnit,G.AccId as CurrID from " & _
                    " tblDlyProdhdr H,tblGenMst G  Where H.CurrUnitID = G.AccID And ProdNo = " & Val(txtProdNo.Text)
                    xmlstr = obj.ExecuteQuery(str1).OuterXml
                    Rs = GetDataSet(xmlstr)
                    If Rs.Tables.Count > 0 Then
                        Me.txtCurrUnit.Text = Trim(Rs.Tables(0).Rows(0).Item("CurrUnit"))
                        Me.txtCurrUnit.Tag = Val(Rs.Tables(0).Rows(0).Item("CurrID"))
                    End If
                    ' The worker counts are matched on the header's process, work order and unit,
                    ' and on the date as dd/MM/yyyy text, which matches SQL Server's style 103
                    ' format.
                    str1 = " select Preworker,Absworker from tbldlyProdworkerdtl WHERE  ProdProcessId = ( SELECT dISTINCT ProdProcessId FROM TBLDLYPRODHDR WHERE ProdNo =" & Val(txtProdNo.Text) & ") and WONO" & vbTab & "= (SELECT  dISTINCT WONO" & vbTab & "FROM TBLDLYPRODHDR WHERE ProdNo = " & Val(txtProdNo.Text) & ") and CurrUnitID = (select distinct CurrUnitID from TBLDLYPRODHDR WHERE ProdNo = " & Val(txtProdNo.Text) & ") and convert(varchar(10),wdate,103) = '" & Format(dtpProdDt.Value, "dd/MM/yyyy") & "' order by  CONVERT(VARCHAR(10),Wdate,103) desc"
                    xmlstr = obj.ExecuteQuery(str1).OuterXml
                    Rs = GetDataSet(xmlstr)
                    ' A table with no rows throws on Rows(0). The empty Catch absorbs that, so the
                    ' counts keep their old values rather than becoming 0.
                    If Rs.Tables.Count > 0 Then
                        Me.TxtPresent.Text = Val(Rs.Tables(0).Rows(0).Item("Preworker"))
                        Me.Txtabsent.Text = Val(Rs.Tables(0).Rows(0).Item("Absworker"))
                    Else
                        Me.TxtPresent.Text = 0
                        Me.Txtabsent.Text = 0
                    End If
                Catch ex As Exception

                End Try
                ' Runs on its own so the issued-to unit can load even when the unit or worker
                ' lookups fail.
                Try
                    str1 = " Select G.AccName as IssuedTo,G.AccId as IssuedID from " & _
                    " tblDlyProdhdr H,tblGenMst G  Where H.IssuedTo = G.AccID And ProdNo = " & Val(txtProdNo.Text)
                    xmlstr = obj.ExecuteQuery(str1).OuterXml
                    Rs = GetDataSet(xmlstr)
                    If Rs.Tables.Count > 0 Then
                        txtIssUnit.Text = Trim(Rs.Tables(0).Rows(0).Item("IssuedTo"))
                        txtIssUnit.Tag = Val(Rs.Tables(0).Rows(0).Item("IssuedID"))
                    End If
                Catch ex As Exception

                End Try
            Catch ex As Exception

            End Try


            ' The form is locked for edit or delete only after Retrieve_Edit reports success.
            ' Otherwise the header fields stay filled but the form is not locked.
            If Retrieve_Edit(Val(txtProdNo.Text)) Then
                ToolbarWhenEditOrDelete(tbrGeneral)

                Ena_Det(False)

                Ena_Head(False)
                ChangeCellType(False)

            End If
        End If

    End Sub
	
	''' <summary>
	''' strCond is appended after "Where ProdNo &lt;&gt; 0", so it must begin with "And" or be
	''' empty. DefText is passed to the help form as its starting text.
	''' </summary>
	Public Function ProdNoHelp(ByVal strCond As String, Optional ByVal blnPur As Boolean = False, Optional ByVal DefText As String = "") As DataTable
        Dim Str As String
        Dim hlpCtrl As frmHelp
        Dim Rsgrn As DataTable
        ' ProdDt is returned twice: formatted as dd/mm/yyyy text and, as PoDt, in its raw form.
        Str = " Select distinct ProdNo, Convert(Varchar(10), ProdDt,103)as ProdDt, Convert(Varchar(10), DelDt,103) as DelDt,  Vendor, Remarks, ProdDt as PoDt, EntryType,Style,ProdName,ProdProcessId  " & _
        " From MultiProdView" & _
        " Where ProdNo <> 0 " & strCond & " Order By ProdNo Desc "
        ' The three arrays are shared with the help form setup and must each hold 10 entries, one
        ' for each selected column in the same order.
        ReDim StrColName(9)
        ReDim StrColCap(9)
        ReDim StrColWidth(9)
        StrColName(0) = "ProdNo" : StrColName(1) = "ProdDt" : StrColName(2) = "DelDt" : StrColName(3) = "Vendor" : StrColName(4) = "Remarks" : StrColName(5) = "PoDt" : StrColName(6) = "EntryType"
        StrColName(7) = "Style" : StrColName(8) = "ProdName" : StrColName(9) = "ProdProcessId"
        StrColCap(0) = "Prod No" : StrColCap(1) = "Prod Date" : StrColCap(2) = "Del Date" : StrColCap(3) = "Vendor" : StrColCap(4) = "Remarks" : StrColCap(6) = "Entry Type" : StrColCap(7) = "Style" : StrColCap(8) = "ProdName" : StrColCap(9) = "ProdProcessId"
        ' A width of 0 hides a column, so DelDt, Vendor, PoDt and EntryType are returned but not
        ' shown.
        StrColWidth(0) = 60 : StrColWidth(1) = 70 : StrColWidth(2) = 0 : StrColWidth(3) = 0 : StrColWidth(4) = 200 : StrColWidth(5) = 0 : StrColWidth(6) = 0
        ' Style is shown only when no style filter is entered. Once one is set, every row has the
        ' same style.
        If Trim(TxtStyleh.Text).Length = 0 Then
            StrColWidth(7) = 100
        Else
            StrColWidth(7) = 0
        End If
        ' ProdName is shown only while no process is selected, judged by a Tag of 0.
        If Val(TxtProcess.Tag) = 0 Then
            StrColWidth(8) = 100
        Else
            StrColWidth(8) = 0
        End If
        StrColWidth(9) = 0
        ' HelpQry holds the query text in shared state rather than passing it as an argument.
        HelpQry = Str
        hlpCtrl = New frmHelp
        ' The dialog opens only when PopulateControls returns True. In either case, HelpDT is read
        ' afterwards.
        If hlpCtrl.PopulateControls(0, "Sheet No Help", 1, DefText, True) = True Then
            hlpCtrl.ShowDialog()
        End If
        Try
            ' The table returned is whatever HelpDT holds at this point, which may include values
            ' left from earlier use.
            Rsgrn = HelpDT
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Costing Help")
        End Try
        Return Rsgrn
    End Function
End Class
