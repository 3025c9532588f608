Imports System.Drawing
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports ADODB.DataTypeEnum
Imports FPSpread.CellTypeConstants
Imports Target.Library
Partial Public Class formStyleProdEntry
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region
    Private Function Retrieve_New() As Boolean
        Dim SSQL As String
        Dim DsSize As New DataSet
        Dim DsWork As New DataSet
        Dim WoQuery As String
        Dim WoString, Query As String
        Dim J, K As Long
        Dim Last_No As Long

        SSQL = SSQL & " And Sty.ProdProcessId= " & Val(TxtProcess.Tag)
        If Len(txtStyle.Text.Trim) <> 0 Then
            SSQL = SSQL & " And Sty.Style= '" & Replace(Trim(txtStyle.Text), "'", "''") & "'"
        End If
        ' In other modes, the previous process id joins the filter. The Prev alias it names comes
        ' from a query that does not use SSQL.
        If Optype <> "New" Then
            SSQL = SSQL & " And Prev.ProdProcessId = " & Val(ColNames.PrevProdProcessId)
        End If
        If txtBuyer.Tag <> 0 Then SSQL += "  and sty.Buyerid = " & txtBuyer.Tag
        If TxtStyleh.Text <> "" Then SSQL += "  and sty.Style = '" & Replace(TxtStyleh.Text, "'", "''") & "'"
        ' When GetSizeRec reports failure, the function ends before any query runs and returns the
        ' Boolean default, False.
        If GetSizeRec() = False Then Exit Function

        ' Fetch the Details
        If Optype = "New" Then
            ' New mode gets one row per work order and colour, with the order quantity summed over
            ' all sizes into TotalQty. Wono_ret is inserted as the body of an IN list, so it must
            ' already be comma-separated SQL text.
            Query = " Select W.wono,W.Color,W.ColorSlno, SUM(w.Woqty) as TotalQty from tblwodtl W,vprodstyleview sty where W.Wono = Sty.Wono and Sty.wono in (" & Wono_ret & ")" & _
                   SSQL & " gROUP BY W.wono,W.Color,W.ColorSlno Order By W.ColorSlno,W.COLOR "
        Else
            ' Edit mode takes the quantity still available for the current process from the
            ' previous one. For example, Prev.ProdQty 100, Cur.RetQty 5 and Cur.ProdQty 60 give
            ' 100 + 5 - 60 = 45. Colours whose result is zero or less are left out.
            Query = " Select Distinct Prev.WoNo, Prev.Color, Prev.ColorSlNo,   Sum(Prev.ProdQty + Cur.RetQty - Cur.ProdQty) as TotalQty" & _
                    "  From tblWoColorDtl Prev, tblWoColorDtl Cur" & _
                    "  Where(prev.WoNo = Cur.WoNo And Prev.Color = Cur.Color)" & _
                    "  And  (Prev.ProdQty + Cur.RetQty - Cur.ProdQty) > 0" & _
                    "  And  Prev.WoNo = " & Val(ColNames.WoNo) & " And Cur.ProdProcessId = " & Val(ColNames.ProdProcessId) & _
                    " And Prev.ProdProcessId = " & Val(ColNames.PrevProdProcessId) & _
                    " Group By Prev.WoNo, Prev.Color, Prev.ColorSlNo " & _
                    " Order By Prev.WoNo, Prev.ColorSlNo "
        End If
        ' A service or parsing failure is shown to the user, and the function returns False with
        ' the grid untouched.
        Try
            Dim ObjDyeing As New WovenServ.WovenService
            Dim StrDyeingVal As String = ObjDyeing.ExecuteQuery(Query).OuterXml
            DsSize = GetDataSet(StrDyeingVal, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try
        ' HasErrors, no table, or a table with errors all show the same "Records Not Found"
        ' message and return False.
        If DsSize.HasErrors = True Then
            MsgBox("Records Not Found", MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End If

        If DsSize.Tables.Count = 0 Then
            MsgBox("Records Not Found", MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End If

        If DsSize.Tables(0).HasErrors = True Then
            MsgBox("Records Not Found", MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End If
        Dim objctrl As New WovenServ.WovenService
        WoQuery = objctrl.ExecuteQuery(StrQuery).OuterXml
        DS = New DataSet
        DS = GetDataSet(WoQuery, "")
        ' Present and absent worker counts come from the first row of the StrQuery result. When
        ' there is no table or no row, both boxes are set to 0.
        If DS.Tables.Count > 0 AndAlso DS.Tables(0).Rows.Count > 0 Then
            TxtPresent.Text = Val(DS.Tables(0).Rows(0)("Preworker"))
            Txtabsent.Text = Val(DS.Tables(0).Rows(0)("Absworker"))
        Else
            TxtPresent.Text = 0
            Txtabsent.Text = 0
        End If
        With grdDetails
            WoString = ""
            Last_No = 0
            ' Setting MaxRows to 0 clears rows from an earlier retrieval before blocks are
            ' appended.
            .MaxRows = 0
            For K = 0 To DsSize.Tables(0).Rows.Count - 1
                ' Each colour record takes a block of three grid rows, starting after the last
                ' block. Order Qty is at Last_No+1, Issue Qty at Last_No+2 and Bal Qty at
                ' Last_No+3. For example, the first record uses rows 1 to 3 and the second uses
                ' rows 4 to 6.
                Last_No = .MaxRows
                .MaxRows = .MaxRows + 3

                .Col = 0
                .Row = Last_No + 2 : .Text = "Issue Qty"
                .ForeColor = Color.Indigo
                .Col = 0 : .Row = Last_No + 3 : .Text = "Bal Qty"
                .ForeColor = Color.SteelBlue
                .Col = 0 : .Row = Last_No + 1 : .Text = "Order Qty"
                .ForeColor = Color.Indigo

                .Col = 2 : .Row = Last_No + 2 : .Text = "" : .CellType = CellTypeStaticText
                .ForeColor = Color.Blue
                .Col = 2 : .Row = Last_No + 3 : .Text = "" : .CellType = CellTypeStaticText
                ' Column 1 of the order row holds the work order number and column 2 holds the
                ' colour. Column 3 of the issue row is left as an editable text cell.
                .Col = 1 : .Row = Last_No + 1 : .Text = Trim(DsSize.Tables(0).Rows(K)("Wono")) : .CellType = CellTypeStaticText
                .Col = 2 : .Row = Last_No + 1 : .Text = Trim(DsSize.Tables(0).Rows(K)("Color")) : .CellType = CellTypeStaticText
                .ForeColor = Color.Indigo

                .Col = 3 : .Row = Last_No + 2 : .Text = "" : .CellType = CellTypeEdit
                .ForeColor = Color.Blue

                .Col = 3 : .Row = Last_No + 3 : .Text = "" : .CellType = CellTypeStaticText
                .ForeColor = Color.SteelBlue
                .Col = 3 : .Row = Last_No + 1 : .Text = "" : .CellType = CellTypeStaticText

                ' Sizes for this colour are fetched again per record. In New mode the quantity is
                ' WoQty less the nQty already recorded for the chosen process, filtered by the
                ' style in TxtStyleh and this record's work order and colour.
                If Optype = "New" Then
                    Query = " Select W.WoNo, W.Color, W.ASize,   W.WoQty - D.nQty as WoQty,w.colorslno,w.sizeslno  " & _
                            " From tblWoDtl W, tblWoSizeDtl D,vprodstyleview V " & _
                            " Where W.WoNo = D.WoNo And W.Color = D.Color And W.ASize = D.ASize and W.wono=V.wono and V.style= '" & Replace(TxtStyleh.Text.Trim, "'", "''") & "' And W.Color =  '" & Replace(Trim(DsSize.Tables(0).Rows(K)("Color")), "'", "''") & "'" & _
                            " And W.wono = " & Val(DsSize.Tables(0).Rows(K)("wono")) & " And D.ProdProcessId = " & Val(TxtProcess.Tag) & _
                            " Group by W.wono, W.Color, W.ASize,   W.WoQty - D.nQty,w.colorslno,w.sizeslno " & _
                            " Order By w.wono,W.ColorSlNo, W.SizeSlNo "
                Else
                    Query = " Select W.WoNo, W.Color, W.ASize,   W.nQty - D.nQty as WoQty " & _
                            " From tblWoSizeDtl W, tblWoSizeDtl D " & _
                            " Where W.WoNo = D.WoNo And W.Color = D.Color And W.ASize = D.ASize " & _
                            " And W.WoNo = " & Val(ColNames.WoNo) & " And W.Color =  '" & Replace(Trim(DsSize.Tables(0).Rows(K)("Color")), "'", "''") & "'" & _
                            " And D.ProdProcessId = " & Val(ColNames.ProdProcessId) & " And W.ProdProcessId = " & Val(ColNames.PrevProdProcessId) & _
                            " Order By W.ColorSlNo, W.SizeSlNo "
                End If
                Dim ObjDyeing1 As New WovenServ.WovenService
                Dim StrDyeingVal1 As String = ObjDyeing1.ExecuteQuery(Query).OuterXml
                DsWork = GetDataSet(StrDyeingVal1, "")

                ' Sum is declared inside the loop, so it would keep its value from the previous
                ' colour without the reset on the next line.
                Dim Sum As Double
                Sum = 0
                Try
                    ' The J-th size row goes into grid column ColSizes(J).SizeCol, so the size
                    ' rows must arrive in ColSizes order. A missing table or an index past
                    ' ColSizes throws. The catch then shows the message and returns False, leaving
                    ' a partly filled grid.
                    For J = 0 To DsWork.Tables(0).Rows.Count - 1
                        .Row = Last_No + 1 : .Col = ColSizes(J).SizeCol
                        .Text = Val(DsWork.Tables(0).Rows(J)("WoQty"))
                        .CellType = CellTypeStaticText : .ForeColor = Color.Red
                        .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                        .Row = Last_No + 2 : .Col = ColSizes(J).SizeCol
                        ' Issue cells start at 0 and accept only whole numbers of 0 or more.
                        .Text = 0
                        .CellType = CellTypeNumber : .ForeColor = Color.Blue : .TypeNumberDecPlaces = 0 : .TypeNumberMin = 0
                        .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                        .Row = Last_No + 3 : .Col = ColSizes(J).SizeCol
                        ' The balance starts equal to the order quantity, because nothing has been
                        ' issued yet in this entry.
                        .Text = Val(DsWork.Tables(0).Rows(J)("WoQty"))
                        .CellType = CellTypeStaticText : .ForeColor = Color.SteelBlue
                        .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                        ' Add Total
                        Sum += Val(DsWork.Tables(0).Rows(J)("WoQty"))
                    Next J
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Function
                End Try
                Try
                    ' In the issue and balance rows, COLADDTOTAL starts at 0 and is static text,
                    ' so it cannot be typed into.
                    .Col = COLADDTOTAL : .Row = Last_No + 2
                    .Text = 0 : .CellType = CellTypeStaticText : .TypeNumberDecPlaces = 0
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight : .ForeColor = Color.Blue

                    .Col = COLADDTOTAL : .Row = Last_No + 3
                    .Text = 0 : .CellType = CellTypeStaticText : .ForeColor = Color.SteelBlue
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                    .Col = COLADDTOTAL : .Row = Last_No + 1
                    .Text = Val(Sum) : .CellType = CellTypeStaticText : .ForeColor = Color.Red
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                    ' COLTOTAL is editable only on the issue row. On the order row it shows
                    ' TotalQty from the first query, which can differ from the size sum in
                    ' COLADDTOTAL.
                    .Col = COLTOTAL : .Row = Last_No + 2
                    .Text = 0 : .CellType = CellTypeNumber : .TypeNumberDecPlaces = 0
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight : .ForeColor = Color.Blue

                    .Col = COLTOTAL : .Row = Last_No + 3
                    .Text = 0 : .CellType = CellTypeStaticText : .ForeColor = Color.SteelBlue
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                    .Col = COLTOTAL : .Row = Last_No + 1
                    .Text = Val(DsSize.Tables(0).Rows(K)("TotalQty")) : .CellType = CellTypeStaticText
                    .ForeColor = Color.Red : .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                    ' The return quantity is entered as a whole number in COLRETURN on the issue
                    ' row. The order and balance rows stay blank there.
                    .Col = COLRETURN : .Row = Last_No + 2
                    .Text = 0 : .CellType = CellTypeNumber : .ForeColor = Color.Blue : .TypeNumberDecPlaces = 0
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                    .Col = COLRETURN : .Row = Last_No + 3
                    .Text = "" : .CellType = CellTypeStaticText : .ForeColor = Color.SteelBlue
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                    .Col = COLRETURN : .Row = Last_No + 1
                    .Text = "" : .CellType = CellTypeStaticText : .ForeColor = Color.Red
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Function
                End Try
            Next K
            ' True is returned only after every colour record has been laid out without an
            ' exception.
            Retrieve_New = True
        End With
    End Function

End Class
