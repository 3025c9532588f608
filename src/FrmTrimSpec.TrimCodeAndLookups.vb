' Trim-spec form logic that fetches colour and size data from the WovenService web service,
' deletes a spec, creates trim master records, runs search dialogs and drives a small consumption
' calculator. Search results put the visible text in a control's Text and the chosen id in its
' Tag. The KeyDown handlers skip the search while Tag is above zero, and the KeyUp handlers reset
' Tag when the text is emptied so the search can run again. The label Click handlers build an F2
' KeyEventArgs and call the matching KeyDown handler, so clicking a label and pressing F2 share
' one path.
Imports System.Math

Partial Public Class FrmTrimSpec
    Inherits System.Windows.Forms.Form
    'FOr grid
    Private Const ColPostatus = 23
    ''' <summary>
    ''' Grid column indexes read by Delete: a numeric value above zero in column 23, or "Y" in
    ''' column 27, blocks deleting the spec.
    ''' </summary>
    Private Const ColReqrcd = 27

    Private Sub txtCons_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCons.LostFocus
        DisposeError()
    End Sub
    Private Sub LstDesign_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstDesign.LostFocus
        DisposeError()
    End Sub
    Private Sub LstSize_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstSize.LostFocus
        DisposeError()
    End Sub
    ''' <summary>
    ''' Makes three ColorSizeRet calls for the same order, with type "Size", then "Color", then
    ''' empty, and merges them into ColSizeDs as tblColor, tblSize and tblColSize. ColSizeDs is
    ''' replaced by the colour result, so tblSize is kept only when the colour call returned a
    ''' table. tblColSize is added whenever the third call returns a table. Any error is shown in a
    ''' message box and not rethrown.
    ''' </summary>
    Public Sub GetColorSize(ByVal lngOrderid As Long)
        Try
            Dim mydoc As New Xml.XmlDocument
            ColSizeDs = New DataSet
            Dim DsTmp As New DataSet("Size")

            Dim Wservice As WovenServ.WovenService
            Wservice = New WovenServ.WovenService


            mydoc.LoadXml(Wservice.ColorSizeRet(Val(lngOrderid), "Size", "").OuterXml)
            DsTmp = cnvtToDs(mydoc)


            If DsTmp.Tables.Count <> 0 Then
                DsTmp.Tables(0).TableName = "tblSize"
            End If

            mydoc.LoadXml(Wservice.ColorSizeRet(Val(lngOrderid), "Color", "").OuterXml)
            ' This assignment replaces the empty DataSet created at the top, so anything put in
            ' ColSizeDs before this point would be lost.
            ColSizeDs = cnvtToDs(mydoc)

            If ColSizeDs.Tables.Count <> 0 Then
                ColSizeDs.Tables(0).TableName = "tblColor"
                If DsTmp.Tables.Count <> 0 Then
                    Try
                        ' A Copy is added because a DataTable can belong to only one DataSet, and
                        ' the original still belongs to DsTmp.
                        ColSizeDs.Tables.Add(DsTmp.Tables("tblSize").Copy)
                    Catch nlEx As NullReferenceException
                        MsgBox(nlEx.ToString)
                    End Try
                End If

            End If

            ' An empty type string asks the service for the combined colour-size table.
            mydoc.LoadXml(Wservice.ColorSizeRet(Val(lngOrderid), "", "").OuterXml)
            DsTmp = cnvtToDs(mydoc)
            If DsTmp.Tables.Count <> 0 Then
                DsTmp.Tables(0).TableName = "tblColSize"
                Try
                    ColSizeDs.Tables.Add(DsTmp.Tables("tblColSize").Copy)
                Catch nlEx As NullReferenceException
                    MsgBox(nlEx.ToString)
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            End If
            ' Only the last reply dataset is disposed; ColSizeDs keeps its own copies of the
            ' tables.
            DsTmp.Dispose()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Makes one ColorSizeRet call with the caller's type and condition and returns the converted
    ''' dataset. It also stores that dataset in the form-level Ds field. Service errors are not
    ''' caught here and reach the caller.
    ''' </summary>
    Public Function GetColorSizeDircect(ByVal LngOrderid As Long, ByVal Strtype As String, ByVal Strcond As String) As DataSet

        Dim Wservice As New WovenServ.WovenService
        Dim mydoc As New Xml.XmlDocument
        mydoc.LoadXml(Wservice.ColorSizeRet(LngOrderid, Strtype, Strcond).OuterXml)
        Ds = New DataSet
        Ds = cnvtToDs(mydoc)
        Return Ds
    End Function
    ''' <summary>
    ''' Checks every grid row before asking anything and stops at the first blocked row, reporting
    ''' its 1-based row number. For example, a value of 2 in column 23 of row 3 shows "Row No=3",
    ''' and nothing is deleted. After confirmation the service's reply string decides the result:
    ''' empty means success and the form is reset, and any other text is shown as the error.
    ''' </summary>
    Public Sub Delete(ByVal LngOrderid As Long)
        With grdTrimDetails
            Dim Intcount As Integer
            For Intcount = 1 To .MaxRows
                .Row = Intcount
                .Col = ColPostatus
                If Val(.Text) > 0 Then
                    MsgBox("Po raised for this Item,Can't Delete - Row No=" & Intcount, MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
                .Row = Intcount
                .Col = ColReqrcd
                If Trim(.Text) = "Y" Then
                    MsgBox("Request Received for this Item,Can't Delete - Row No=" & Intcount, MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
            Next

        End With
        ' DefaultButton2 makes No the default button, so pressing Enter cancels the delete.
        If (MsgBox("Are You sure to Delete this Spec(Y/N)?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No) Then
            Exit Sub
        End If

        Dim myService As New WovenServ.WovenService
        Dim Sp As String
        Try
            Sp = myService.rTrimSpecDel(LngOrderid)
            myService = Nothing
        Catch ex As Exception
            myService = Nothing
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

        ' rTrimSpecDel reports failure through its returned text, so only an empty string counts
        ' as success.
        If Sp = "" Then
            Init()
            ToolbarWhenLoad(tbrGeneral)
            MsgBox("Records Deleted", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(Sp, MsgBoxStyle.Critical, Me.Text)
        End If

    End Sub

    Private Sub txtItSize_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItSize.TextChanged

    End Sub

    ''' <summary>
    ''' Opens the trim item search and, on success, fills every item field, loads the item through
    ''' Retitem and moves focus to CboSource. It does nothing once an item code is chosen
    ''' (TxtItCode.Tag above zero). An item type or the Cost or Sample option must be selected
    ''' before it runs.
    ''' </summary>
    Public Sub TrimHelp(Optional ByVal StrDeftext As String = "", Optional ByVal intDefCol As Integer = 0)
        If Val(TxtItCode.Tag) > 0 Then Exit Sub
        If Val(txtItem.Tag) = 0 And RdoCost.Checked = False And RdoSample.Checked = False Then
            MsgBox("Please Select Item Type", MsgBoxStyle.Information, Me.Text)
            txtItem.Focus()
            Exit Sub
        End If
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim clsObj As New clsGblSearch
        Dim mobj As clsGblSearch.TrimCodeType
        Dim Strcond As String
        Dim Digit As Integer
        ' The condition is built as SQL fragments that each begin with "and". With txtItem.Tag "5"
        ' it becomes " and T.ItemType In('T','P')  And M.TypeID='5'".
        Strcond += " and T.ItemType In('T','P') "
        If Val(txtItem.Tag) > 0 Then
            Strcond += " And M.TypeID='" & Val(txtItem.Tag) & "'"
        End If
        ' gblSearhby chooses the column the search starts on: CODE 0, DESC 7, COLOR 8, SIZE 9,
        ' STYLE COlItStyle, and 0 for anything else.
        Select Case UCase(gblSearhby)
            Case "CODE"
                Digit = 0
            Case "DESC"
                Digit = 7
            Case "STYLE"
                Digit = COlItStyle
            Case "COLOR"
                Digit = 8
            Case "SIZE"
                Digit = 9
            Case Else
                Digit = 0
        End Select

        ' The option buttons choose the search mode letter. C filters by the cost number kept in
        ' RdoCost.Tag, S filters by the order id in txtIpono.Tag, and M adds no extra filter.
        If RdoCost.Checked Then
            Strcond += " and CT.CostNo='" & Val(RdoCost.Tag) & "'"
            mobj = clsObj.TrimITemCode(StrDeftext, Strcond, Digit, True, "C")
        ElseIf RdoSample.Checked Then
            Strcond += " and O.Orderid=" & Val(txtIpono.Tag)
            mobj = clsObj.TrimITemCode(StrDeftext, Strcond, Digit, True, "S")
        Else
            mobj = clsObj.TrimITemCode(StrDeftext, Strcond, Digit, True, "M")
        End If
        If mobj.Ret Then
            txtItem.Text = mobj.TrimType
            txtItem.Tag = mobj.TypeID
            TxtItCode.Text = mobj.ItemCode
            TxtItCode.Tag = mobj.TrimID
            txtItem.Text = mobj.TrimType
            txtItem.Tag = mobj.TypeID
            txtContent.Text = mobj.TrimContent
            txtContent.Tag = mobj.ContentID
            txtItdesc.Text = mobj.TrimDesc
            txtITColor.Text = mobj.TrimColor
            txtItSize.Text = mobj.TrimSize
            txtItStyle.Text = mobj.TrimStyle
            Retitem(Val(mobj.TrimID))
            System.Windows.Forms.Cursor.Current = Cursors.Default
            CboSource.Focus()
        Else
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub txtItdesc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItdesc.TextChanged

    End Sub

    ''' <summary>
    ''' When BlnMstAuto is False this opens the generic search on DESC. Otherwise it acts like
    ''' pressing F2 in the style box.
    ''' </summary>
    Private Sub lblItStyle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblItStyle.Click
        If BlnMstAuto = False Then
            SearchBysel("DESC")
        Else
            Dim E1 As New KeyEventArgs(Keys.F2)
            txtItStyle_KeyDown(sender, E1)
        End If
    End Sub

    ''' <summary>
    ''' Enter or F2 opens the content master search with the typed text. Whatever it returns is
    ''' written back into the box and its Tag, and focus moves to the item code box if that box is
    ''' enabled. The Tag guard means a chosen content must be cleared before it can be searched
    ''' again.
    ''' </summary>
    Private Sub txtContent_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtContent.KeyDown
        If Val(txtContent.Tag) > 0 Then Exit Sub
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Dim Objcont As clsGblSearch.ContentType
            Objcont = New clsGblSearch.ContentType
            Objcont = clsObj.ContentMaster(Trim(txtContent.Text), True, "T", True)
            txtContent.Text = Trim(Objcont.Content)
            txtContent.Tag = Trim(Objcont.ContentId)
            Objcont = New clsGblSearch.ContentType
            If TxtItCode.Enabled Then TxtItCode.Focus()
        End If
    End Sub

    Private Sub lblContent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblContent.Click
        Dim E1 As New KeyEventArgs(Keys.F2)
        txtContent_KeyDown(sender, E1)
    End Sub

    ''' <summary>
    ''' Emptying the box clears Tag, which re-enables the search in txtContent_KeyDown.
    ''' </summary>
    Private Sub txtContent_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtContent.KeyUp
        If Len(txtContent.Text) = 0 Then
            txtContent.Tag = ""
        End If
    End Sub
    ''' <summary>
    ''' Builds a one-row tblItemMst table with Optype "New", TrimId 0 and fixed defaults, serialises
    ''' it through GetXMLDoc and sends it to bTrimSave. The reply is always shown to the user. The
    ''' new trim id is read from that reply, and 0 is returned when the reply gives no id or the
    ''' service call throws.
    ''' </summary>
    Public Function GetTrimid(ByVal IntTypeId As Long, ByVal IntContentId As Long, ByVal StrTrimDes As String, ByVal StrTrimSize As String, ByVal StrTrimColor As String, ByVal StrTrimStyle As String, ByVal StrTrimUnit As String, ByVal StrTrimtype As String) As Long
        Dim tblItemMst As New DataTable
        Dim ItemDs As New DataSet
        tblItemMst = New DataTable("tblItemMst")
        ItemDs = New DataSet("ItemMaster")
        'Create Table For data save
        With tblItemMst
            .Columns.Add("Optype", Type.GetType("System.String"))
            .Columns.Add("TrimId", Type.GetType("System.Int32"))
            .Columns.Add("TypeId", Type.GetType("System.Int32"))
            .Columns.Add("ContentId", Type.GetType("System.Int32"))
            .Columns.Add("ItemCode", Type.GetType("System.String"))
            .Columns.Add("UserCode", Type.GetType("System.String"))
            .Columns.Add("ItemDesc", Type.GetType("System.String"))
            .Columns.Add("ItSize", Type.GetType("System.String"))
            .Columns.Add("ItColor", Type.GetType("System.String"))
            .Columns.Add("ItStyle", Type.GetType("System.String"))
            .Columns.Add("ItemType", Type.GetType("System.String"))
            .Columns.Add("Unit", Type.GetType("System.String"))
            .Columns.Add("SecUnit", Type.GetType("System.String"))
            .Columns.Add("ConvCalc", Type.GetType("System.Int32"))
            .Columns.Add("StockReq", Type.GetType("System.String"))
            .Columns.Add("Rate", Type.GetType("System.Double"))
            .Columns.Add("OpStock", Type.GetType("System.Double"))
            .Columns.Add("StockQty", Type.GetType("System.Double"))
            .Columns.Add("Active", Type.GetType("System.String"))
        End With
        Dim Dbrow As DataRow
        With tblItemMst
            Dbrow = .NewRow
            Dbrow.Item("Optype") = "New"
            Dbrow.Item("TrimId") = (0)
            Dbrow.Item("TypeId") = Val(IntTypeId)
            Dbrow.Item("ContentId") = Val(IntContentId)
            Dbrow.Item("ItemCode") = ""
            Dbrow.Item("UserCode") = "Abc"
            Dbrow.Item("ItemDesc") = Trim(StrTrimDes)
            Dbrow.Item("ItSize") = Trim(StrTrimSize)
            Dbrow.Item("ItColor") = Trim(StrTrimColor)
            Dbrow.Item("ItStyle") = Trim(StrTrimStyle)
            Dbrow.Item("ItemType") = Trim(StrTrimtype)
            Dbrow.Item("Unit") = Trim(StrTrimUnit)
            Dbrow.Item("SecUnit") = ""
            Dbrow.Item("ConvCalc") = 0
            Dbrow.Item("StockReq") = "O"
            Dbrow.Item("Rate") = 0
            Dbrow.Item("OpStock") = 0
            Dbrow.Item("StockQty") = 0
            Dbrow.Item("Active") = "Y"
            .Rows.Add(Dbrow)
        End With
        ItemDs.Tables.Add(tblItemMst)
        Dim ErrMsg As String
        Dim TrimId As Long

        Me.Cursor = Cursors.WaitCursor
        Dim Wservice As WovenServ.WovenService
        Wservice = New WovenServ.WovenService
        Try
            ErrMsg = Wservice.bTrimSave(GetXMLDoc(ItemDs))
        Catch ex As Exception
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Default
        MsgBox(ErrMsg)
        ' A reply starting with "OK" or "EX" (in any case) carries the id after its first two
        ' characters. For example, "OK125" returns 125 and "ex40" returns 40; any other reply
        ' leaves TrimId at 0.
        If UCase(Microsoft.VisualBasic.Left(ErrMsg, 2)) = "OK" Or UCase(Microsoft.VisualBasic.Left(ErrMsg, 2)) = "EX" Then
            TrimId = Val(Mid(ErrMsg, 3))
        End If
        Wservice.Dispose()
        tblItemMst = Nothing
        Return TrimId
    End Function
    ''' <summary>
    ''' Takes the characters of StrUserCode up to its first digit, then removes StrParaCode from the
    ''' end of that prefix if it ends with it. For example, "ABCX12" with "X" gives prefix "ABCX"
    ''' and returns "ABC". If the first character is a digit, or an exception is caught, the result
    ''' is Nothing.
    ''' </summary>
    Private Function GetUserCode(ByVal StrUserCode As String, ByVal StrParaCode As String) As String
        Dim StrTmp As String
        Try
            Dim IntPos As Integer
            For IntPos = 1 To Len(StrUserCode)
                If IsNumeric(Mid(StrUserCode, IntPos, 1)) = True Then
                    Exit For
                End If
                StrTmp += Mid(StrUserCode, IntPos, 1)
            Next
            If Len(StrParaCode) > 0 And Len(StrTmp) > 0 Then
                If Microsoft.VisualBasic.Right(StrTmp, Len(StrParaCode)) = StrParaCode Then
                    StrTmp = Microsoft.VisualBasic.Left(StrTmp, Len(StrTmp) - Len(StrParaCode))
                End If
            End If
            Return StrTmp
        Catch ex As Exception
        End Try
    End Function

    Private Sub txtSupplier_TextChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSupplier.TextChanged

    End Sub

    ''' <summary>
    ''' Any key opens the supplier search while no supplier is chosen, not only Enter or F2.
    ''' </summary>
    Private Sub txtSupplier_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSupplier.KeyDown
        If Val(txtSupplier.Tag) > 0 Then Exit Sub

        SupplierHelp()
    End Sub

    ''' <summary>
    ''' Clearing the text resets Tag so the KeyDown guard lets the search run again.
    ''' </summary>
    Private Sub txtSupplier_KeyUp1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSupplier.KeyUp
        If Len(txtSupplier.Text) = 0 Then
            txtSupplier.Tag = ""
        End If
    End Sub

    Private Sub Label23_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label23.Click
        Dim E1 As New KeyEventArgs(Keys.F2)
        txtSupplier_KeyDown1(sender, E1)
    End Sub
    Public Sub RetProcess(ByVal lngOrderid As Long, ByVal PType As String)
    End Sub

    Private Sub txtItem_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItem.TextChanged

    End Sub

    Private Sub Label19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label19.Click
        Dim E1 As New KeyEventArgs(Keys.F2)
        txtCons_KeyDown(sender, E1)
    End Sub

    ''' <summary>
    ''' F2 opens the consumption calculator panel, seeded with the order's total quantity; Escape
    ''' hides it without changing txtCons.
    ''' </summary>
    Private Sub txtCons_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCons.KeyDown
        If e.KeyCode = Keys.F2 Then
            GrpConsCalc.Visible = True
            GrpConsCalc.BringToFront()
            txtCtotqty.Text = Val(TxtTotqty.Text)
            txtCqtyper.Focus()

        ElseIf e.KeyCode = Keys.Escape Then
            GrpConsCalc.Visible = False
            GrpConsCalc.SendToBack()
        End If

    End Sub

    ''' <summary>
    ''' Accepts the calculated consumption into txtCons with three decimals, the same as pressing
    ''' Enter in txtCqtyper.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        GrpConsCalc.Visible = False
        txtCons.Text = Format(Val(txtCCons.Text), "#0.000")
        txtCons.Focus()
    End Sub

    ''' <summary>
    ''' Estimated quantity = total / quantity-per, and consumption = estimated / total; both are
    ''' rounded to three places. For example, total 1000 and quantity-per 3 give 333.333 and 0.333.
    ''' A zero or non-numeric quantity-per sets both results to 0 instead of dividing.
    ''' </summary>
    Private Sub txtCqtyper_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCqtyper.TextChanged
        On Error Resume Next
        If Val(txtCqtyper.Text) = 0 Then
            txtCEstqty.Text = 0
            txtCCons.Text = 0
        Else
            txtCEstqty.Text = Round(Val(txtCtotqty.Text) / Val(txtCqtyper.Text), 3)
            txtCCons.Text = Format(Round(Val(txtCEstqty.Text) / Val(txtCtotqty.Text), 3), "#0.000")
        End If
    End Sub

    ''' <summary>
    ''' Enter copies the calculated consumption into txtCons; Escape closes the panel and leaves
    ''' txtCons unchanged.
    ''' </summary>
    Private Sub txtCqtyper_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCqtyper.KeyDown
        If e.KeyCode = Keys.Enter Then
            GrpConsCalc.Visible = False
            txtCons.Text = Format(Val(txtCCons.Text), "#0.000")
            txtCons.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            GrpConsCalc.Visible = False
            txtCons.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Stores the chosen company name in the label text and its id in the label Tag, but only when
    ''' the search reports success.
    ''' </summary>
    Private Sub CompanyHelp()
        Dim clsSearch As New clsGblSearch
        Dim mobj As clsGblSearch.CompanyType
        mobj = New clsGblSearch.CompanyType
        mobj = clsSearch.CompanyHelp("")
        If mobj.Ret = True Then
            Me.lblCompany.Text = Trim(mobj.Company)
            Me.lblCompany.Tag = Val(mobj.CompanyId)

        End If
    End Sub
    Private Sub lblBuyer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        Dim E1 As New KeyEventArgs(Keys.F2)
        TxtBuyer_KeyDown(sender, E1)
    End Sub
    Private Sub TxtBuyer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBuyer.GotFocus
        ' RGB returns an OLE colour value, so it is converted with FromOle to give the pale
        ' highlight shown while the box has focus.
        TxtBuyer.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtIpono_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIpono.GotFocus
        txtIpono.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    ''' <summary>
    ''' GetColumnValue's array holds a flag in element 0 and the distinct upper-cased units from
    ''' index 1 on. The list is filled only when the flag is "Y", and any exception leaves it
    ''' cleared.
    ''' </summary>
    Public Sub UnitsAdd()
        Dim myobj(0) As Object
        Try
            Me.cboUnit.Items.Clear()
            myobj = GetColumnValue("Select Distinct Upper(Unit) From tblTrimSpec where Len(Ltrim(Unit))>0")
            If myobj(0) = "Y" Then
                For Intcount = 1 To UBound(myobj)
                    cboUnit.Items.Add(myobj.GetValue(Intcount))
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Works as a toggle: when a company is selected, a click clears it back to "For All Companies"
    ''' with an empty Tag, so the next click opens the company search.
    ''' </summary>
    Private Sub lblCompany_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        If (Val(lblCompany.Tag) <> 0) Then
            lblCompany.Text = ""
            lblCompany.Tag = ""
            lblCompany.Text = "For All Companies"
            Exit Sub
        End If
        CompanyHelp()
    End Sub

    ''' <summary>
    ''' Picks an earlier order to repeat, but only on a new spec with no repeat order chosen and an
    ''' empty grid. The condition becomes, for company 3, " and 1=1 and CompanyId=3 and
    ''' Assorted='Y' and TrimSpec='Y' and Cancelled='N'". The chosen order shows as "ipono/style"
    ''' with its order id in Tag. Both the current order and the repeat order must be set.
    ''' </summary>
    Private Sub TxtRepeatno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRepeatno.KeyDown
        If Optype <> "New" Then Exit Sub
        If Val(TxtRepeatno.Tag) > 0 Then Exit Sub
        If grdTrimDetails.MaxRows > 0 Then
            MsgBox("Already Some Items Inserted in the List,Cannot be Repeated", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim clsObj As New clsGblSearch
        ' The wait cursor is set before the key is checked, so any key shows it briefly; every
        ' exit path below restores the default cursor.
        Cursor.Current = Cursors.WaitCursor
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Dim StrCos As String
            StrCos = "1=1"
            If Val(lblCompany.Tag) > 0 Then
                StrCos += " and CompanyId=" & Val(lblCompany.Tag)
            End If

            If Len(StrCos) > 0 Then StrCos += " and "
            StrCos += " Assorted='Y' and TrimSpec='Y'"
            StrCos += " and Cancelled='N'"
            ' The whole condition gets a leading " and " because the search appends it to its own
            ' WHERE clause, in the same style as TrimHelp.
            If Len(StrCos) > 0 Then StrCos = " and " & StrCos
            Dim mCos As clsGblSearch.IPONO
            mCos = New clsGblSearch.IPONO
            mCos = clsObj.IPOHelp("", StrCos, True, False, False, 1)
            If mCos.Ret Then
                TxtRepeatno.Text = mCos.Ipono & "/" & mCos.Style
                TxtRepeatno.Tag = Val(mCos.Orderid)


                If Val(txtIpono.Tag) = 0 Or Val(TxtRepeatno.Tag) = 0 Then
                    MsgBox("Please Select Order Properly", MsgBoxStyle.Information, Me.Text)
                    Cursor.Current = Cursors.Default
                    Exit Sub
                End If

            Else
                If Val(txtIpono.Tag) = 0 Or Val(TxtRepeatno.Tag) = 0 Then
                    Cursor.Current = Cursors.Default
                    Exit Sub
                End If
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblRepeat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRepeat.Click
        Dim E1 As New KeyEventArgs(Keys.F2)
        TxtRepeatno_KeyDown(sender, E1)
    End Sub
End Class
