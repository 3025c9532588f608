' Handles key input on the trim specification grid, and validates and saves the grid's rows. The
' key handlers stop typing in columns 1 to 4. F2 or Enter in the nominated-vendor column opens a
' supplier search, which stores the supplier id in the cell tag. Save calls Valid_Save first, then
' turns each grid row into one detail row and one item-master row in a DataSet. It sends them to
' WovenService by one of two routes, chosen by BlnMstAuto, and applies any pending deletions. On
' success it offers to regenerate the BOM and resets the form through Init.
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports Target.WovenServ

Partial Public Class FrmTrimSpec
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Grid column indexes used by name in the handlers and in Save; Save also reads columns 1 to 9
    ''' and 16 by literal number.
    ''' </summary>
    Private Const COlItStyle As Integer = 10
    Private Const ColCons As Integer = 11
    Private Const ColQty As Integer = 12
    Private Const ColAllow As Integer = 13
    Private Const ColEstQty As Integer = 14
    Private Const ColUnit As Integer = 15
    Private Const ColProcess As Integer = 17
    Private Const ColNomVendor As Integer = 18
    Private Const ColRemarks As Integer = 19
    Private Const ColType As Integer = 20
    Private Const Coltrimid As Integer = 21
    Private Const ColTspno As Integer = 22
    Private Const ColInsertid As Integer = 24
    Private Const ColReqDt As Integer = 25
    Private Const ColDivide As Integer = 26

    ''' <summary>
    ''' Starts the supplier lookup for the nominated-vendor cell and blocks lookup keys in columns 1
    ''' to 4.
    ''' </summary>
    Private Sub grdTrimDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdTrimDetails.KeyDownEvent
        Dim Introw As Short
        Dim ind As Short
        With grdTrimDetails

            ' Zeroing the key code for columns 1 to 4 cancels F2 and Enter there, so only later
            ' columns can start a lookup.
            If .ActiveCol <= 4 Then
                e.keyCode = 0
            End If
            ' ColAllow is 13, the same number as Keys.Enter, so either F2 or Enter in the vendor
            ' column opens the search.
            If (e.keyCode = Keys.F2 Or e.keyCode = ColAllow) And .ActiveCol = ColNomVendor Then
                Introw = .ActiveRow
                ind = ColNomVendor
                .Row = Introw
                .Col = ColNomVendor
                ' A positive tag means a supplier is already chosen, so the lookup is skipped
                ' until KeyUp clears the tag after the text is emptied.
                If Val(.CellTag) > 0 Then Exit Sub

                Dim SelFrm As New clsGblSearch
                Dim SelID As clsGblSearch.GenMasterType
                Dim qry As String
                ' qry starts as Nothing, and concatenating Nothing adds nothing, so the filter is
                ' just the clause limiting suppliers to account types T and P.
                qry = qry & " And AccType in ('T','P')"
                ' The current cell text is passed in as the starting search text; the chosen name
                ' goes back into the cell text and its id into CellTag, which Save reads as
                ' VendorId.
                SelID = SelFrm.GeneralMaster(qry, "Suppliers", Trim(.Text))
                ' Row and Col are set again before writing, so the result lands in the row where
                ' the key was pressed.
                .Row = Introw
                .Col = ColNomVendor
                .Text = Trim(SelID.AccName)
                .CellTag = Val(SelID.AccId)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Forwards the key to the form-level KeyDown handler, then keeps the vendor cell's id in step
    ''' with its text.
    ''' </summary>
    Private Sub grdTrimDetails_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyUpEvent) Handles grdTrimDetails.KeyUpEvent
        Call FrmTrimSpec_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(e.keyCode))
        With grdTrimDetails
            If .ActiveCol <= 4 Then
                e.keyCode = 0
            End If

            If .ActiveCol = ColNomVendor Then
                .Row = .ActiveRow
                .Col = ColNomVendor
                ' Emptying the vendor text clears its tag, so Save sends VendorId 0 and the next
                ' F2 or Enter can search again.
                If Len(Trim(.Text)) = 0 Then
                    .CellTag = ""
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Columns 1 to 4 reject typed characters by zeroing keyAscii; later columns accept them
    ''' unchanged.
    ''' </summary>
    Private Sub grdTrimDetails_KeyPressEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyPressEvent) Handles grdTrimDetails.KeyPressEvent
        With grdTrimDetails
            If .ActiveCol > 4 Then

            Else
                e.keyAscii = 0
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns True when the form must not be saved and False when every check passes, so Save
    ''' exits on True. Checks run in order: buyer, order, row count, then each row. They stop at the
    ''' first failure, after showing a message and focusing the control or cell at fault.
    ''' </summary>
    Public Function Valid_Save() As Boolean
        Dim i As Integer
        Dim strDate As String
        Dim strMsg As String
        Valid_Save = True
        With Me
            ' The tag holds the selected buyer id; a value of 0 means no buyer has been picked.
            If Val(TxtBuyer.Tag) = 0 Then
                strMsg = "Please Select Buyer"
                MsgBox(strMsg, MsgBoxStyle.Information, Me.Text)
                ShowError(TxtBuyer, strMsg)
                If TxtBuyer.Enabled Then TxtBuyer.Focus()
            ElseIf Val(txtIpono.Tag) = 0 Then
                strMsg = "Please Select Ipono"
                MsgBox(strMsg, MsgBoxStyle.Information, Me.Text)
                ShowError(txtIpono, strMsg)

                If txtIpono.Enabled Then txtIpono.Focus()
            ElseIf grdTrimDetails.MaxRows = 0 Then
                strMsg = "Atleast Insert One row"
                MsgBox(strMsg, MsgBoxStyle.Information, Me.Text)
                If TxtItCode.Enabled Then
                    TxtItCode.Focus()
                End If
            Else
                With grdTrimDetails
                    ' Every row needs a non-zero estimate quantity; Val reads blank or non-numeric
                    ' text as 0, so such cells fail too.
                    For i = 1 To .MaxRows
                        .Row = i
                        .Col = ColEstQty
                        If Val(.Text) = 0 Then
                            MsgBox("Estimate Qty Should not be Zero", MsgBoxStyle.Information, Text)
                            Valid_Save = True
                            .ShowCell(ColEstQty, i, FPSpread.PositionConstants.PositionUpperCenter)
                            .SetActiveCell(ColEstQty, i)
                            .Focus()
                            Exit Function
                        End If
                        ' Only rows with Spno 0 have their request date checked. A date before
                        ' today fails, while blank or unparseable dates pass. For example, a
                        ' Spno-0 row dated yesterday is rejected, but a row with a Spno and the
                        ' same date is accepted.
                        .Col = ColTspno
                        If Val(.Text) = 0 Then
                            .Col = ColReqDt
                            If IsDate(.Text) Then
                                strDate = Trim(.Text)
                                If CDate(strDate) < Today Then
                                    MsgBox("Request Delivery Date Should be Greater than or Equal to Current Date", MsgBoxStyle.Information, Text)
                                    Valid_Save = True
                                    .ShowCell(ColReqDt, i, FPSpread.PositionConstants.PositionUpperCenter)
                                    .SetActiveCell(ColReqDt, i)
                                    .Focus()
                                    Exit Function
                                End If
                            End If
                        End If

                    Next
                End With
                ' Reached only when no row failed, so False here lets the save go ahead.
                Valid_Save = False
            End If

        End With
    End Function

    ''' <summary>
    ''' Builds both tables from the grid, in grid order, and posts them. Every failure path restores
    ''' the cursor, shows a message and exits before Init, so the form keeps its data for another
    ''' try.
    ''' </summary>
    Public Sub Save()
        If Valid_Save() = True Then Exit Sub
        Dim ActionMode As String
        Dim strResult As String
        Dim strRetVal As String
        Dim strDel As String
        Dim CTcode As String

        Dim Buyer As String
        Dim Dtlcode As String
        Dim typCd As Integer
        Dim typDtl As Integer
        Dim ConUsage As String
        Dim ItName As String
        Dim ItSize As String
        Dim ItStyle As String
        Dim ItType As String
        Dim DeliveryDate As String
        Dim Unit As String
        ' First four characters of the buyer's short code, used as a UserCode prefix when the
        ' TrimBuyCode parameter is Y.
        ConUsage = VB.Left(BuyerShortCode(Val(TxtBuyer.Tag)), 4)
        ' Company parameters are read for lblCompany.Tag when it is positive, otherwise for the
        ' global company id; each row repeats the same choice when reading its code key.
        Dtlcode = VB.Strings.Trim(gblParameterValue("TrimBuyCode", IIf(Val(lblCompany.Tag) > 0, Val(lblCompany.Tag), Val(gblCompDet.CompanyId))))

        ' tblTrimSpec gets one row per grid row, with quantities and order data. tblTrimMst gets
        ' one item row per grid row, added in the same order.
        Dim ds As New DataSet("TrimSpec")
        Dim dtTrimSpec As New DataTable("tblTrimSpec")
        Dim dtMst As New DataTable("tblTrimMst")
        Dim IDtlrow As DataRow
        With dtTrimSpec
            .Columns.Add("Optype", Type.GetType("System.String"))
            .Columns.Add("Approved", Type.GetType("System.String"))
            .Columns.Add("OrderId", Type.GetType("System.Int32"))
            .Columns.Add("Spno", Type.GetType("System.Int32"))
            .Columns.Add("TrimId", Type.GetType("System.Int32"))
            .Columns.Add("Color", Type.GetType("System.String"))
            .Columns.Add("ASize", Type.GetType("System.String"))
            .Columns.Add("QtyPcs", Type.GetType("System.Int32"))
            .Columns.Add("Cons", Type.GetType("System.Double"))
            .Columns.Add("Allow", Type.GetType("System.Double"))
            .Columns.Add("Estimate", Type.GetType("System.Double"))
            .Columns.Add("Type", Type.GetType("System.String"))
            .Columns.Add("Source", Type.GetType("System.String"))
            .Columns.Add("Process", Type.GetType("System.String"))
            .Columns.Add("ProcessText", Type.GetType("System.String"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
            .Columns.Add("VendorId", Type.GetType("System.Int32"))
            .Columns.Add("Slno", Type.GetType("System.Int32"))
            .Columns.Add("InsertId", Type.GetType("System.Int32"))
            .Columns.Add("Unit", Type.GetType("System.String"))
            .Columns.Add("TrimReqDt", Type.GetType("System.String"))
            .Columns.Add("Divide", Type.GetType("System.Double"))
        End With
        With dtMst
            .Columns.Add("TrimId", Type.GetType("System.Int32"))
            .Columns.Add("TypeId", Type.GetType("System.Int32"))
            .Columns.Add("ContentId", Type.GetType("System.Int32"))
            .Columns.Add("UserCode", Type.GetType("System.String"))
            .Columns.Add("ItemDesc", Type.GetType("System.String"))
            .Columns.Add("ItColor", Type.GetType("System.String"))
            .Columns.Add("ItSize", Type.GetType("System.String"))
            .Columns.Add("ItStyle", Type.GetType("System.String"))
            .Columns.Add("ItemType", Type.GetType("System.String"))
            .Columns.Add("Unit", Type.GetType("System.String"))
            .Columns.Add("ConvCalc", Type.GetType("System.Double"))
        End With
        With grdTrimDetails
            ' Slno records this 1-based loop index, so the row's position in the grid becomes its
            ' line number.
            For Intcount = 1 To .MaxRows
                .Row = Intcount
                IDtlrow = dtTrimSpec.NewRow()
                IDtlrow("Optype") = Optype
                IDtlrow("OrderId") = Val(txtIpono.Tag)
                .Col = 1
                CTcode = Trim(.Text)
                ' Column 1 holding 1 or A marks the row approved; any other value, blank included,
                ' gives N.
                If Trim(CTcode) = "1" Or Trim(CTcode) = "A" Then
                    IDtlrow("Approved") = "Y"
                Else
                    IDtlrow("Approved") = "N"
                End If
                .Col = ColTspno
                IDtlrow("Spno") = Val(.Text)
                .Col = 2
                Buyer = Trim(.Text)
                .Col = 3
                typCd = Val(.CellTag())
                .Col = 4
                ' Column 4's tag gives the content id; a zero or non-numeric tag makes it 1.
                If Val(.CellTag()) > 0 Then
                    typDtl = Val(.CellTag())
                Else
                    typDtl = 1
                End If
                .Col = 5
                ItName = Trim(.Text)
                .Col = 8
                ItSize = Trim(.Text)
                ' Column 6 text is stored as ItColor in the master row.
                .Col = 6
                ItType = Trim(.Text)
                .Col = COlItStyle
                ItStyle = UCase(Trim(.Text))
                .Col = ColUnit
                Unit = Trim(.Text)
                .Col = ColType
                Dim ItemType As String
                ItemType = Trim(.Text)
                .Col = ColDivide
                ' ConvCalc gets the grid value unrounded, the same value the Divide column further
                ' down keeps.
                Dim lngDivide As Double
                lngDivide = Val(.Text)
                Dim ItemDtlRow As DataRow
                ItemDtlRow = dtMst.NewRow()
                ' The master row's TrimId is always 0; the row's trim id from Coltrimid goes only
                ' into the detail row.
                ItemDtlRow("TrimId") = 0
                ItemDtlRow("TypeId") = typCd
                ItemDtlRow("ContentId") = typDtl
                Dim mstKey As String
                ' Type O selects the OtherCode parameter and P selects PackCode; every other
                ' value, blank included, selects TrimCode.
                Select Case ItemType
                    Case "O"
                        mstKey = "OtherCode"
                    Case "P"
                        mstKey = "PackCode"
                    Case Else
                        mstKey = "TrimCode"
                End Select

                Dim ArtCd As String = VB.Strings.Trim(gblParameterValue(mstKey, IIf(Val(lblCompany.Tag) > 0, Val(lblCompany.Tag), Val(gblCompDet.CompanyId))))

                ' With TrimBuyCode Y the code is the buyer prefix plus the parameter value, so
                ' prefix ABCD and code TR give ABCDTR; otherwise it is the parameter value alone.
                If Dtlcode = "Y" Then
                    ItemDtlRow("UserCode") = Trim(ConUsage) & Trim(ArtCd)
                Else
                    ItemDtlRow("UserCode") = Trim(ArtCd)
                End If
                ItemDtlRow("ItemDesc") = Trim(ItName)
                ItemDtlRow("ItColor") = Trim(ItType)
                ItemDtlRow("ItSize") = Trim(ItSize)
                ItemDtlRow("ItStyle") = Trim(ItStyle)
                ItemDtlRow("ItemType") = Trim(ItemType)
                ItemDtlRow("Unit") = Trim(Unit)
                ItemDtlRow("ConvCalc") = Val(lngDivide)
                dtMst.Rows.Add(ItemDtlRow)
                .Col = Coltrimid
                IDtlrow("TrimId") = Val(.Text)
                .Col = 7
                IDtlrow("Color") = Trim(.Text)
                .Col = 9
                IDtlrow("Asize") = Trim(.Text)
                .Col = ColQty
                IDtlrow("QtyPcs") = Val(.Text)
                .Col = ColCons
                ' Cons is formatted to three decimals before the Double column converts it back,
                ' so 1.23456 is stored as 1.235.
                IDtlrow("Cons") = Format(Val(.Text), "#0.000")
                .Col = ColAllow
                IDtlrow("Allow") = Val(.Text)
                .Col = ColEstQty
                ' Estimate is rounded to a whole number by Math.Round, which rounds halves to
                ' even: 6.5 becomes 6 and 7.5 becomes 8. The #00 padding is lost once the Double
                ' column parses the text.
                IDtlrow("Estimate") = Format(Math.Round(Val(.Text)), "#00")
                .Col = ColType
                IDtlrow("Type") = Trim(.Text)
                .Col = 16
                IDtlrow("Source") = Trim(.Text)
                .Col = ColProcess
                IDtlrow("ProcessText") = Trim(.Text)
                ' Process is a Y or N flag for whether any process text is present; the text
                ' itself goes into ProcessText.
                If Len(Trim(.Text)) = 0 Then
                    IDtlrow("Process") = "N"
                Else
                    IDtlrow("Process") = "Y"
                End If
                .Col = ColRemarks
                IDtlrow("Remarks") = Trim(.Text)
                .Col = ColNomVendor
                IDtlrow("VendorId") = Val(.CellTag)
                IDtlrow("Slno") = Val(Intcount)
                .Col = ColInsertid
                IDtlrow("InsertId") = Val(.Text)
                .Col = ColUnit
                IDtlrow("Unit") = Trim(.Text)
                ' A valid request date is stored through DtToYMD; any other text becomes 19000101,
                ' so the column is never empty.
                .Col = ColReqDt
                If IsDate(.Text) Then
                    DeliveryDate = DtToYMD(CDate(.Text))
                Else
                    DeliveryDate = "19000101"
                End If
                IDtlrow("TrimReqDt") = DeliveryDate
                .Col = ColDivide
                IDtlrow("Divide") = Val(.Text)
                dtTrimSpec.Rows.Add(IDtlrow)
            Next
            ds.Tables.Add(dtTrimSpec)
            ds.Tables.Add(dtMst)
            Dim obj As New WovenServ.WovenService
            ' When BlnMstAuto is False the data goes to the Trimspecsavenew procedure as two XML
            ' documents; otherwise the whole DataSet goes to bTrimSpecSave.
            If BlnMstAuto = False Then
                Try
                    Dim da As New DataSet("Root")
                    ' Two separate copies are filtered: ds1 keeps the detail rows with Spno 0, and
                    ' ds2 keeps those with a non-zero Spno. Both keep the full tblTrimMst table.
                    Dim ds1 As DataSet = ds.Copy
                    Dim ds2 As DataSet = ds.Copy
                Header1:

                    ' RemoveAt shifts later rows down while the For bound was fixed at entry, so
                    ' after each removal the scan restarts from the top through GoTo. For rows
                    ' with Spno 5, 0 and 7, it removes index 0, restarts, keeps the 0 row, then
                    ' removes the 7 row.
                    For i As Integer = 0 To ds1.Tables("tblTrimSpec").Rows.Count - 1
                        Dim drt As DataRow = ds1.Tables("tblTrimSpec").Rows(i)
                        If drt.Item("Spno") <> 0 Then
                            ds1.Tables("tblTrimSpec").Rows.RemoveAt(i)
                            GoTo Header1
                        End If
                        drt = Nothing
                    Next
                Header2:

                    For j As Integer = 0 To ds2.Tables("tblTrimSpec").Rows.Count - 1
                        Dim drt As DataRow = ds2.Tables("tblTrimSpec").Rows(j)
                        If drt.Item("Spno") = 0 Then
                            ds2.Tables("tblTrimSpec").Rows.RemoveAt(j)
                            GoTo Header2
                        End If
                        drt = Nothing
                    Next
                    ' The header XML carries the Spno-0 rows and the detail XML the rows with a
                    ' Spno; each also carries every master row.
                    Dim ParHead As New WovenServ.SqlParameter
                    With ParHead
                        .ParameterName = "@HeaderDoc"
                        .DbType = WovenServ.DbType.String
                        .Value = ds1.GetXml
                    End With
                    Dim Pardtl As New WovenServ.SqlParameter
                    With Pardtl
                        .ParameterName = "@DetailDoc"
                        .DbType = WovenServ.DbType.String
                        .Value = ds2.GetXml
                    End With
                    Dim ParMode As New WovenServ.SqlParameter
                    With ParMode
                        .ParameterName = "@Mode"
                        .DbType = WovenServ.DbType.String
                        .Value = ActionMode
                    End With
                    Dim ParValue(2) As WovenServ.SqlParameter
                    ParValue(0) = ParHead
                    ParValue(1) = Pardtl
                    ParValue(2) = ParMode
                    Dim strValue As WovenServ.SqlParameter() = ParValue
                    Try
                        If obj Is Nothing Then
                            obj = New WovenServ.WovenService
                        End If
                        ' The service returns text, and any occurrence of Error: in it counts as
                        ' failure and is shown unchanged.
                        strResult = obj.ExecuteProcedure("Trimspecsavenew", strValue)
                        If (strResult.IndexOf("Error:") >= 0) Then
                            MsgBox(strResult, MsgBoxStyle.Critical, Text)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        Else
                            ' The last character of DelStr is dropped before wrapping, so a list
                            ' such as 12,15, becomes the clause and Spno in (12,15).
                            If Len(DelStr) > 0 Then
                                strDel = VB.Left(DelStr, Len(DelStr) - 1)
                                strDel = " and Spno in (" & strDel & ")"
                                Try
                                    ' The clause is appended to a text file on drive C; any error
                                    ' while writing it is ignored, so this logging never stops the
                                    ' save.
                                    Dim sw As New StreamWriter("C:\Out.Txt", True)
                                    ' Add some text to the file.
                                    sw.WriteLine(strDel)
                                    sw.Close()
                                Catch exLog As Exception
                                End Try

                                Try
                                    ' DelOpt applies the Spno clause to the order in txtIpono.Tag;
                                    ' an exception here exits before the Update step.
                                    strRetVal = obj.bTrimSpecUpdDel(Val(txtIpono.Tag), "DelOpt", strDel)
                                Catch ex As Exception
                                    Me.Cursor = Cursors.Default
                                    MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                                    Exit Sub
                                End Try
                                Me.Cursor = Cursors.Default
                            End If
                            ' Trim ids held in DelTrimId are passed to DeleteTrimItems, which
                            ' happens only on this route.
                            If Len(DelTrimId) > 0 Then
                                DeleteTrimItems(DelTrimId)
                            End If
                            Try
                                ' The Update call runs after the deletions; obj is cleared in
                                ' Finally whether the call succeeds or throws.
                                strRetVal = obj.bTrimSpecUpdDel(Val(txtIpono.Tag), "Update", "")
                            Catch ex As Exception
                                Me.Cursor = Cursors.Default
                                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                                Exit Sub
                            Finally
                                obj = Nothing
                            End Try
                            Me.Cursor = Cursors.Default
                            MsgBox("Record Saved", MsgBoxStyle.Information, Text)
                            ' A positive dblWoQty leads to an offer to regenerate the BOM for the
                            ' order; an empty string from ReGenBoMOrderwise counts as success.
                            If Val(dblWoQty) > 0 Then
                                If (MsgBox("Work Order Raised,Do u Want Regenerate the BOM", MsgBoxStyle.YesNo)) = DialogResult.Yes Then
                                    strRetVal = ReGenBoMOrderwise(Val(txtIpono.Tag), 0)
                                    If strRetVal = "" Then
                                        MsgBox("BOM Regenerated Successfully!", MsgBoxStyle.Information, Me.Text)
                                    Else
                                        MsgBox(strRetVal, MsgBoxStyle.Information, "Error Occuring on Regeneration of BOM")
                                    End If
                                End If
                            End If
                        End If
                    Catch ex As Exception
                        ' Shows the service reply first, which is empty if the call itself threw,
                        ' then the exception text.
                        MsgBox(strResult, MsgBoxStyle.Critical, Me.Text)
                        MsgBox(ex.Message)
                        Me.Cursor = Cursors.Default
                        Exit Sub

                    End Try

                Catch ex As Exception
                    Me.Cursor = Cursors.Default
                    MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End Try
                Me.Cursor = Cursors.Default
            Else
                Try
                    ' GetXMLDoc turns the whole DataSet, both tables with all their rows, into the
                    ' document for bTrimSpecSave. A blank reply means success, and anything else
                    ' is shown as the error.
                    strRetVal = obj.bTrimSpecSave(GetXMLDoc(ds))
                Catch ex As Exception
                    Me.Cursor = Cursors.Default
                    MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End Try
                Me.Cursor = Cursors.Default
                If Trim(strRetVal) = "" Then
                    ' Same deletion and Update steps as the procedure route, but without
                    ' DeleteTrimItems.
                    If Len(DelStr) > 0 Then
                        strDel = VB.Left(DelStr, Len(DelStr) - 1)
                        strDel = " and Spno in (" & strDel & ")"
                        Try
                            Dim sw As New StreamWriter("C:\Out.Txt", True)
                            ' Add some text to the file.
                            sw.WriteLine(strDel)
                            sw.Close()
                        Catch exLog As Exception
                        End Try

                        Try
                            strRetVal = obj.bTrimSpecUpdDel(Val(txtIpono.Tag), "DelOpt", strDel)
                        Catch ex As Exception
                            Me.Cursor = Cursors.Default
                            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                            Exit Sub
                        End Try
                        Me.Cursor = Cursors.Default
                    End If

                    Try
                        strRetVal = obj.bTrimSpecUpdDel(Val(txtIpono.Tag), "Update", "")
                    Catch ex As Exception
                        Me.Cursor = Cursors.Default
                        MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                        Exit Sub
                    Finally
                        obj = Nothing
                    End Try
                    Me.Cursor = Cursors.Default
                    MsgBox("Record Saved", MsgBoxStyle.Information, Text)
                    If Val(dblWoQty) > 0 Then
                        If (MsgBox("Work Order Raised,Do u Want Regenerate the BOM", MsgBoxStyle.YesNo)) = DialogResult.Yes Then
                            strRetVal = ReGenBoMOrderwise(Val(txtIpono.Tag), 0)
                            If strRetVal = "" Then
                                MsgBox("BOM Regenerated Successfully!", MsgBoxStyle.Information, Me.Text)
                            Else
                                MsgBox(strRetVal, MsgBoxStyle.Information, "Error Occuring on Regeneration of BOM")
                            End If
                        End If
                    End If

                Else
                    MsgBox(strRetVal, MsgBoxStyle.Critical, Me.Text)
                    Exit Sub

                End If
            End If
            ' Reached only after a successful save; Init and ToolbarWhenLoad reset the form and
            ' its toolbar.
            Call Init()
            ToolbarWhenLoad(tbrGeneral)
        End With
    End Sub

    ''' <summary>
    ''' Restores the white background and removes the error indicator that Valid_Save's ShowError
    ''' may have raised.
    ''' </summary>
    Private Sub TxtBuyer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBuyer.LostFocus
        TxtBuyer.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
        DisposeError()
    End Sub

    Private Sub txtIpono_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIpono.LostFocus
        txtIpono.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
        DisposeError()
    End Sub

    ''' <summary>
    ''' Clears any error indicator when the item code field loses focus.
    ''' </summary>
    Private Sub TxtItCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtItCode.LostFocus
        DisposeError()
    End Sub
    Private Sub txtCons_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCons.TextChanged

    End Sub

End Class
