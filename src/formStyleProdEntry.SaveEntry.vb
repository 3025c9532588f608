' Turns a production grid, laid out as three rows per color, into color and size rows and sends
' them with header values to the woven service. It also loads an existing entry back into the
' form. Save builds header, color and size tables and wraps each in its own "Root" DataSet. It
' passes each DataSet's XML as a parameter to a stored procedure chosen by Optype, and
' LoadDetailTable fills the color and size tables Save hands it. Save1 takes a second route: it
' packs all three tables into one "DailyProd" DataSet and adds a color filter string for
' NewDailyProdSave. Both save routes stop unless ValidToSave passes, and they call Init only after
' success.
Imports System.Data.SqlClient
Imports Target.Common
Imports Target.WovenServ
Partial Public Class formStyleProdEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Schema for one row per color-and-size quantity; ColorSlNo ties each row to its color row and
    ''' SizeSlNo orders the sizes within that color.
    ''' </summary>
    Private Function CreateSizeTable() As DataTable
        Dim dtb As DataTable = New DataTable("tblDlyProdSizeDtl")
        With dtb
            .Columns.Add("ProdNo", GetType(System.Int32))
            .Columns.Add("Color", GetType(System.String))
            .Columns.Add("ColorSlNo", GetType(System.Int32))
            .Columns.Add("SizeSlNo", GetType(System.Int32))
            .Columns.Add("ASize", GetType(System.String))
            .Columns.Add("nQty", GetType(System.Int64))
        End With
        Return dtb
    End Function
    ''' <summary>
    ''' Walks the grid in blocks of three rows: RowNo is the quantity row, RowNo - 1 holds the check
    ''' box, work order and color description, and row 0 holds size headings. ColorDT must already
    ''' have Wono, ProdNo, LineId, Wrkd, Color, ColorSlNo, TotQty, nRate, Amount and RetQty columns,
    ''' or assigning those fields throws. Results come back only through the two tables.
    ''' </summary>
    Private Function LoadDetailTable(ByRef ColorDT As DataTable, ByRef SizeDT As DataTable)
        With grdDetails
            Dim ColorSlNo, SizeSlNo, Col, RowNo As Integer
            Dim desColor As String
            Dim Datarow1, datarow2 As DataRow
            ColorSlNo = 0 : SizeSlNo = 0
            For RowNo = 2 To .MaxRows Step 3
                ' ColorSlNo advances for every block, skipped ones included, so numbers follow
                ' grid position: if the block at row 5 is invalid, the block at row 8 still gets
                ' ColorSlNo 3.
                ColorSlNo = ColorSlNo + 1
                SizeSlNo = 0
                If ValidRowSave((RowNo)) = True Then
                    .Row = RowNo - 1 : .Col = 2
                    'Process Size
                    If Val(.Text) = 1 Then
                        desColor = Trim(.TypeCheckText)
                        datarow2 = ColorDT.NewRow
                        .Col = 1
                        datarow2("Wono") = Val(.Text)
                        ' Only columns 5 up to COLADDTOTAL - 1 are read, and only cells with
                        ' CellTag 1 become rows, so SizeSlNo counts tagged sizes: tags on columns
                        ' 5 and 7 give SizeSlNo 1 and 2.
                        For Col = 5 To COLADDTOTAL - 1
                            .Row = RowNo : .Col = Col
                            If Val(.CellTag) = 1 Then
                                SizeSlNo = SizeSlNo + 1
                                Datarow1 = SizeDT.NewRow
                                ' New entries send -33 as ProdNo, the same value Save puts into
                                ' @ProdNo; edits use the number kept in txtProdNo.Tag.
                                If Optype = "New" Then
                                    Datarow1("ProdNo") = -33
                                Else
                                    Datarow1("ProdNo") = Val(txtProdNo.Tag)
                                End If
                                Datarow1("Color") = Trim(desColor)
                                Datarow1("ColorSlNo") = Val(ColorSlNo)
                                Datarow1("SizeSlNo") = Val(SizeSlNo)
                                ' The size name comes from header row 0 of the same column, so the
                                ' row must be set back to RowNo before the quantity is read.
                                .Row = 0 : .Col = Col
                                Datarow1("ASize") = Trim(.Text)
                                .Row = RowNo : .Col = Col
                                Datarow1("nQty") = Val(.Text)
                                SizeDT.Rows.Add(Datarow1)
                            End If
                        Next
                        '== Color Table
                        .Row = RowNo
                        If Optype = "New" Then
                            datarow2("ProdNo") = -33
                        Else
                            datarow2("ProdNo") = Val(txtProdNo.Tag)
                        End If
                        ' LineId is read from the CellTag of column 3, not its text, while Wrkd is
                        ' the numeric text of column 4.
                        .Col = 3 : datarow2("LineId") = Val(.CellTag)
                        .Col = 4 : datarow2("Wrkd") = Val(.Text)
                        datarow2("Color") = Trim(desColor)
                        datarow2("ColorSlNo") = Val(ColorSlNo)
                        .Row = RowNo : .Col = COLTOTAL
                        datarow2("TotQty") = Val(.Text)
                        ' Rate and amount are sent as zero from this path.
                        datarow2("nRate") = 0
                        datarow2("Amount") = 0
                        .Row = RowNo : .Col = COLRETURN
                        datarow2("RetQty") = Val(.Text)
                        ColorDT.Rows.Add(datarow2)
                    End If
                End If
            Next
        End With
    End Function
    ''' <summary>
    ''' Returns True after a save, False when the service reports an error or throws, and Nothing
    ''' when ValidToSave fails.
    ''' </summary>
    Private Function Save() As Object
        If ValidToSave() = False Then Exit Function
        ' Each table gets its own DataSet named "Root", so GetXml yields a separate XML document
        ' per parameter with Root as its outer element.
        Dim dsHeader As New DataSet("Root")
        Dim dtHeader As New DataTable
        dtHeader = CreateHeaderTable()
        LoadHeaderValues(dtHeader)
        dsHeader.Tables.Add(dtHeader)
        Dim dsColorDtl As New DataSet("Root")
        Dim dtColorDtl As New DataTable
        dtColorDtl = CreateColorTable()
        Dim dsSizeDtl As New DataSet("Root")
        Dim dtSizeDtl As New DataTable
        dtSizeDtl = CreateSizeTable()
        ' One grid pass fills both detail tables, so color and size rows share the same ColorSlNo
        ' numbering.
        LoadDetailTable(dtColorDtl, dtSizeDtl)
        dsColorDtl.Tables.Add(dtColorDtl)
        dsSizeDtl.Tables.Add(dtSizeDtl)

        Dim WovenSServ As New Target.WovenServ.WovenService
        Dim HeaderPrm As New Target.WovenServ.SqlParameter
        Dim ColorDtlPrm As New Target.WovenServ.SqlParameter
        Dim SizeDtlPrm As New Target.WovenServ.SqlParameter
        Dim ProdNoPrm As New Target.WovenServ.SqlParameter
        Dim PrePrm As New Target.WovenServ.SqlParameter
        Dim AbsPrm As New Target.WovenServ.SqlParameter
        HeaderPrm.ParameterName = "@HeaderDoc"
        HeaderPrm.DbType = Target.WovenServ.DbType.String
        HeaderPrm.Value = dsHeader.GetXml()

        ColorDtlPrm.ParameterName = "@SubDetailColor"
        ColorDtlPrm.DbType = Target.WovenServ.DbType.String
        ColorDtlPrm.Value = dsColorDtl.GetXml

        SizeDtlPrm.ParameterName = "@SubDetailSize"
        SizeDtlPrm.DbType = Target.WovenServ.DbType.String
        SizeDtlPrm.Value = dsSizeDtl.GetXml

        ProdNoPrm.ParameterName = "@ProdNo"
        ProdNoPrm.DbType = Target.WovenServ.DbType.Int32
        ' InputOutput lets the procedure hand back the production number, which is read from
        ' CommandParam(3) after a new save.
        ProdNoPrm.Direction = Target.WovenServ.ParameterDirection.InputOutput
        If Optype = "New" Then
            ProdNoPrm.Value = -33
        Else
            ProdNoPrm.Value = Val(txtProdNo.Tag)
        End If

        PrePrm.ParameterName = "@PreWorker"
        PrePrm.DbType = Target.WovenServ.DbType.Int64
        PrePrm.Value = Val(TxtPresent.Text)

        AbsPrm.ParameterName = "@AbsWorker"
        AbsPrm.DbType = Target.WovenServ.DbType.Int64
        AbsPrm.Value = Val(Txtabsent.Text)

        ' CommandParam(3) below relies on ProdNoPrm staying fourth in this array.
        Dim CommandParam() As Target.WovenServ.SqlParameter = _
            {HeaderPrm, ColorDtlPrm, SizeDtlPrm, ProdNoPrm, PrePrm, AbsPrm}
        Try
            If WovenSServ Is Nothing Then WovenSServ = New Target.WovenServ.WovenService
            Dim ErrorMessage As String
            ' Optype picks the procedure: SH_DlyProdSave for "New", SH_DlyProdEditSave otherwise.
            If Optype = "New" Then
                ErrorMessage = WovenSServ.ExecuteProcedure("SH_DlyProdSave", CommandParam)
                txtProdNo.Text = CommandParam(3).Value
            Else
                ErrorMessage = WovenSServ.ExecuteProcedure("SH_DlyProdEditSave", CommandParam)
            End If

            ' Failure is recognised only by the text "Error:" somewhere in the returned string;
            ' any other reply counts as success.
            If ErrorMessage.IndexOf("Error:") >= 0 Then
                MsgBox(ErrorMessage, MsgBoxStyle.Critical, Text) : Return False
            End If
            MsgBox("Saved!", MsgBoxStyle.Information, Text)
            ' Init is reached only on success; on failure this method leaves the form as it was.
            Init()
            Return True
        Catch ex As Exception
            Dim ErrorMessage As String = ex.Message
            MsgBox(ErrorMessage, MsgBoxStyle.Critical, Text)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Packs header, color and size tables into one DataSet named DailyProd and sends its XML, plus
    ''' a color filter, to NewDailyProdSave.
    ''' </summary>
    Private Sub Save1()
        If ValidToSave() = False Then Exit Sub
        Dim Dtb As New DataTable
        Dim Dts As DataSet
        Dim rsDtl As New DataTable
        Dim rsHD As New DataTable
        Dim RSclr As New DataTable("tblColorDtl")
        Dim RSized As New DataTable("tblSizeDtl")
        Dim SolcurNo As String
        With rsHD
            .Columns.Add("ProdNo", GetType(System.Int32))
            .Columns.Add("ProdDt", GetType(System.String))
            .Columns.Add("Remarks", GetType(System.String))
            .Columns.Add("WoNo", GetType(System.Int32))
            .Columns.Add("Type", GetType(System.String))
            .Columns.Add("VendorId", GetType(System.Int32))
            .Columns.Add("DelDt", GetType(System.String))
            .Columns.Add("ProdProcessId", GetType(System.Int32))
            .Columns.Add("PrevProdProcessId", GetType(System.Int32))
            .Columns.Add("NextProdProcessId", GetType(System.Int32))
            .Columns.Add("FirstProc", GetType(System.String))
            .Columns.Add("NextProc", GetType(System.String))
            .Columns.Add("CurrunitID", GetType(System.Int32))
            .Columns.Add("IssuedTO", GetType(System.Int32))
            .Columns.Add("OpType", GetType(System.String))
            .Columns.Add("EntryType", GetType(System.Int32))
            .Columns.Add("Preworker", GetType(System.Int32))
            .Columns.Add("Absworker", GetType(System.Int32))

        End With
        Dim RowNo As Long
        Dim rdr As DataRow
        ' WoNo and EntryType are never assigned, so they stay DBNull in the header row.
        rdr = rsHD.NewRow
        'Master
        rdr("ProdNo") = Val(txtProdNo.Text)
        ' The date is sent as text in month/day/year order with a 12-hour clock and AM/PM marker.
        rdr("ProdDt") = Format(dtpProdDt.Value, "MM/dd/yyyy hh:mm:ss tt")
        rdr("Remarks") = Trim(txtRemarks.Text)
        rdr("Type") = "D"
        rdr("VendorId") = Val(0)
        rdr("DelDt") = "19000101"
        rdr("ProdProcessId") = Val(ColNames.ProdProcessId)
        rdr("PrevProdProcessId") = Val(ColNames.PrevProdProcessId)
        rdr("NextProdProcessId") = Val(ColNames.NextProdProcessId)
        ' Flags go out as Y or N text; blnLastProc feeds the NextProc column.
        If ColNames.blnFstProc Then rdr("FirstProc") = "Y" Else rdr("FirstProc") = "N"
        If ColNames.blnLastProc Then rdr("NextProc") = "Y" Else rdr("NextProc") = "N"
        rdr("VendorId") = 0
        rdr("CurrUnitID") = Val(txtCurrUnit.Tag)
        rdr("Issuedto") = Val(txtIssUnit.Tag)
        rdr("OpType") = Trim(Optype)
        rdr("Preworker") = Val(TxtPresent.Text.Trim)
        rdr("Absworker") = Val(Txtabsent.Text.Trim)
        rsHD.Rows.Add(rdr)
        With RSclr
            .Columns.Add("Line", GetType(System.String))
            .Columns.Add("Color", GetType(System.String))
            .Columns.Add("ColorSlNo", GetType(System.Int32))
            .Columns.Add("TotQty", GetType(System.Int64))
            .Columns.Add("nRate", GetType(System.Double))
            .Columns.Add("Amount", GetType(System.Double))
            .Columns.Add("RetQty", GetType(System.Int64))
        End With


        With RSized
            .Columns.Add("Color", GetType(System.String))
            .Columns.Add("ColorSlNo", GetType(System.Int32))
            .Columns.Add("ASize", GetType(System.String))
            .Columns.Add("SizeSlNo", GetType(System.Int32))
            .Columns.Add("nQty", GetType(System.Int64))

        End With
        Dim SizeColor As String
        With grdDetails
            Dim ColorSlNo, SizeSlNo As Integer
            Dim Col As Long
            Dim desColor As String
            Dim Datarow As DataRow
            ColorSlNo = 0 : SizeSlNo = 0

            ' Same three-row walk as LoadDetailTable, but with no check-box test and no CellTag
            ' filter. Every column from 4 to COLADDTOTAL - 1 becomes a size row, zero quantities
            ' included, and the color is the plain text of column 2.
            For RowNo = 2 To .MaxRows Step 3
                ColorSlNo = ColorSlNo + 1
                SizeSlNo = 0
                If ValidRowSave((RowNo)) = True Then
                    .Row = RowNo - 1 : .Col = 2
                    desColor = Trim(.Text)
                    Datarow = RSclr.NewRow
                    For Col = 4 To COLADDTOTAL - 1
                        SizeSlNo = SizeSlNo + 1
                        rdr = RSized.NewRow
                        rdr("Color") = Trim(desColor)
                        rdr("ColorSlNo") = Val(ColorSlNo)
                        rdr("SizeSlNo") = Val(SizeSlNo)
                        .Row = 0 : .Col = Col
                        rdr("ASize") = Trim(.Text)

                        .Row = RowNo : .Col = Col
                        rdr("nQty") = Val(.Text)
                        RSized.Rows.Add(rdr)
                    Next
                    Datarow = RSclr.NewRow
                    .Row = RowNo : .Col = 3
                    ' Line takes the text of column 3, not its CellTag.
                    Datarow("Line") = Trim(.Text)
                    '== Color Table
                    Datarow("Color") = Trim(desColor)
                    Datarow("ColorSlNo") = Val(ColorSlNo)
                    .Row = RowNo : .Col = COLTOTAL
                    Datarow("TotQty") = Val(.Text)
                    Datarow("nRate") = 0
                    Datarow("Amount") = 0
                    .Row = RowNo : .Col = COLRETURN
                    Datarow("RetQty") = Val(.Text)
                    RSclr.Rows.Add(Datarow)
                End If


            Next

            ' A second pass over the color rows 1, 4, 7 and on collects each color whose total on
            ' the row below is above zero, without checking ValidRowSave. Quotes are doubled, so
            ' Red and Kid's Blue build 'Red','Kid''s Blue', with a trailing comma.
            For RowNo = 1 To .MaxRows Step 3
                .Row = RowNo + 1 : .Col = COLTOTAL
                If Val(.Text) > 0 Then
                    .Row = RowNo : .Col = 2
                    SolcurNo = SolcurNo & "'" & Replace(Trim(.Text), "'", "''") & "',"
                End If
            Next
            ' The trailing comma is cut and the list wrapped as " and Cur.Color in ('Red','Kid''s
            ' Blue')". If no color has a positive total, SolcurNo stays Nothing and no condition
            ' is added.
            If Len(SolcurNo) > 0 Then
                SolcurNo = Strings.Left(SolcurNo, Len(SolcurNo) - 1)
                SolcurNo = " and Cur.Color in (" & SolcurNo & ")"
            End If

        End With
        Dts = New DataSet("DailyProd")
        Dts.Tables.Add(rsHD)
        Dts.Tables.Add(RSclr)
        Dts.Tables.Add(RSized)
        Try
            ' Writes the DataSet to a file on the C: drive; any failure here is ignored and the
            ' save goes on.
            Dts.WriteXml("C:\Output.Xml")
        Catch
        End Try
        Dim ErrMsg As String
        Try
            Dim Str As New Target.WovenServ.WovenService
            ErrMsg = Str.NewDailyProdSave(GetXMLDoc(Dts), SolcurNo)
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, Text)
            Exit Sub
        End Try
        ' The reply is judged by Val: a reply starting with a nonzero number such as "125" counts
        ' as saved. Anything with Val 0, such as error text, is shown as a critical message.
        If Val(ErrMsg) = 0 Then
            MsgBox(ErrMsg, MsgBoxStyle.Critical, Text)
        Else
            MsgBox("Record Saved", MsgBoxStyle.Information, Text)
            Init()
        End If
    End Sub
    ''' <summary>
    ''' Loads an existing entry picked through ProdNoHelp into the form; does nothing unless Optype
    ''' is empty.
    ''' </summary>
    Private Function MultiProdHelp()
        If Optype <> "" Then Exit Function
        Dim SqlStr As String
        Dim rs As DataTable
        Dim EntryType As Double
        ' The filter starts with Type 'D', the same type Save1 writes, and narrows by the chosen
        ' process and typed style, with quotes in the style doubled.
        SqlStr = " and Type = 'D' "
        If Val(TxtProcess.Tag) > 0 Then SqlStr = SqlStr & " And ProdProcessId = " & Val(TxtProcess.Tag)
        If Trim(TxtStyleh.Text).Length > 0 Then SqlStr = SqlStr & " and Style = '" & Replace(Trim(TxtStyleh.Text), "'", "''") & "'"

        rs = New DataTable
        rs = ProdNoHelp(SqlStr, False, Trim(txtProdNo.Text))
        ' Only the first returned row is used; an empty result leaves the form untouched.
        If rs.Rows.Count = 0 Then Exit Function
        txtProdNo.Text = Val(rs.Rows(0)("ProdNo"))
        txtProdNo.Tag = Val(rs.Rows(0)("ProdNo"))
        ' Process and style come from the record only when the user has not set them, so a preset
        ' filter is kept.
        If Val(TxtProcess.Tag) = 0 Then
            TxtProcess.Text = Trim(rs.Rows(0)("ProdName"))
            TxtProcess.Tag = Val(rs.Rows(0)("ProdProcessId"))
        End If

        If Trim(TxtStyleh.Text).Length = 0 Then TxtStyleh.Text = Trim(rs.Rows(0)("Style"))
        txtRemarks.Text = Trim(rs.Rows(0)("Remarks"))
        dtpProdDt.Value = CDate(rs.Rows(0)("PoDt"))
        EntryType = Val(rs.Rows(0)("EntryType"))
        ' EntryType 0 ticks optSize and 1 ticks optColor; any other value leaves both options
        ' unchanged.
        If EntryType = 0 Then
            optSize.Checked = True
        ElseIf EntryType = 1 Then
            optColor.Checked = True
        End If
        ' Only when LoadGrid returns True does the toolbar switch to edit/delete and Ena_Det,
        ' Ena_Head and ChangeCellType get called with False.
        If LoadGrid() = True Then ToolbarWhenEditOrDelete(tbrGeneral) : Ena_Det(False) : Ena_Head(False) : ChangeCellType(False)
    End Function

End Class
