' Supports a trim specification form built around the grid grdTrimDetails: it appends repeat items
' to the grid with computed estimated quantities, saves a grid row as a trim master through the
' bTrimDetGet procedure, marks trim masters inactive, and guards the form's inputs. Every grid
' read or write first sets .Row and .Col, because the grid exposes a single current cell and a
' block selection that all later calls act on. CreateTrimMaster keeps the buyer short code in
' BtnInsert.Tag so that BuyerShortCode is queried only while that tag is empty. SearchBysel
' rotates the global gblSearhby through five search modes.
Imports Target.WovenServ


Partial Public Class FrmTrimSpec
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region


    ''' <summary>
    ''' Appends one grid row from only the first row of RDt and does nothing when RDt is empty;
    ''' Type, Content and Vendor keep their display text in .Text and their ids in .CellTag, which
    ''' CreateTrimMaster later reads back as ids.
    ''' </summary>
    Public Sub Repeat_InsertItemsWithNoOption(ByVal RDt As DataTable)
        Dim VendorId As Long
        If RDt.Rows.Count = 0 Then Exit Sub
        With grdTrimDetails
            .MaxRows = .MaxRows + 1
            .Row = .MaxRows
            .Col = 2
            .Text = RDt.Rows(0).Item("ItemCode")
            .Col = Coltrimid
            .Text = RDt.Rows(0).Item("ItemCode")
            .Col = 3
            .Text = RDt.Rows(0).Item("Type")
            .CellTag = RDt.Rows(0).Item("TypeID_")
            .Col = 4
            .Text = RDt.Rows(0).Item("Content")
            .CellTag = RDt.Rows(0).Item("ContentId_")
            .Col = 5
            .Text = RDt.Rows(0).Item("ItemDesc")
            .Col = 6
            .Text = RDt.Rows(0).Item("ItColor")
            .Col = 7
            .Text = ""
            .Col = 8
            .Text = RDt.Rows(0).Item("ItSize")
            .Col = 9
            .Text = ""
            .Col = COlItStyle
            .Text = RDt.Rows(0).Item("ItStyle")
            .Col = ColCons
            .Text = RDt.Rows(0).Item("Cons")
            .Col = ColQty
            ' The quantity column takes the form's total quantity, not a value from RDt, so
            ' TxtTotqty must be filled before calling.
            .Text = Val(TxtTotqty.Text)
            .Col = ColAllow
            .Text = RDt.Rows(0).Item("Allow")
            Dim dblConsQty As Double
            Dim dblEstQty As Double

            ' Consumption is cut to three decimals, multiplied by the total quantity, and then
            ' raised by the allowance percent. For example, quantity 100, Cons 0.25 and Allow 5
            ' give 25 plus 1.25, which is 26.25.
            dblConsQty = Val(TxtTotqty.Text) * Format(Val(RDt.Rows(0).Item("Cons")), "#0.000")
            dblConsQty = Val(dblConsQty) + (dblConsQty * Val(RDt.Rows(0).Item("Allow")) / 100)

            ' With a divisor, the estimate rounds up at two-decimal precision. For 26.25 / 12 =
            ' 2.1875, Round(..,0) gives 2, which is below 2.19, so the estimate becomes 3. A
            ' quotient such as 2.001 rounds to 2.00 at two decimals and stays at 2.
            If Val(RDt.Rows(0).Item("Divide")) > 0 Then
                dblEstQty = Math.Round(dblConsQty / Val(RDt.Rows(0).Item("Divide")), 0)
                If dblEstQty < Math.Round(dblConsQty / Val(RDt.Rows(0).Item("Divide")), 2) Then dblEstQty = dblEstQty + 1

                .Col = ColDivide
                .Text = Val(RDt.Rows(0).Item("Divide"))

            Else

                ' Without a divisor, any fractional part rounds up, so 26.25 becomes 27 and 26.0
                ' stays 26. The comparison also catches banker's rounding, where 26.5 rounds to
                ' 26.
                If Math.Round(dblConsQty, 0) < Val(dblConsQty) Then
                    dblConsQty = Math.Round(dblConsQty, 0) + 1
                Else : dblConsQty = Math.Round(dblConsQty)
                End If
                dblEstQty = Val(dblConsQty)
                .Col = ColDivide
                .Text = RDt.Rows(0).Item("Divide")
            End If

            .Col = ColEstQty
            .Text = Val(dblEstQty)
            .Col = 16
            .Text = RDt.Rows(0).Item("Source")
            ' A new repeat row starts with Tspno 0. CreateTrimMaster later stores the returned
            ' @CType in this column's CellTag.
            .Col = ColTspno
            .Text = 0

            .Col = ColNomVendor
            .Text = RDt.Rows(0).Item("VendorName")
            .CellTag = RDt.Rows(0).Item("Vendorid_")
            .Col = ColUnit
            .Text = RDt.Rows(0).Item("Unit")
            .Col = ColType
            .Text = RDt.Rows(0).Item("type1")
            .Col = ColInsertid
            .Text = RDt.Rows(0).Item("InsertId")
        End With
    End Sub

    ''' <summary>
    ''' Returns the trimmed ShCode for the buyer, and an empty string when the query returns no
    ''' tables. Val keeps only a number in the SQL text.
    ''' </summary>
    Public Function BuyerShortCode(ByVal lngBuyerid As Long) As String
        Dim dsBuy As Object = New DataSet
        Dim StrStr As String
        StrStr = "Select ShCode from tblbuyerMst where BuyerId=" & Val(lngBuyerid)

        dsBuy = ExecuateQuery(StrStr)

        If dsBuy.tables.count <> 0 Then

            If dsBuy.tables(0).rows.count <> 0 Then
                BuyerShortCode = Trim(dsBuy.tables(0).rows(0).item("ShCode"))
            End If
        Else
            BuyerShortCode = ""
        End If
    End Function



    Private Sub lblCompany_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblCompany.LinkClicked

    End Sub

    ''' <summary>
    ''' Emptying the repeat number also clears the id stored in its Tag, so no id from an earlier
    ''' entry is left behind.
    ''' </summary>
    Private Sub TxtRepeatno_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRepeatno.KeyUp
        If Len(TxtRepeatno.Text) = 0 Then TxtRepeatno.Tag = ""
    End Sub

    ''' <summary>
    ''' The process text box is usable only while the box is checked, and unchecking it discards
    ''' what was typed. CheckStateChanged below repeats the same logic.
    ''' </summary>
    Private Sub ChkProcess_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkProcess.CheckedChanged
        If ChkProcess.Checked = True Then
            TxtProcess.Enabled = True
        Else
            TxtProcess.Text = ""
            TxtProcess.Enabled = False
        End If
    End Sub


    Private Sub ChkProcess_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkProcess.CheckStateChanged
        If ChkProcess.Checked = True Then
            TxtProcess.Enabled = True
        Else
            TxtProcess.Text = ""
            TxtProcess.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' True makes the four item text boxes editable. False makes them read-only and also changes
    ''' the description, colour, size and style grid columns to CellType 5 for every row.
    ''' </summary>
    Public Sub MasterLock(ByVal BlnAuto As Boolean)
        txtITColor.ReadOnly = Not BlnAuto
        txtItdesc.ReadOnly = Not BlnAuto
        txtItSize.ReadOnly = Not BlnAuto
        txtItStyle.ReadOnly = Not BlnAuto
        If Not BlnAuto Then
            With grdTrimDetails
                ' With an empty grid the text boxes are still set above, and only the grid work is
                ' skipped.
                If .MaxRows = 0 Then Exit Sub
                .Row = 1
                .Col = 1
                .Action = 0
                .Focus()
                .Row = 1
                .Row2 = .MaxRows
                .Col = 5
                .Col2 = 5
                ' In block mode the next Action and CellType apply to the whole Row..Row2 by
                ' Col..Col2 range. The range is reset for each column, and BlockMode is turned off
                ' at the end so later single-cell writes are not applied to a block.
                .BlockMode = True
                .Action = 2
                .CellType = 5
                .Row = 1
                .Row2 = .MaxRows
                .Col = 6
                .Col2 = 6
                .Action = 2
                .CellType = 5
                .Row = 1
                .Row2 = .MaxRows
                .Col = 8
                .Col2 = 8
                .Action = 2
                .CellType = 5
                .Row = 1
                .Row2 = .MaxRows
                .Col = COlItStyle
                .Col2 = COlItStyle
                .Action = 2
                .CellType = 5
                .BlockMode = False
            End With

        End If
    End Sub
    ''' <summary>
    ''' Moves to the next search mode after StrSearch and marks its label red after resetting all
    ''' five labels to navy. The order cycles CODE, DESC, STYLE, COLOR, SIZE and back to CODE, and
    ''' an unknown value falls back to CODE.
    ''' </summary>
    Public Sub SearchBysel(ByVal StrSearch As String)
        lblItSize.ForeColor = Color.Navy
        lblItStyle.ForeColor = Color.Navy
        lblItColor.ForeColor = Color.Navy
        Label12.ForeColor = Color.Navy
        Label10.ForeColor = Color.Navy
        Select Case UCase(StrSearch)
            Case "CODE"
                gblSearhby = "DESC"
                Label12.ForeColor = Color.Red
            Case "DESC"
                gblSearhby = "STYLE"
                lblItStyle.ForeColor = Color.Red

            Case "STYLE"
                gblSearhby = "COLOR"
                lblItColor.ForeColor = Color.Red
            Case "COLOR"
                gblSearhby = "SIZE"
                lblItSize.ForeColor = Color.Red
            Case "SIZE"
                gblSearhby = "CODE"
                Label10.ForeColor = Color.Red
            Case Else
                gblSearhby = "CODE"
                Label10.ForeColor = Color.Red
        End Select
    End Sub
    ''' <summary>
    ''' Only digits, the decimal point and backspace are accepted; any other key is dropped by
    ''' setting Handled. txtAllow uses the same filter.
    ''' </summary>
    Private Sub txtCons_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCons.KeyPress
        If (CStr(e.KeyChar) >= "0" And CStr(e.KeyChar) <= "9") Or CStr(e.KeyChar) = "." Or e.KeyChar = ChrW(8) Then

        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtAllow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAllow.KeyPress
        If (CStr(e.KeyChar) >= "0" And CStr(e.KeyChar) <= "9") Or CStr(e.KeyChar) = "." Or e.KeyChar = ChrW(8) Then

        Else
            e.Handled = True
        End If
    End Sub

    Private Sub ChkClear_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkClear.CheckedChanged


    End Sub

    ''' <summary>
    ''' A right click clears the item entries through ClearItems, while a left click only toggles
    ''' the box, since CheckedChanged is empty.
    ''' </summary>
    Private Sub ChkClear_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ChkClear.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ClearItems()
        End If
    End Sub

    Private Sub FrmTrimSpec_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave

    End Sub

    ''' <summary>
    ''' Closing is cancelled while the grid still holds rows and BlnMstAuto is False. GuIdentity is
    ''' set to "T" before that check, so it changes even when the close is cancelled.
    ''' </summary>
    Private Sub FrmTrimSpec_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        GuIdentity = "T"
        If grdTrimDetails.MaxRows > 0 And BlnMstAuto = False Then
            MsgBox("Some Items available Spec list,Pls Properly Cancel then Exit from the Specification", MsgBoxStyle.Information, Me.Text)
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' An apostrophe typed into the item description is discarded. The colour, size and style boxes
    ''' below do the same.
    ''' </summary>
    Private Sub txtItdesc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtItdesc.KeyPress
        If e.KeyChar = "'"c Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

    Private Sub txtITColor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtITColor.KeyPress
        If e.KeyChar = "'"c Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

    Private Sub txtItSize_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtItSize.KeyPress
        If e.KeyChar = "'"c Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

    Private Sub txtItStyle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtItStyle.KeyPress
        If e.KeyChar = "'"c Then
            e.Handled = True
            Exit Sub
        End If
    End Sub
    Public Function CreateTrimMaster(ByVal lngRowNo As Integer) As Integer
        ' The first four characters of the buyer short code are fetched once, using the buyer id
        ' in TxtBuyer.Tag, and then reused while the tag stays set.
        If Len(BtnInsert.Tag) = 0 Then

            BtnInsert.Tag = Strings.Left(BuyerShortCode(Val(TxtBuyer.Tag)), 4)
        End If
        Dim strBuyCode, strTrimCode, strTrimCode2 As String
        Dim strSql As String
        strBuyCode = Trim(CStr(BtnInsert.Tag))
        ' The company id comes from lblCompany.Tag when it is positive, and otherwise from
        ' gblCompDet. The "TrimBuyCode" setting decides below whether the user code gets the buyer
        ' prefix.
        strSql = Trim(gblParameterValue("TrimBuyCode", (IIf(Val(lblCompany.Tag) > 0, Val(lblCompany.Tag), Val(gblCompDet.CompanyId)))))
        Dim G As New WovenService

        With Me.grdTrimDetails

            ' Every parameter below is read from this row, because only .Col changes after this
            ' point.
            .Row = lngRowNo

            Dim pTrimId As New SqlParameter
            pTrimId.ParameterName = "@TrimId"
            pTrimId.DbType = DbType.Int64
            pTrimId.Direction = ParameterDirection.InputOutput
            .Col = Coltrimid
            pTrimId.Value = Val(.CellTag)
            Dim pCType As New SqlParameter
            pCType.ParameterName = "@CType"
            pCType.DbType = DbType.String
            pCType.Direction = ParameterDirection.InputOutput
            pCType.Value = "N"

            Dim pItemCode As New SqlParameter
            pItemCode.ParameterName = "@ItemCode"
            pItemCode.DbType = DbType.String
            pItemCode.Direction = ParameterDirection.InputOutput
            ' This value serves only as a placeholder for the output. For a variable-length
            ' parameter without an explicit Size, ADO.NET infers the size from the value, so these
            ' 20 characters bound the returned code.
            pItemCode.Value = "12345678901234567890"

            Dim pTypeId As New SqlParameter
            pTypeId.ParameterName = "@TypeId"
            pTypeId.DbType = DbType.Int64
            .Col = 3
            pTypeId.Value = Val(.CellTag)


            Dim pContentId As New SqlParameter
            pContentId.ParameterName = "@ContentId"
            pContentId.DbType = DbType.Int64
            .Col = 4
            ' A missing or zero content id is sent as 1.
            If Val(.CellTag) > 0 Then
                pContentId.Value = Val(.CellTag)
            Else : pContentId.Value = 1
            End If
            Dim pUserCode As New SqlParameter
            pUserCode.ParameterName = "@UserCode"
            pUserCode.DbType = DbType.String
            .Col = ColType

            ' The row's type picks which company setting supplies the code: "O" uses OtherCode,
            ' "P" uses PackCode, and anything else uses TrimCode.
            Select Case Trim(.Text)
                Case "O"
                    strTrimCode = "OtherCode"
                Case "P"
                    strTrimCode = "PackCode"
                Case Else
                    strTrimCode = "TrimCode"

            End Select

            Dim strCompCode As String
            strCompCode = Trim(gblParameterValue(strTrimCode, (IIf(Val(Me.lblCompany.Tag) > 0, Val(Me.lblCompany.Tag), Val(gblCompDet.CompanyId)))))
            ' When TrimBuyCode is "Y", the buyer code is prefixed, so buyer "ABCD" and company
            ' code "TR" give "ABCDTR". Otherwise only the company code is sent.
            If strSql = "Y" Then
                pUserCode.Value = Trim(strBuyCode) & Trim(strCompCode)
            Else
                pUserCode.Value = Trim(strCompCode)
            End If

            Dim pItemDesc As New SqlParameter
            pItemDesc.ParameterName = "@ItemDesc"
            pItemDesc.DbType = DbType.String
            .Col = 5
            pItemDesc.Value = Trim(.Text)

            Dim pItColor As New SqlParameter
            pItColor.ParameterName = "@ItColor"
            pItColor.DbType = DbType.String
            .Col = 6
            pItColor.Value = Trim(.Text)

            Dim pItSize As New SqlParameter
            pItSize.ParameterName = "@ItSize"
            pItSize.DbType = DbType.String
            .Col = 8
            pItSize.Value = Trim(.Text)

            Dim pItStyle As New SqlParameter
            pItStyle.ParameterName = "@ItStyle"
            pItStyle.DbType = DbType.String
            .Col = COlItStyle
            pItStyle.Value = Trim(.Text)
            Dim pItemType As New SqlParameter
            pItemType.ParameterName = "@ItemType"
            pItemType.DbType = DbType.String
            .Col = ColType
            pItemType.Value = Trim(.Text)


            Dim pUnit As New SqlParameter
            pUnit.ParameterName = "@Unit"
            pUnit.DbType = DbType.String
            .Col = ColUnit
            pUnit.Value = Trim(.Text)


            Dim pConvCalc As New SqlParameter
            pConvCalc.ParameterName = "@ConvCalc"
            pConvCalc.DbType = DbType.Decimal
            .Col = ColDivide
            pConvCalc.Value = Val(.Text)

            ' The array has 13 slots. The last three are filled through the column constants, and
            ' the results are read back through the same constants, so pParam(ColCons) is @CType
            ' and pParam(ColQty) is @ItemCode.
            Dim pParam(12) As SqlParameter
            pParam(0) = pTrimId
            pParam(1) = pTypeId
            pParam(2) = pContentId
            pParam(3) = pUserCode
            pParam(4) = pItemDesc
            pParam(5) = pItColor
            pParam(6) = pItSize
            pParam(7) = pItStyle
            pParam(8) = pItemType
            pParam(9) = pUnit
            pParam(COlItStyle) = pConvCalc

            pParam(ColCons) = pCType
            pParam(ColQty) = pItemCode

            Dim Results As String
            Dim Err1 As Exception
            Try

                ' A numeric result string counts as success. The output parameters are read only
                ' in that case.
                Results = G.ExecuteProcedure("bTrimDetGet", pParam)
                If IsNumeric(Results) = True Then

                    ' Only output parameters declared InputOutput carry values back, which is why
                    ' @TrimId, @CType and @ItemCode use that direction.
                    CreateTrimMaster = pParam(0).Value

                    grdTrimDetails.Col = ColTspno
                    grdTrimDetails.CellTag = Trim(pParam(ColCons).Value)

                    grdTrimDetails.Col = 2
                    grdTrimDetails.Text = Trim(pParam(ColQty).Value)
                    CreateTrimMaster = CreateTrimMaster
                    Exit Function
                End If
            Catch Err1

                Results = Err1.Message
            End Try
        End With
    End Function
    ''' <summary>
    ''' Sets Active to 'N' on the listed trim masters instead of deleting them. Ids that still
    ''' appear in MstvTrimMst are left active.
    ''' </summary>
    Public Sub DeleteTrimItems(ByVal DelStrId As String)
        Dim G As Target.WovenServ.WovenService
        Dim strSql As String
        Try
            ' DelStrId is expected to end with a comma. An empty string makes Left throw, and that
            ' error ends in the message box below.
            DelStrId = Strings.Left(DelStrId, Len(DelStrId) - 1)
            Dim IdList As New List(Of String)
            ' Only numeric entries are kept and each is rewritten as a whole number. For example,
            ' "12,abc,15," becomes "12,15", so only digits and commas reach the SQL text.
            For Each StrId As String In Split(DelStrId, ",")
                If IsNumeric(Trim(StrId)) Then IdList.Add(CStr(CLng(Val(StrId))))
            Next
            DelStrId = String.Join(",", IdList)
            G = New Target.WovenServ.WovenService

            ' The same id list limits both the update and the subquery, so only the requested ids
            ' are ever compared against MstvTrimMst.
            strSql = "Update tbltriMmst set Active ='N'" & " where Trimid in(" & DelStrId & ")" & " and Trimid Not in (" & _
                        "Select Distinct id as TrimId from MstvTrimMst where id in (" & DelStrId & "))"
            G.ExecuteQuery(strSql)
            G = Nothing
        Catch Err As Exception

            MsgBox(Err.ToString, MsgBoxStyle.Information, "Master Cleaning Process")
        End Try

    End Sub
End Class
