' Implements the fix-quantity panel of the trim receipt form, along with select-all handling for
' grdDetails. Clicking lblFixQty shows the panel and loads grdOrder with per-trim order, received
' and to-receive totals for the trims listed in grdDetails. Those totals come from different
' queries in New mode and in other modes. While the user edits grdOrder, the quantity in column 8
' and the allowance percent in column 9 are kept consistent against the loaded quantity stored in
' column 8's CellTag. The Fix button then spreads each trim's quantity over the matching
' grdDetails rows and ticks or unticks them. Rows marked Locked, Close or NA are left untouched by
' both select-all and the distribution.
Option Strict Off
Option Explicit On
Partial Public Class frmTrimReceipt
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clearing the box also blanks the Tag of txtUnit and lblUnit, so a previously picked unit is
    ''' not kept once the text is gone.
    ''' </summary>
    Private Sub txtUnit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUnit.KeyUp
        If Len(txtUnit.Text) = 0 Then
            txtUnit.Tag = ""
            lblUnit.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Only a double-click on the column 1 header cell (row 0) acts. blnSelectAll holds the state
    ''' between clicks, so each such double-click does the opposite of the previous one.
    ''' </summary>
    Private Sub grdDetails_DblClick(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_DblClickEvent) Handles grdDetails.DblClick
        If e.row = 0 Then
            If e.col = 1 Then
                If blnSelectAll = True Then
                    SelectAll(grdDetails, False)
                    blnSelectAll = False
                Else
                    SelectAll(grdDetails, True)
                    blnSelectAll = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes 1 or 0 into column 1 of every row. Rows whose column 1 text is Locked, Close or NA
    ''' keep that text.
    ''' </summary>
    Private Sub SelectAll(ByVal grd As AxFPSpread.AxvaSpread, ByVal blnCheck As Boolean)
        With grd
            Dim lngLoop As Long
            For lngLoop = 1 To .MaxRows
                .Row = lngLoop
                .Col = 1
                If ((.Text = "Locked") Or (.Text = "Close") Or (.Text = "NA")) Then

                Else
                    If blnCheck Then
                        .Text = 1
                    Else
                        .Text = 0
                    End If
                End If
            Next
        End With

    End Sub

    ''' <summary>
    ''' Looks up RecsNo for the receipt id held in txtGrNo.Tag and shows it in txtGrNo.Text. Any
    ''' exception is swallowed, and the text keeps its current value.
    ''' </summary>
    Private Sub DispPO()
        Dim strHdr As String
        Dim Dhdr As New WovenServ.WovenService
        Dim DsHdr As New DataSet
        Dim subElement As String
        Try
            strHdr = "Select RecsNo from tblTrimRechdr where RecNo=" & Val(txtGrNo.Tag)
            subElement = Dhdr.ExecuteQuery(Trim(strHdr)).OuterXml
            DsHdr = GetDataSet(subElement, "")
            If DsHdr.Tables.Count > 0 Then
                txtGrNo.Text = Trim(DsHdr.Tables(0).Rows(0)("RecsNo"))
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblPoQty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPoQty.Click

    End Sub

    Private Sub cmdFClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFClose.Click
        PanFix.Visible = False
    End Sub

    ''' <summary>
    ''' Fills grdOrder with one row per trim of the purchase order in txtPoNo.Tag, limited to the
    ''' trim ids currently in grdDetails.
    ''' </summary>
    Private Sub RetrieveITem()
        If grdDetails.MaxRows = 0 Then Exit Sub
        Dim lngLoop As Integer
        Dim XMLDoc As New Xml.XmlDocument
        Dim subElement As String
        Dim objDs As New DataSet
        Dim Ditem As New WovenServ.WovenService
        Dim strTrimId As String
        Dim StrImgSql As String
        ' Builds a comma list of numeric trim ids. For example, rows holding 12 and 15 give 12,15,
        ' with a trailing comma, and after the last comma is cut the filter becomes And T.TrimId
        ' in (12,15).
        For lngLoop = 1 To grdDetails.MaxRows
            grdDetails.Row = lngLoop
            grdDetails.Col = COLTRIMID
            strTrimId = strTrimId & Val(grdDetails.Text) & ","
        Next
        If Len(strTrimId) <> 0 Then
            strTrimId = Mid(strTrimId, 1, Len(strTrimId) - 1)
            StrImgSql = " And T.TrimId in (" & Trim(strTrimId) & ")"
        Else
            Exit Sub
        End If
        ' In New mode the quantity to receive is ordered minus already received. Otherwise this
        ' receipt's own rows of the trim are subtracted from the received total for AlRecQty, and
        ' RecQty is this receipt's quantity.
        If OpType = "New" Then
            StrQuery = " Select distinct t.content,T.Type as ItemType" & _
               ",T.ItemCode" & _
                            ",T.ItemDesc,T.ItColor,T.ItSize," & _
                          "T.ItStyle,sum(P.nQty) as OrdQty,Sum(P.Received) as " & _
                          "AlRecQty, sum(P.nQty-P.Received) as RecQty, T.Unit,T.TrimId " & _
                          "from QryTrimmst as T,tblTrimPurDtl P where 1=1 and P.TrimID=T.TrimID" & _
                          " and P.PoNo = " & Val(txtPoNo.Tag) & "" & StrImgSql & _
                          " Group by T.content,T.Type,t.Itemcode,T.ItemDesc,T.Itcolor,T.ItSize,T.ItStyle,T.Unit,T.TrimID " & _
                          " Order by T.TrimId "
        Else
            StrQuery = " Select distinct t.content,T.Type as ItemType" & _
               ",T.ItemCode" & _
            ",T.ItemDesc,T.ItColor,T.ItSize," & _
                          "T.ItStyle,sum(P.nQty) as OrdQty,Sum(P.Received)-isnull((select sum(R.RecQty) from tblTrimRecdtl R where R.RecNo = " & Val(txtGrNo.Tag) & " and R.TrimID = T.TrimID),0) as " & _
                          "AlRecQty, isnull((select sum(R.RecQty) from tblTrimRecdtl R where R.RecNo = " & Val(txtGrNo.Tag) & " and R.TrimID = T.TrimID),0) as RecQty, T.Unit,T.TrimId " & _
                          "from QryTrimmst as T,tblTrimPurDtl P where 1=1 and P.TrimID=T.TrimID" & _
                          " and P.PoNo = " & Val(txtPoNo.Tag) & "" & StrImgSql & _
                          " Group by T.content,T.Type,t.Itemcode,T.ItemDesc,T.Itcolor,T.ItSize,T.ItStyle,T.Unit,T.TrimID " & _
                          " Order by T.TrimId "
        End If
        Try
            ' The service returns XML, which is parsed and turned into a DataSet. On any failure
            ' the cursor is reset, the message is shown and grdOrder is left as it was.
            subElement = Ditem.ExecuteQuery(StrQuery).OuterXml
            XMLDoc = New Xml.XmlDocument
            XMLDoc.LoadXml(subElement)
            objDs = cnvtToDs(XMLDoc)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        If objDs.Tables.Count > 0 Then
            ' grdOrder is resized to the result row count. Column 9, the allowance percent, is not
            ' written here and is left for the user to enter.
            grdOrder.MaxRows = Val(objDs.Tables(0).Rows.Count)
            Dim lngRow As Integer
            Dim DRow As DataRow
            For lngRow = 0 To Val(objDs.Tables(0).Rows.Count) - 1
                DRow = objDs.Tables(0).Rows(lngRow)
                grdOrder.SetText(1, lngRow + 1, Trim(DRow("Content")))
                grdOrder.SetText(2, lngRow + 1, Trim(DRow("ItemType")) & "/" & Trim(DRow("ItemDesc")))
                grdOrder.SetText(4, lngRow + 1, Trim(DRow("Itcolor")))
                grdOrder.SetText(3, lngRow + 1, Trim(DRow("Itsize")))
                grdOrder.SetText(5, lngRow + 1, Trim(DRow("ItStyle")))
                grdOrder.SetText(6, lngRow + 1, Format(Val(DRow("OrdQty")), "#0.00"))
                grdOrder.SetText(7, lngRow + 1, Format(Val(DRow("AlRecQty")), "#0.00"))
                grdOrder.SetText(8, lngRow + 1, Val(DRow("RecQty")))
                ' Column 8 is the editable quantity to receive. Its CellTag keeps the loaded value
                ' as the base from which ChangeAllow computes quantity and percent.
                grdOrder.Row = lngRow + 1
                grdOrder.Col = 8
                grdOrder.CellTag = Val(DRow("Recqty"))
                grdOrder.SetText(11, lngRow + 1, Trim(DRow("Unit")))
                grdOrder.SetText(12, lngRow + 1, Val(DRow("TrimId")))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Shows the panel and reloads grdOrder each time it is opened.
    ''' </summary>
    Private Sub lblFixQty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFixQty.Click
        PanFix.Visible = True
        RetrieveITem()
    End Sub

    ''' <summary>
    ''' Applies the quantities to grdDetails, then hides the panel and empties grdOrder, so the next
    ''' opening reloads from the database.
    ''' </summary>
    Private Sub cmdFFix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFFix.Click
        FixQty()
        PanFix.Visible = False
        grdOrder.MaxRows = 0
    End Sub

    ''' <summary>
    ''' Spreads each order line's receive quantity (grdOrder column 8) over the detail rows with the
    ''' same trim id, in row order. A row whose balance (column 8 minus consumed column 10) is below
    ''' what is left takes that balance plus the allowance percent (column 9), but no more than is
    ''' left. Otherwise it takes everything left. Example: 100 left at 10%, a row with balance 60
    ''' takes 66, leaving 34; the next row with balance 50 takes 34; later rows take 0.
    ''' </summary>
    Private Sub FixQty()
        Dim lngTRow As Integer
        Dim dblOQty As Double
        Dim lngTrimId As Long
        Dim lngBRow As Integer
        Dim dblConsm As Double
        Dim dblBalQty As Double
        Dim dblNewQty As Double
        Dim dblRecQty As Double
        Dim dblAQty As Double
        ' Each grdOrder row is handled on its own. dblOQty starts at that row's column 8 quantity
        ' and shrinks as matching detail rows take their share.
        For lngTRow = 1 To grdOrder.MaxRows
            grdOrder.Row = lngTRow
            grdOrder.Col = 12
            lngTrimId = Val(grdOrder.Text)
            grdOrder.Col = 8
            dblOQty = Val(grdOrder.Text)
            grdOrder.Col = 9
            dblAQty = Val(grdOrder.Text)
            For lngBRow = 1 To grdDetails.MaxRows
                grdDetails.Row = lngBRow
                grdDetails.Col = COLSEL
                ' Locked, Close and NA rows are skipped entirely, so they receive nothing and
                ' their marking is kept.
                If ((grdDetails.Text = "Locked") Or (grdDetails.Text = "Close") Or (grdDetails.Text = "NA")) Then Continue For
                grdDetails.Col = COLTRIMID
                If Val(grdDetails.Text) = Val(lngTrimId) Then
                    grdDetails.Row = lngBRow
                    grdDetails.Col = 8
                    dblBalQty = Val(grdDetails.Text)
                    grdDetails.Col = 10
                    dblConsm = Val(grdDetails.Text)
                    ' The allowance percent applies only in this branch. For example, a balance of
                    ' 40 at 5% with 100 left gives min(40 + 2, 100) = 42.
                    If Val(dblBalQty - dblConsm) < dblOQty Then
                        dblNewQty = Val(dblBalQty - dblConsm) * (dblAQty / 100)
                        grdDetails.Row = lngBRow
                        grdDetails.Col = 11
                        grdDetails.Text = Math.Min(Val(dblBalQty - dblConsm) + dblNewQty, dblOQty)
                        dblRecQty = Val(grdDetails.Text)
                    Else
                        ' When the balance covers what is left, the row takes all of it. dblOQty
                        ' then becomes 0, and later matching rows with a non-negative balance get
                        ' 0.
                        grdDetails.Row = lngBRow
                        grdDetails.Col = 11
                        grdDetails.Text = Val(dblOQty)
                        dblRecQty = Val(grdDetails.Text)
                    End If


                    dblOQty = Val(dblOQty) - Val(dblRecQty)
                    ' Column 1 is ticked only for rows that got a non-zero quantity, so rows left
                    ' at 0 end up unselected.
                    If dblRecQty = 0 Then
                        grdDetails.Row = lngBRow
                        grdDetails.Col = 1
                        grdDetails.Text = 0
                    Else
                        grdDetails.Row = lngBRow
                        grdDetails.Col = 1
                        grdDetails.Text = 1
                    End If


                End If
            Next
        Next
    End Sub

    Private Sub grdOrder_EditChange(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_EditChangeEvent) Handles grdOrder.EditChange
        ChangeAllow()
    End Sub

    ''' <summary>
    ''' Keeps column 8 (quantity) and column 9 (allowance percent) of the active row in step, both
    ''' measured against the loaded quantity in column 8's CellTag.
    ''' </summary>
    Private Sub ChangeAllow()
        With grdOrder
            .Row = .ActiveRow
            .Col = 9
            Dim dblCurVal As Double
            dblCurVal = Val(.Text)
            .Col = 8
            Dim dblDefVal As Double
            dblDefVal = Val(.CellTag)
            Select Case .ActiveCol
                ' Editing the percent recomputes the quantity: a base of 50 with 10 entered gives
                ' 55.
                Case 9
                    .Row = .ActiveRow
                    .Col = 8
                    .Text = Val(dblDefVal + dblDefVal * (dblCurVal / 100))
                ' Editing the quantity recomputes the percent: a base of 50 with 60 entered gives
                ' (60 - 50) * (100 / 50) = 20.
                Case 8
                    .Row = .ActiveRow
                    grdDetails.Col = 8
                    Dim dblValue As Double
                    dblValue = Val(.Text)
                    .Col = 9
                    .Text = Val((dblValue - dblDefVal) * (100 / dblDefVal))
            End Select

        End With
    End Sub

    ''' <summary>
    ''' Stores the ChkFixed state with SaveSetting under the application's product name, section
    ''' FixedPrint, key TrimRec, when the form closes.
    ''' </summary>
    Private Sub frmTrimReceipt_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        SaveSetting(Application.ProductName, "FixedPrint", "TrimRec", ChkFixed.Checked)
    End Sub


End Class
