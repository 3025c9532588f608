Imports System
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.io
Imports System.Web.Mail

Partial Public Class FrmUnitConversion
    Inherits System.Windows.Forms.Form

    Const ColPkg As Integer = 15
    Const ColRemarks As Integer = 22

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Handles F2 (or the key code equal to ColAllow) in two grid columns. In the vendor column it
    ''' opens a supplier search. In the unit column it opens a unit help list and then recomputes
    ''' that row's estimate.
    ''' </summary>
    Private Sub grdTrimDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdTrimDetails.KeyDownEvent
        Dim I As Short, j As Short
        With grdTrimDetails
            ' Keys in columns 1 to 4 are zeroed here, so neither lookup below can start from those
            ' columns.
            If .ActiveCol <= 4 Then
                e.keyCode = 0
            End If
            ' ColAllow is 13, the same value as Keys.Enter, so Enter as well as F2 starts a
            ' lookup.
            If e.keyCode = Windows.Forms.Keys.F2 Or e.keyCode = ColAllow Then
                If .ActiveCol = ColNomVendor Then
                    ' The active row is saved first, because setting .Row and .Col moves the cell
                    ' that Text and CellTag refer to.
                    j = CShort(.ActiveRow)
                    I = ColNomVendor
                    .Row = j : .Col = ColNomVendor
                    ' A positive CellTag means a vendor id is already set, so no search runs.
                    ' KeyUp clears the tag when the text is emptied, which allows a new search.
                    If Val(.CellTag) > 0 Then Exit Sub
                    Dim objSearch As New clsGblSearch()
                    Dim objGblType As New clsGblSearch.GenMasterType()
                    Dim StrCond As String = ""
                    ' Limits the supplier search to account types T and P.
                    StrCond = StrCond + " And AccType in ('T','P')"
                    ' The search starts from the cell's current text. The chosen name goes into
                    ' Text and its numeric id into CellTag, and Save later writes that id as
                    ' Vendorid.
                    objGblType = objSearch.GeneralMaster(StrCond, "Suppliers", Trim(.Text))
                    .Row = j : .Col = ColNomVendor
                    .Text = Trim(objGblType.AccName)
                    .CellTag = Val(objGblType.AccId)
                ElseIf .ActiveCol = ColMesUnit Then
                    Dim j1 As Short
                    j1 = CShort(.ActiveRow)
                    With grdTrimDetails
                        .Row = .ActiveRow : .Col = ColMesUnit
                        ' A non-zero tag means a unit is already applied, so the conversion below
                        ' is not repeated.
                        If Val(.CellTag) <> 0 Then Exit Sub

                        ' Sets the shared column names, captions and widths and HelpQry before
                        ' frmHelp is shown. The picked row is then read back from HelpDT.
                        ReDim StrColName(2), StrColCap(2), StrColWidth(2)
                        Dim StrMst As String
                        Dim m_objHelp As frmHelp

                        'Help Initialisation
                        StrColName(0) = "MesName" : StrColName(1) = "ConvertVal" : StrColName(2) = "MesUnitId"
                        StrColCap(0) = "MesName" : StrColCap(1) = "ConvertVal" : StrColCap(2) = "MesUnitId"

                        StrColWidth(0) = 250 : StrColWidth(1) = 270 : StrColWidth(2) = 120
                        m_objHelp = New frmHelp()
                        StrMst = ""
                        HelpQry = " Select MesName,ConvertVal,MesUnitId  from TblMesUnit "
                        ' The help dialog opens only when PopulateControls returns True.
                        If m_objHelp.PopulateControls(0, "Unit Help", 1, Trim(.Text), True) Then
                            m_objHelp.ShowDialog()
                        End If
                        ' From the first picked row, the unit cell takes MesName as Text and
                        ' ConvertVal as CellTag. MesUnitId goes into the Qty cell's tag, which
                        ' Save writes as UnitId.
                        If HelpDT.Rows.Count <> 0 Then
                            .Row = j1 : .Col = ColMesUnit : .Text = HelpDT.Rows(0)("MesName") : .CellTag = HelpDT.Rows(0)("ConvertVal")
                            .Col = ColQty
                            .CellTag = HelpDT.Rows(0)("MesUnitId")
                        End If


                        .Row = j1 : .Col = ColCons : Dim Cons As Decimal = Val(.Text)
                        .Col = ColMesUnit : Dim Convval As Decimal = Val(.CellTag)
                        ' A zero conversion value exits before the division, so the estimate is
                        ' left unchanged.
                        If Convval = 0 Then Exit Sub
                        ' Example: Qty 1000 and Cons 0.25 give 250. An allowance of 10 adds 25,
                        ' making 275, and ConvertVal 12 then gives an estimate of about 22.92.
                        .Col = ColQty : Dim Qty As Decimal = Val(.Text) * Cons
                        .Col = ColAllow : Dim Allow As Decimal = Val(.Text)
                        If Allow <> 0 Then Qty += Qty * Allow / 100
                        ' The estimate is written as cell text and read back with Val, so the
                        ' package division uses the value the cell holds.
                        .Col = ColEstQty : .Text = Qty / Convval
                        Dim EstQty As Decimal = Val(.Text)
                        ' Column 16 is saved as QtyPerPkg. A blank or zero entry is set to 1 in
                        ' the cell, so the division below divides by 1.
                        .Col = 16 : If Val(.Text) = 0 Then .Text = 1
                        Dim pkg As Decimal = Val(.Text)
                        .Col = ColEstQty : .Text = EstQty / pkg
                    End With

                End If
            End If
        End With
    End Sub

    Private Sub grdTrimDetails_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyUpEvent) Handles grdTrimDetails.KeyUpEvent
        ' Passes the grid key to the form-level FrmTrimSpec_KeyDown handler before the
        ' column-specific handling.
        FrmTrimSpec_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(e.keyCode))
        With grdTrimDetails
            If .ActiveCol <= 4 Then
                e.keyCode = 0
            End If
            If .ActiveCol = ColNomVendor Then
                .Row = .ActiveRow : .Col = ColNomVendor
                ' Clearing the vendor text also clears its id, so the next F2 search is no longer
                ' blocked.
                If Len(Trim(.Text)) = 0 Then .CellTag = ""
            ElseIf .ActiveCol = ColMesUnit Then
                .Row = .ActiveRow : .Col = ColMesUnit
                ' When the unit text is cleared while a conversion is held, the estimate is
                ' multiplied back by ConvertVal, for example 22.92 × 12 ≈ 275. The tag is then set
                ' to 0 so a new unit can be chosen.
                If Len(Trim(.Text)) = 0 Then
                    If Val(.CellTag) <> 0 Then
                        Dim Convval As Decimal = Val(.CellTag)
                        .Col = ColEstQty : .Text = Val(.Text) * Convval
                        .Col = ColMesUnit : .CellTag = 0
                    End If
                End If
            End If
        End With
    End Sub

    Private Sub grdTrimDetails_KeyPressEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyPressEvent) Handles grdTrimDetails.KeyPressEvent
        With grdTrimDetails
            ' Typed characters are discarded in columns 1 to 4, which keeps those cells fixed at
            ' what the insert wrote.
            If Not (.ActiveCol > 4) Then
                e.keyAscii = 0
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns True when the data is invalid and False only when every check passes. Checks run in
    ''' order: buyer, order, at least one row, then each row. Only the first failure is shown.
    ''' </summary>
    Function Valid_Save() As Boolean
        Dim Str_msg As String
        Dim i As Integer
        Dim RequestDt As String

        Valid_Save = True
        ' The Tag holds the chosen buyer id. An empty Tag gives Val 0 and fails this check.
        If Val(TxtBuyer.Tag) = 0 Then
            Str_msg = "Please Select Buyer"
            MsgBox(Str_msg, MsgBoxStyle.Information, Me.Text)
            ShowError(TxtBuyer, Str_msg)
            If TxtBuyer.Enabled Then
                TxtBuyer.Focus()
            End If
            Exit Function
        End If

        ' The order id in this Tag is also sent as Orderid and is used by the delete and update
        ' calls in Save.
        If Val(txtIpono.Tag) = 0 Then
            Str_msg = "Please Select Ipono"
            MsgBox(Str_msg, MsgBoxStyle.Information, Me.Text)
            ShowError(txtIpono, Str_msg)
            If txtIpono.Enabled Then
                txtIpono.Focus()
            End If
            Exit Function
        End If
        ' Check that the grid has at least one row
        If grdTrimDetails.MaxRows = 0 Then
            Str_msg = "Atleast Insert One row"
            MsgBox(Str_msg, MsgBoxStyle.Information, Me.Text)
            ' An empty grid sends focus to the item code box so a row can be entered.
            If TxtItCode.Enabled Then
                TxtItCode.Focus()
            End If
            Exit Function
        End If
        With grdTrimDetails
            ' Rows are checked from the top. The first failing row is scrolled into view and made
            ' the active cell.
            For i = 1 To .MaxRows
                .Row = i
                .Col = ColEstQty
                If Val(.Text) = 0 Then
                    MsgBox("Estimate Qty Should not be Zero", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                    Valid_Save = True
                    .ShowCell(ColEstQty, i, FPSpread.PositionConstants.PositionUpperCenter)
                    .SetActiveCell(ColEstQty, i)
                    .Focus()
                    Exit Function
                End If
                .Col = ColTspno
                ' The date check runs only for rows whose spec number is 0, which is the value new
                ' rows get when inserted.
                If Val(.Text) = 0 Then
                    .Col = ColReqDt
                    ' A blank or unreadable date skips the check, and Save then stores 19000101
                    ' for it.
                    If IsDate(.Text) Then
                        RequestDt = Trim(.Text)
                        If RequestDt < Today() Then
                            MsgBox("Request Delivery Date Should be Greater than or Equal to Current Date", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                            Valid_Save = True
                            .ShowCell(ColReqDt, i, FPSpread.PositionConstants.PositionUpperCenter)
                            .SetActiveCell(ColReqDt, i)
                            .Focus()
                            Exit Function
                        End If
                    End If
                End If
            Next
            ' Reached only after every row has passed.
            Valid_Save = False
        End With

    End Function

    ''' <summary>
    ''' Builds one detail row and one master row per grid row and sends both tables as XML to
    ''' bTrimSpecSaveNew. An empty reply counts as success. On success, any pending deletions are
    ''' sent, then the "Update" call, and finally the form is reset.
    ''' </summary>
    Sub Save()
        'Declaring New DataSet & Table for Processing.
        If Valid_Save() Then Exit Sub
        ' lngTrimid is not assigned in this method, so each detail row's Trimid goes out as 0.
        Dim lngTrimid As Long
        With grdTrimDetails
            ' Takes the first four characters of the buyer's short code. This is prefixed to the
            ' user code when the TrimBuyCode parameter is "Y".
            Dim StrCmpCode As String = Microsoft.VisualBasic.Left(BuyerShortCode(Val(TxtBuyer.Tag)), 4)
            ' The company id comes from lblCompany.Tag when it is positive; otherwise the global
            ' company id is used.
            Dim StrBuyCode As String = Trim(gblParameterValue("TrimBuyCode", IIf(Val(lblCompany.Tag) > 0, Val(lblCompany.Tag), Val(gblCompDet.CompanyId))))
            Dim Retstr As String
            Dim SaveDs As New DataSet("TrimSpec")
            Dim DetailDt As New DataTable("tblTrimSpec")
            Dim TrimMstDt As New DataTable("tblTrimMst")

            With DetailDt
                .Columns.Add("Optype", GetType(System.String))
                .Columns.Add("Approved", GetType(System.String))
                .Columns.Add("Orderid", GetType(System.Int32))
                .Columns.Add("Spno", GetType(System.Int32))
                .Columns.Add("Trimid", GetType(System.Int32))
                .Columns.Add("Color", GetType(System.String))
                .Columns.Add("ASize", GetType(System.String))
                .Columns.Add("QtyPcs", GetType(System.Int32))
                .Columns.Add("Cons", GetType(System.Double))
                .Columns.Add("Allow", GetType(System.Double))
                .Columns.Add("Estimate", GetType(System.Double))
                .Columns.Add("Type", GetType(System.String))
                .Columns.Add("Source", GetType(System.String))
                .Columns.Add("Process", GetType(System.String))
                .Columns.Add("Processtext", GetType(System.String))
                .Columns.Add("Remarks", GetType(System.String))
                .Columns.Add("Vendorid", GetType(System.Int32))
                .Columns.Add("Slno", GetType(System.Int32))
                .Columns.Add("InsertId", GetType(System.Int32))
                .Columns.Add("UnitId", GetType(System.String))
                .Columns.Add("TrimReqDt", GetType(System.String))
                .Columns.Add("Divide", GetType(System.Double))
                .Columns.Add("Pkg", GetType(System.String))
                .Columns.Add("QtyPerPkg", GetType(System.Int64))
                .Columns.Add("TotalQty", GetType(System.Double))
            End With

            With TrimMstDt
                .Columns.Add("Trimid", GetType(System.Int32))
                .Columns.Add("TypeId", GetType(System.Int32))
                .Columns.Add("ContentId", GetType(System.Int32))
                .Columns.Add("UserCode", GetType(System.String))
                .Columns.Add("ItemDesc", GetType(System.String))
                .Columns.Add("ItColor", GetType(System.String))
                .Columns.Add("ItSize", GetType(System.String))
                .Columns.Add("ItStyle", GetType(System.String))
                .Columns.Add("ItemType", GetType(System.String))
                .Columns.Add("Unit", GetType(System.String))
                .Columns.Add("ConvCalc", GetType(System.Double))
            End With

            'Insert the Value for Each Row in the Datatable.
            'Retrieving the values from the GridControl to the DataTable
            For Intcount = 1 To .MaxRows
                .Row = Intcount
                Dim NewRow As DataRow = DetailDt.NewRow
                Dim newMstrow As DataRow
                ' Optype is a form-level value and is the same for every row of this save.
                NewRow("Optype") = Optype
                NewRow("Orderid") = Val(txtIpono.Tag)
                .Col = 1 : Dim CellApprove As String = Trim(.Text)
                ' Column 1 holds 1 for rows added by the insert routine, so those rows are saved
                ' as approved ("Y").
                If Trim(CellApprove) = "1" Or Trim(CellApprove) = "A" Then
                    NewRow("Approved") = "Y"
                Else
                    NewRow("Approved") = "N"
                End If
                .Col = ColTspno : NewRow("Spno") = Val(.Text)
                .Col = 2 : Dim TrimCode As String = Trim(.Text)
                .Col = 3 : Dim TypeId As Integer = Val(.CellTag)
                .Col = 4 : Dim ContentId As Integer
                ' A missing content id is saved as 1.
                If Val(.CellTag) > 0 Then ContentId = Val(.CellTag) Else ContentId = 1
                .Col = 5 : Dim ItemDesc As String = Trim(.Text)
                .Col = 8 : Dim Itemsize As String = Trim(.Text)
                .Col = 6 : Dim ItColor As String = Trim(.Text)
                .Col = COlItStyle : Dim ItStyle As String = UCase(Trim(.Text))
                .Col = ColUnit : Dim ItUnit As String = Trim(.Text)
                .Col = ColType : Dim ItType As String = Trim(.Text)
                .Col = ColDivide : Dim iDivide As Long = Val(.Text)
                newMstrow = TrimMstDt.NewRow
                newMstrow("Trimid") = 0
                newMstrow("TypeId") = TypeId
                newMstrow("ContentId") = ContentId
                Dim ValueCode As String
                Dim StrItemType As String = ItType
                ' The item type written at insert time (O, P or T) chooses which parameter
                ' supplies the item code: OtherCode, PackCode, or TrimCode for anything else.
                Select Case StrItemType
                    Case "O"

                        ValueCode = "OtherCode"
                    Case "P"
                        ValueCode = "PackCode"
                    Case Else
                        ValueCode = "TrimCode"
                End Select
                Dim ItemCode As String
                ItemCode = Trim(gblParameterValue(ValueCode, IIf(Val(lblCompany.Tag) > 0, Val(lblCompany.Tag), Val(gblCompDet.CompanyId))))
                If StrBuyCode = "Y" Then
                    ' Example: a short code cut to "ABCD" and an item code "TR" give the user code
                    ' "ABCDTR".
                    newMstrow("UserCode") = Trim(StrCmpCode) + Trim(ItemCode)
                Else
                    newMstrow("UserCode") = Trim(ItemCode)
                End If
                newMstrow("ItemDesc") = Trim(ItemDesc)
                newMstrow("ItColor") = Trim(ItColor)
                newMstrow("ItSize") = Trim(Itemsize)
                newMstrow("ItStyle") = Trim(ItStyle)
                newMstrow("ItemType") = Trim(ItType)
                newMstrow("Unit") = Trim(ItUnit)
                newMstrow("ConvCalc") = Val(iDivide)
                TrimMstDt.Rows.Add(newMstrow)
                .Col = Coltrimid : NewRow("Trimid") = Val(lngTrimid)
                .Col = 7 : NewRow("Color") = Trim(.Text)
                .Col = 9 : NewRow("Asize") = Trim(.Text)
                .Col = ColQty : NewRow("QtyPcs") = Val(.Text)
                ' Consumption is formatted to three decimals as text, and the Double column
                ' converts it back.
                .Col = ColCons : NewRow("Cons") = Format(Val(.Text), "#0.000")
                .Col = ColAllow : NewRow("Allow") = Val(.Text)
                ' Math.Round with no mode rounds halves to even, so 22.5 is saved as 22 and 23.5
                ' as 24.
                .Col = ColEstQty : NewRow("Estimate") = Format(Math.Round(Val(.Text)), "#00")
                .Col = ColType : NewRow("Type") = Trim(.Text)
                .Col = COlSOurce : NewRow("Source") = Trim(.Text)
                .Col = ColProcess : NewRow("Processtext") = Trim(.Text)
                ' Process is "Y" only when process text is present.
                If Len(Trim(.Text)) = 0 Then NewRow("Process") = "N" Else NewRow("Process") = "Y"
                .Col = ColRemarks : NewRow("Remarks") = Trim(.Text)
                .Col = ColNomVendor : NewRow("Vendorid") = Val(.CellTag)
                ' Slno is the row's position in the grid at save time.
                NewRow("Slno") = Val(Intcount)
                .Col = ColInsertid : NewRow("InsertId") = Val(.Text)
                ' The unit id is read from the Qty cell's tag, where the unit lookup stores it.
                .Col = ColQty : NewRow("UnitId") = Val(.CellTag)
                .Col = ColReqDt
                Dim TrimRequestDt As String
                If IsDate(.Text) Then
                    TrimRequestDt = DtToYMD(CDate(.Text))

                Else
                    ' Rows without a valid date get the fixed value 19000101.
                    TrimRequestDt = "19000101"
                End If
                NewRow("TrimReqDt") = TrimRequestDt


                .Col = ColDivide : NewRow("Divide") = Val(.Text)
                .Col = ColPkg : NewRow("Pkg") = Trim(.Text)
                .Col = 16
                ' A zero quantity per package is saved as 1. The TotalQty that follows uses the
                ' stored QtyPcs, Cons and Allow, for example 1000 × 0.25 = 250 plus 10% = 275,
                ' with no unit or package division.
                If Val(.Text) = 0 Then NewRow("QtyPerPkg") = 1 Else NewRow("QtyPerPkg") = Val(.Text)

                'Total Qty = (Qtypcs*Cons) + (((Qtypcs*Cons)*Allow)/100)
                NewRow("TotalQty") = (NewRow("QtyPcs") * NewRow("Cons")) + (((NewRow("QtyPcs") * NewRow("Cons")) * NewRow("Allow")) / 100)

                DetailDt.Rows.Add(NewRow)
            Next
            'Adding the above created TableToDataSet.

            SaveDs.Tables.Add(DetailDt)
            ' Both tables gain one row in each loop pass, so row k of the detail table pairs with
            ' row k of the master table.
            SaveDs.Tables.Add(TrimMstDt)
            'Preparing XML Stream from the DataSet Object.
            Dim Ws As New WovenServ.WovenService
            ' A service exception restores the cursor, shows the message and leaves the form as it
            ' is.
            Try
                Retstr = Ws.bTrimSpecSaveNew(GetXMLDoc(SaveDs))
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text) : Exit Sub
            End Try
            Me.Cursor = Cursors.Default
            ' An empty reply means the save succeeded. Any other text is shown as an error, and
            ' the form is not reset.
            If Trim(Retstr) = "" Then
                If Len(DelStr) > 0 Then
                    ' DelStr ends with a comma, which is removed here. For example, "12,15,"
                    ' becomes " and Spno in (12,15)".
                    Dim StrDel As String = Microsoft.VisualBasic.Left(DelStr, Len(DelStr) - 1)
                    StrDel = " and Spno in (" & StrDel & ")"
                    Try
                        ' Appends the delete condition to a local text file. Any write error is
                        ' caught and ignored, so logging does not stop the save.
                        Using foo As New IO.StreamWriter("C:\Out.Txt", True)

                            foo.WriteLine(StrDel)
                            foo.Close()
                        End Using
                    Catch ex As Exception
                    End Try
                    Try
                        ' Sends the delete condition for this order under the "DelOpt" option.
                        Retstr = Ws.bTrimSpecUpdDel(Val(txtIpono.Tag), "DelOpt", StrDel)
                    Catch ex As Exception
                        Me.Cursor = Cursors.Default
                        MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text) : Exit Sub
                    End Try
                    Me.Cursor = Cursors.Default
                End If
                Try
                    ' The "Update" call runs after any deletions, and Finally drops the service
                    ' reference whatever the outcome.
                    Retstr = Ws.bTrimSpecUpdDel(Val(txtIpono.Tag), "Update", "")
                Catch ex As Exception
                    Me.Cursor = Cursors.Default
                    MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text) : Exit Sub
                Finally
                    Ws = Nothing
                End Try
                Me.Cursor = Cursors.Default
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox(Retstr, MsgBoxStyle.Critical, Me.Text) : Exit Sub
            End If
            ' Init clears the form and re-enables the header fields, ready for the next order.
            Call Init()
            Call ToolbarWhenLoad(Me.tbrGeneral)
        End With
    End Sub


    Private Sub TxtBuyer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBuyer.LostFocus
        ' Restores a white background and calls DisposeError, pairing with the ShowError calls
        ' made by the validators.
        TxtBuyer.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
        DisposeError()
    End Sub

    Private Sub txtIpono_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIpono.LostFocus
        txtIpono.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
        DisposeError()
    End Sub

    Private Sub TxtItCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtItCode.LostFocus
        DisposeError()
    End Sub

    Private Sub txtCons_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCons.TextChanged
    End Sub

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
    ''' Loads the order's size, colour and colour-size tables from the service into ColSizeDs as
    ''' tblSize, tblColor and tblColSize. T_InsertItemWithColorOrSize later copies these tables by
    ''' name.
    ''' </summary>
    Sub GetColorSize(ByVal lngOrderid As Long)
        Dim SizeDs As DataSet
        Try
            Dim SizeXml As New Xml.XmlDocument
            ' ColSizeDs is replaced at the start, so the previous order's tables are dropped even
            ' if a later step fails.
            ColSizeDs = New DataSet
            'adding size table
            SizeDs = New DataSet("Size")
            Dim Ws As New WovenServ.WovenService
            ' Each reply's XML is converted with cnvtToDs, and its first table is renamed so it
            ' can be found by name.
            SizeXml.LoadXml(Ws.ColorSizeRet(Val(lngOrderid), "Size", "").OuterXml)
            SizeDs = cnvtToDs(SizeXml)
            If SizeDs.Tables.Count <> 0 Then SizeDs.Tables(0).TableName = "tblSize"
            'adding color table
            SizeXml.LoadXml(Ws.ColorSizeRet(Val(lngOrderid), "Color", "").OuterXml)
            ' ColSizeDs is replaced by the colour result, so the size table has to be added to it
            ' afterwards.
            ColSizeDs = cnvtToDs(SizeXml)
            If ColSizeDs.Tables.Count <> 0 Then
                ColSizeDs.Tables(0).TableName = "tblColor"
                ' tblSize joins ColSizeDs only when the colour reply produced a table.
                If SizeDs.Tables.Count <> 0 Then
                    Try
                        ' The table is copied because a DataTable can belong to only one DataSet.
                        ColSizeDs.Tables.Add(SizeDs.Tables("tblSize").Copy)
                    Catch ex As NullReferenceException
                        MsgBox(ex.ToString)
                    End Try
                End If
            End If
            'adding color,size allocation table
            SizeXml.LoadXml(Ws.ColorSizeRet(Val(lngOrderid), "", "").OuterXml)
            SizeDs = cnvtToDs(SizeXml)
            If SizeDs.Tables.Count <> 0 Then
                SizeDs.Tables(0).TableName = "tblColSize"
                Try
                    ' The colour-size table is added as a copy even when the colour or size tables
                    ' are absent.
                    ColSizeDs.Tables.Add(SizeDs.Tables("tblColSize").Copy)
                Catch ex As NullReferenceException
                    MsgBox(ex.ToString)
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            End If
            ' Disposing SizeDs leaves the copies already placed in ColSizeDs in place.
            SizeDs.Dispose()
        Catch ex As Exception
            ' Any failure is shown as a message, and ColSizeDs keeps whatever tables were added
            ' before it.
            MsgBox(ex.ToString)
        End Try
    End Sub

End Class
