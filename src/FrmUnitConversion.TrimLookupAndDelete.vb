' Gathers the trim lookups and actions used by the form. Web service calls fetch colour and size
' data, delete a trim spec and save a new trim item. Most lookup boxes share one pattern: KeyDown
' opens a search only while Val(Tag) is zero, KeyUp clears Tag when the text is emptied, and a
' label Click builds an F2 KeyEventArgs to reuse the KeyDown handler. A consumption calculator
' panel (GrpConsCalc) opens from txtCons with F2 and writes its result back on Enter or the close
' button. Delete checks every grid row before asking for confirmation and calling the service.
Imports System.Windows.Forms
Imports System.Data.SqlClient
Partial Public Class FrmUnitConversion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the service's ColorSizeRet reply into a new XmlDocument through OuterXml and converts
    ''' it with cnvtToDs. The result is also stored in the form-level Ds field, so code that reads
    ''' Ds afterwards sees the same set.
    ''' </summary>
    Public Function GetColorSizeDircect(ByVal LngOrderid As Long, ByVal Strtype As String, ByVal Strcond As String) As DataSet
        Dim intI As Integer
        Dim wobjWeb As New WovenServ.WovenService
        Dim XmlDoc As New Xml.XmlDocument
        XmlDoc.LoadXml(wobjWeb.ColorSizeRet(LngOrderid, Strtype, Strcond).OuterXml)
        Ds = New DataSet
        Ds = cnvtToDs(XmlDoc)
        Return Ds
    End Function

    ''' <summary>
    ''' Blocks deletion on the first grid row that has a PO (ColPostatus value above zero) or a
    ''' received request (ColReqrcd equal to Y), and names that row. Only when every row passes does
    ''' it ask for confirmation and call rTrimSpecDel.
    ''' </summary>
    Sub Delete(ByVal LngOrderid As Long)
        With grdTrimDetails
            ' Grid rows are 1-based; with MaxRows at zero the loop is skipped and the checks pass.
            For intRow As Integer = 1 To .MaxRows
                .Row = intRow
                .Col = ColPostatus
                If Val(.Text) > 0 Then
                    MsgBox("Po raised for this Item,Can't Delete - Row No=" & intRow, MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
                .Row = intRow
                .Col = ColReqrcd
                If Trim(.Text) = "Y" Then
                    MsgBox("Request Received for this Item,Can't Delete - Row No=" & intRow, MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
            Next
        End With
        ' DefaultButton2 makes No the default, so pressing Enter cancels the delete.
        If MsgBox("Are You sure to Delete this Spec(Y/N)?", MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim wobjWeb As WovenServ.WovenService
        wobjWeb = New WovenServ.WovenService
        Dim StrDeletStatus As String
        Try
            StrDeletStatus = wobjWeb.rTrimSpecDel(LngOrderid)
            wobjWeb = Nothing
        Catch exp As Exception
            wobjWeb = Nothing
            Me.Cursor = Cursors.Default
            MsgBox(exp.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' An empty status string means success, so the form is re-initialised and the toolbar
        ' reset. Any other text is shown as the service's error.
        If StrDeletStatus = "" Then
            Init()
            ToolbarWhenLoad(tbrGeneral)
            MsgBox("Records Deleted", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(StrDeletStatus, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    Private Sub txtItSize_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItSize.TextChanged

    End Sub

    ''' <summary>
    ''' Opens the trim item search and, on a pick, fills the item, content, description, colour,
    ''' size and style boxes and their Tags, then calls Retitem with the TrimID. It returns at once
    ''' while TxtItCode.Tag holds an id, so a chosen item must be cleared before another search.
    ''' </summary>
    Sub TrimHelp(Optional ByVal StrDeftext As String = "", Optional ByVal intDefCol As Integer = 0)
        If Val(TxtItCode.Tag) > 0 Then Exit Sub

        Dim intCol As Integer
        Dim StrCond As String
        Dim ObjTrim As clsGblSearch
        Dim objTrimdata As clsGblSearch.TrimCodeType
        Dim BlnRet As Boolean

        Cursor.Current = Cursors.WaitCursor
        ObjTrim = New clsGblSearch
        objTrimdata = New clsGblSearch.TrimCodeType

        ' StrCond starts as Nothing, which concatenation treats as empty. The condition therefore
        ' begins with " and ", so it can be appended to an existing WHERE clause.
        StrCond = StrCond & " and T.ItemType In('T','P') "

        ' Once a trim type is chosen, the search is limited to that TypeID.
        If Val(txtItem.Tag) > 0 Then StrCond = StrCond & " And M.TypeID='" & Val(txtItem.Tag) & "'"

        ' gblSearhby picks the column the search opens on. Unknown values fall back to column 0,
        ' the same as Code.
        Select Case UCase(gblSearhby)
            Case UCase("Code") : intCol = 0
            Case UCase("Desc") : intCol = 7
            Case UCase("Style") : intCol = COlItStyle
            Case UCase("Color") : intCol = 8
            Case UCase("Size") : intCol = 9
            Case Else : intCol = 0
        End Select

        ' The checked radio button chooses the last argument: C for cost, S for sample, M
        ' otherwise. Only the cost case also filters on the CostNo held in RdoCost.Tag.
        If RdoCost.Checked Then
            StrCond = StrCond & " and CT.CostNo='" & Val(RdoCost.Tag) & "'"
            objTrimdata = ObjTrim.TrimITemCode(StrDeftext, StrCond, intCol, True, "C")
        ElseIf RdoSample.Checked Then
            objTrimdata = ObjTrim.TrimITemCode(StrDeftext, StrCond, intCol, True, "S")
        Else
            objTrimdata = ObjTrim.TrimITemCode(StrDeftext, StrCond, intCol, True, "M")
        End If

        If objTrimdata.Ret = True Then
            txtItem.Text = objTrimdata.TrimType
            txtItem.Tag = objTrimdata.TypeID
            Me.TxtItCode.Text = objTrimdata.ItemCode
            Me.TxtItCode.Tag = objTrimdata.TrimID

            txtItem.Text = objTrimdata.TrimType
            txtItem.Tag = objTrimdata.TypeID
            txtContent.Text = objTrimdata.TrimContent
            txtContent.Tag = objTrimdata.ContentID
            txtItdesc.Text = objTrimdata.TrimDesc
            txtITColor.Text = objTrimdata.TrimColor
            txtItSize.Text = objTrimdata.TrimSize
            txtItStyle.Text = objTrimdata.TrimStyle
            Call Retitem(Val(objTrimdata.TrimID))
            Cursor.Current = Cursors.Default
            CboSource.Focus()
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub txtItdesc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItdesc.TextChanged

    End Sub

    ''' <summary>
    ''' With BlnMstAuto set, the label acts like F2 in txtItStyle; otherwise it starts a DESC search
    ''' through SearchBysel.
    ''' </summary>
    Private Sub lblItStyle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblItStyle.Click
        If BlnMstAuto = True Then
            Dim e1 As New KeyEventArgs(Keys.F2)
            txtItStyle_KeyDown(sender, e1)
        Else
            SearchBysel("DESC")
        End If
    End Sub

    Private Sub txtContent_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtContent.KeyDown

        If Val(txtContent.Tag) > 0 Then Exit Sub
        ' Both Text and Tag are taken from the returned ContentType, whose lookup is called with
        ' type T.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Dim objContentdata As New clsGblSearch.ContentType
            objContentdata = clsObj.ContentMaster(Trim(txtContent.Text), True, "T", True)
            txtContent.Text = Trim(objContentdata.Content)
            txtContent.Tag = Trim(objContentdata.ContentId)
            objContentdata = Nothing
            If Me.TxtItCode.Enabled = True Then TxtItCode.Focus()
        End If
    End Sub

    Private Sub lblContent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblContent.Click
        Dim e1 As New KeyEventArgs(Keys.F2)
        txtContent_KeyDown(sender, e1)
    End Sub

    Private Sub txtContent_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtContent.KeyUp
        ' Emptying the box clears Tag, so the next Enter or F2 opens the search again instead of
        ' being skipped by the Tag check in KeyDown.
        If Len(txtContent.Text) = 0 Then txtContent.Tag = ""
    End Sub

    ''' <summary>
    ''' Creates a trim master record by building a one-row tblItemMst table inside an ItemMaster
    ''' dataset, serialising it with GetXMLDoc and sending it to bTrimSave. The reply is always
    ''' shown to the user. If it starts with OK or EX in any case, the rest is read as the new id.
    ''' Any other reply, or an exception, returns the default 0.
    ''' </summary>
    Public Function GetTrimid(ByVal IntTypeId As Long, ByVal IntContentId As Long, ByVal StrTrimDes As String, ByVal StrTrimSize As String, ByVal StrTrimColor As String, ByVal StrTrimStyle As String, ByVal StrTrimUnit As String, ByVal StrTrimtype As String) As Long
        Dim DtTrim As New DataTable
        Dim dsTrim As New DataSet
        Dim drTrim As DataRow
        DtTrim = New DataTable("tblItemMst")
        dsTrim = New DataSet("ItemMaster")
        With DtTrim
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

            drTrim = .NewRow
            ' The row goes out as Optype New with TrimId 0 and a blank ItemCode; rate and stock
            ' quantities start at zero, StockReq is O and Active is Y.
            drTrim("Optype") = "New"
            drTrim("TrimId") = 0
            drTrim("TypeId") = Val(IntTypeId)
            drTrim("ContentId") = Val(IntContentId)
            drTrim("ItemCode") = ""
            drTrim("UserCode") = "Abc"
            drTrim("ItemDesc") = Trim(StrTrimDes)
            drTrim("ItSize") = Trim(StrTrimSize)
            drTrim("ItColor") = Trim(StrTrimColor)
            drTrim("ItStyle") = Trim(StrTrimStyle)
            drTrim("ItemType") = Trim(StrTrimtype)

            drTrim("Unit") = Trim(StrTrimUnit)

            drTrim("SecUnit") = ""
            drTrim("ConvCalc") = 0

            drTrim("StockReq") = "O"
            drTrim("Rate") = 0
            drTrim("OpStock") = 0
            drTrim("StockQty") = 0


            drTrim("Active") = "Y"



            .Rows.Add(drTrim)

        End With
        dsTrim.Tables.Add(DtTrim)


        Dim StrTemp As String
        Me.Cursor = Cursors.WaitCursor
        Dim wobjWeb As New WovenServ.WovenService

        Try
            StrTemp = wobjWeb.bTrimSave(GetXMLDoc(dsTrim))

        Catch exp As Exception

            Me.Cursor = Cursors.Default
            MsgBox(exp.Message, MsgBoxStyle.Critical, Me.Text)
            wobjWeb.Dispose()
            Exit Function
        End Try
        Me.Cursor = Cursors.Default

        MsgBox(StrTemp)
        ' Example: a reply of "OK125" or "ex125" gives Mid from position 3, "125", so 125 is
        ' returned.
        If UCase(Microsoft.VisualBasic.Left(StrTemp, 2)) = "OK" Or UCase(Microsoft.VisualBasic.Left(StrTemp, 2)) = "EX" Then
            GetTrimid = Val(Microsoft.VisualBasic.Mid(StrTemp, 3))
        End If
        wobjWeb.Dispose()
        DtTrim = Nothing
    End Function
    ''' <summary>
    ''' Returns the letters before the first digit of StrUserCode. If that prefix ends with
    ''' StrParaCode, the suffix is removed. Example: "ABXY12" with "XY" gives the prefix "ABXY",
    ''' which becomes "AB". A code that starts with a digit gives an empty result.
    ''' </summary>
    Private Function GetUserCode(ByVal StrUserCode As String, ByVal StrParaCode As String) As String
        Dim intRow As Integer
        Dim StrCode As String
        Try
            For intRow = 1 To Len(StrUserCode)
                If IsNumeric(Mid(StrUserCode, intRow, 1)) = True Then Exit For
                StrCode = StrCode & Mid(StrUserCode, intRow, 1)
            Next
            If Len(StrParaCode) > 0 And Len(StrCode) > 0 Then
                If Microsoft.VisualBasic.Right(StrCode, Len(StrParaCode)) = StrParaCode Then
                    StrCode = Microsoft.VisualBasic.Left(StrCode, Len(StrCode) - Len(StrParaCode))
                End If
            End If
            GetUserCode = StrCode
        Catch ex As Exception
        End Try
    End Function
    Private Sub txtSupplier_TextChanged_1(sender As Object, e As EventArgs) Handles txtSupplier.TextChanged

    End Sub

    Private Sub txtSupplier_KeyDown1(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSupplier.KeyDown
        ' No key is tested, so any key opens the supplier search while no supplier id is held in
        ' Tag.
        If Val(txtSupplier.Tag) > 0 Then Exit Sub
        Call SupplierHelp()
    End Sub
    Private Sub txtSupplier_KeyUp1(sender As Object, e As KeyEventArgs) Handles txtSupplier.KeyUp
        ' Clearing the text also clears Tag, which re-enables the search in KeyDown.
        If Len(txtSupplier.Text) = 0 Then txtSupplier.Tag = ""
    End Sub
    Private Sub Label23_Click_1(sender As Object, e As EventArgs) Handles Label23.Click
        Dim e1 As New KeyEventArgs(Keys.F2)
        txtSupplier_KeyDown1(sender, e1)
    End Sub


    Public Sub RetProcess(ByVal lngOrderid As Long, ByVal PType As String)


    End Sub

    Private Sub txtItem_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItem.TextChanged

    End Sub

    Private Sub Label19_Click(sender As Object, e As EventArgs) Handles Label19.Click
        ' Opens the consumption calculator by reusing txtCons_KeyDown with F2.
        Dim e1 As New KeyEventArgs(Keys.F2)
        txtCons_KeyDown(sender, e1)
    End Sub

    Private Sub txtCons_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCons.KeyDown
        ' F2 shows the calculator on top and seeds its total from TxtTotqty; Escape hides it.
        If e.KeyCode = Keys.F2 Then
            Me.GrpConsCalc.Visible = True
            Me.GrpConsCalc.BringToFront()
            txtCtotqty.Text = Val(TxtTotqty.Text)
            txtCqtyper.Focus()

        ElseIf e.KeyCode = Keys.Escape Then
            Me.GrpConsCalc.Visible = False
            Me.GrpConsCalc.SendToBack()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.GrpConsCalc.Visible = False
        ' Copies the calculated consumption back, formatted to three decimals.
        txtCons.Text = Format(Val(txtCCons.Text), "#0.000")
        txtCons.Focus()
    End Sub

    Private Sub txtCqtyper_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCqtyper.TextChanged
        On Error Resume Next
        ' A zero per-quantity sets both results to 0 instead of dividing. Example: total 1000 with
        ' 4 per piece gives an estimate of 250 and a consumption of 250/1000, shown as 0.250.
        If Val(txtCqtyper.Text) = 0 Then
            txtCEstqty.Text = 0
            txtCCons.Text = 0
        Else
            txtCEstqty.Text = Math.Round(Val(txtCtotqty.Text) / Val(txtCqtyper.Text), 3)
            txtCCons.Text = Format(Math.Round(Val(txtCEstqty.Text) / Val(txtCtotqty.Text), 3), "#0.000")
        End If
    End Sub

    Private Sub txtCqtyper_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCqtyper.KeyDown
        ' Enter commits the calculated value to txtCons; Escape closes the panel without copying.
        If e.KeyCode = Keys.Enter Then
            Me.GrpConsCalc.Visible = False
            txtCons.Text = Format(Val(txtCCons.Text), "#0.000")
            txtCons.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            Me.GrpConsCalc.Visible = False
            txtCons.Focus()
        End If
    End Sub
    Private Sub CompanyHelp()
        Dim objhelp As clsGblSearch
        Dim objsupdata As clsGblSearch.CompanyType
        objhelp = New clsGblSearch
        objsupdata = New clsGblSearch.CompanyType
        ' Only a successful pick changes lblCompany, so a cancelled search keeps the previous text
        ' and Tag.
        objsupdata = objhelp.CompanyHelp("")
        If objsupdata.Ret = True Then
            lblCompany.Text = Trim(objsupdata.Company)
            lblCompany.Tag = Val(objsupdata.CompanyId)
        End If
    End Sub

    '4.0
    Private Sub lblBuyer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        ' Runs TxtBuyer_KeyDown as if F2 were pressed.
        Dim e1 As New KeyEventArgs(Keys.F2)
        TxtBuyer_KeyDown(sender, e1)
    End Sub
    '4.0

    Private Sub TxtBuyer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBuyer.GotFocus
        ' Sets the box's back colour through an OLE colour value when it gets focus; txtIpono uses
        ' the same value.
        TxtBuyer.BackColor = ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub
    Private Sub txtIpono_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIpono.GotFocus
        txtIpono.BackColor = ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub
    ''' <summary>
    ''' Reloads cboUnit with the distinct, upper-cased, non-blank units from tblTrimSpec. Any
    ''' exception is swallowed, which leaves the list cleared.
    ''' </summary>
    Sub UnitsAdd()
        Dim StrArr(0) As Object
        Try
            cboUnit.Items.Clear()
            StrArr = GetColumnValue("Select Distinct Upper(Unit) From tblTrimSpec where Len(Ltrim(Unit))>0")
            ' GetColumnValue's array holds a flag in element 0 and values from index 1 on, so the
            ' list is filled only when the flag is Y.
            If StrArr(0) = "Y" Then
                For Intcount = 1 To UBound(StrArr)
                    cboUnit.Items.Add(StrArr(Intcount))
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub
    '4.0.3
    Private Sub lblCompany_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        ' Works as a toggle: a chosen company is cleared back to "For All Companies", otherwise
        ' the company search opens. The empty Tag reads as 0 through Val.
        If Val(lblCompany.Tag) <> 0 Then
            lblCompany.Text = ""
            lblCompany.Tag = ""
            lblCompany.Text = "For All Companies"
        Else
            CompanyHelp()
        End If
    End Sub
    '4.0.3
    Private Sub TxtRepeatno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRepeatno.KeyDown
        Dim wobjClsGblSearch As clsGblSearch
        ' A repeat order can be picked only in New mode, while no repeat order is held and the
        ' grid has no rows.
        If Optype <> "New" Then Exit Sub
        If Val(TxtRepeatno.Tag) > 0 Then Exit Sub
        If grdTrimDetails.MaxRows > 0 Then
            MsgBox("Already Some Items Inserted in the List,Cannot be Repeated", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        wobjClsGblSearch = New clsGblSearch
        Cursor.Current = Cursors.WaitCursor
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Dim StrCond As String
            ' Starting from "1=1" keeps every later clause joinable with " and ". Example: with
            ' company 5 the result is " and 1=1 and CompanyId=5 and  Assorted='Y' and TrimSpec='Y'
            ' and Cancelled='N'".
            StrCond = "1=1"
            If Val(lblCompany.Tag) > 0 Then StrCond = StrCond & " and CompanyId=" & Val(lblCompany.Tag)
            If Len(StrCond) > 0 Then StrCond = StrCond & " and "
            StrCond = StrCond & " Assorted='Y' and TrimSpec='Y'"
            StrCond = StrCond & " and Cancelled='N'"
            If Len(StrCond) > 0 Then StrCond = " and " & StrCond
            Dim objiponodata As New clsGblSearch.IPONO
            objiponodata = wobjClsGblSearch.IPOHelp("", StrCond, True, False, False, 1)
            If objiponodata.Ret = True Then
                TxtRepeatno.Text = objiponodata.Ipono & "/" & objiponodata.Style
                TxtRepeatno.Tag = Val(objiponodata.Orderid)
                ' The pick stands only when both the current order (txtIpono.Tag) and the chosen
                ' one have ids; otherwise the user is told to select again.
                If Val(txtIpono.Tag) = 0 Or Val(TxtRepeatno.Tag) = 0 Then
                    MsgBox("Please Select Order Properly", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
            Else
                If Val(txtIpono.Tag) = 0 Or Val(TxtRepeatno.Tag) = 0 Then
                    Exit Sub
                End If
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub lblRepeat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRepeat.Click
        ' Lets the label start the repeat order search through the same KeyDown checks.
        Dim e1 As New KeyEventArgs(Keys.F2)
        TxtRepeatno_KeyDown(sender, e1)
    End Sub

End Class
