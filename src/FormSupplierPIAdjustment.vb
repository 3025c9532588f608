' Windows form for entering, loading, adjusting and saving supplier PI records. Picking a factory
' loads its orders into the upper grid. The user marks rows there, picks a product and rate, and
' Insert copies the marked orders into the lower detail grid at that rate. Editing PO quantity or
' adjust rate recomputes every detail row and both totals. Save recomputes, validates, packs a
' header table and a detail table into one DataSet sent as XML to the service, and reads back
' either a PI id or a message ending in "~". The form-level OpType, set by the toolbar and cleared
' by Init, gates the lookup helpers and is written into every saved row.
Imports System.Data.SqlClient
Imports System.Xml
Imports WovenBusinessLogicLayer

Public Class FormSupplierPIAdjustment

    ''' <summary>
    ''' Holds "New", "Edit", "Delete" or the empty string. While it is empty the supplier, product
    ''' and factory lookups do nothing. Save writes its current value into the header row and every
    ''' detail row.
    ''' </summary>
    Dim OpType As String
    Dim StringCond As String
    ''' <summary>
    ''' Header figures taken from a loaded PI by RetriveHelp and sent back in the header on save.
    ''' ClearText resets all four to zero, so a PI entered from scratch saves them as zero.
    ''' </summary>
    Dim TotPOQty, billAmount, ratePerPcs, convertRate As Double
    Public DataAttach As New DataSet
    ' Order Details
    Private Const COLSEl As Integer = 1
    ''' <summary>
    ''' Columns of the upper order grid. Column 1 (COLSEl) is the selection cell, and a row counts
    ''' as marked when its numeric value is above zero.
    ''' </summary>
    Private Const COLIPONO As Integer = 2
    Private Const COLBUYER As Integer = 3
    Private Const COLSTYLE As Integer = 4
    Private Const COLORDERNO As Integer = 5
    Private Const COLORDERDATE As Integer = 6
    Private Const COLORDERQTY As Integer = 7
    '' Details
    Private Const COLPRODUCT As Integer = 1
    ''' <summary>
    ''' Columns of the lower detail grid. Numbering restarts at 1 because these index SpreadDetail,
    ''' not SpreadOrderDetail, so the same number means different columns in the two grids. The
    ''' product cell's tag holds the product id and the order number cell's tag holds the order id.
    ''' </summary>
    Private Const COLDTLIPONO As Integer = 2
    Private Const COLDTLSTYLE As Integer = 3
    Private Const COLDTLORDERNO As Integer = 4
    Private Const COLDTLORDERDATE As Integer = 5
    Private Const COLDTLORDERQTY As Integer = 6
    Private Const COLDTLPOQTY As Integer = 7
    Private Const COLRATE As Integer = 8
    Private Const COLTOTALAMOUNT As Integer = 9
    Private Const COLADJUSTRATE As Integer = 10
    Private Const COLADJUSTAMOUNT As Integer = 11
    Private Const COLREMARKS As Integer = 12

    ''' <summary>
    ''' Dispatches on the clicked button's Tag string. Add and Edit unlock the header through
    ''' Ena_Head and switch the toolbar. Delete and Save both go through Save, which differs only by
    ''' the OpType value it packs.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                Call ClearText()
                OpType = "New"
                Call Ena_Head(True)
                Call ToolbarWhenAdd(tbrGeneral)
                ' The PI number and date stay locked while adding; after a successful save GetPINO
                ' fills the number returned by the service.
                TextBoxPINo.Enabled = False
                DtpPIDate.Enabled = False
                TextBoxSupplier.Focus()
                ' Currency defaults to USD for a new entry, matching what ClearText and Init put
                ' there.
                TextBoxCurrency.Text = "USD"
                Exit Sub
            Case "Edit"
                OpType = "Edit"
                Call Ena_Head(True)
                TextBoxPINo.Enabled = False
                DtpPIDate.Enabled = False
                ' While editing, the factory cannot be changed, so the detail rows already loaded
                ' keep matching the factory id in the header.
                TextBoxSupplyTo.Enabled = False
                TextBoxSupplier.Focus()
                Call ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                If MsgBox("Do U Want Delete ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ' Delete reuses Save, so the same recalculation, validation and packing run before
                ' the request is sent.
                OpType = "Delete"
                Call Save()
            Case "Exit"
                If MsgBox("Do U Want Exit ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Me.Close()
            Case "Save"
                ' The Save button sets OpType to "Edit" before saving, and that is the value
                ' packed into the tables.
                OpType = "Edit"
                Call Save()
            Case "Mode"
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ' Mode drops unsaved entry by returning the form to its idle state.
                Call Init()
            Case "Print"
                If MsgBox("Do U Want To Print ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
            Case "Help"
                Call RetriveHelp()
               
        End Select
    End Sub

    ''' <summary>
    ''' Returns the form to idle. OpType becomes empty so the lookups refuse to run, header and
    ''' grids are cleared and locked, and only the PI number box is enabled so an existing PI can be
    ''' looked up with F2, Enter or its label.
    ''' </summary>
    Private Sub Init()
        OpType = ""
        Call ClearText()
        Call Ena_Head(False)
        Call ToolbarWhenAdd(tbrGeneral)
       
        ' The toolbar's eighth button (index 7) is made visible again on every reset.
        tbrGeneral.Buttons(7).Visible = True
        TextBoxCurrency.Text = "USD"
        TextBoxPINo.Enabled = True
        TextBoxPINo.Focus()
    End Sub

    ''' <summary>
    ''' Resets every header box together with its Tag. The Tags hold record ids, so clearing text
    ''' alone would leave a stale id that validation and Save would still read.
    ''' </summary>
    Private Sub ClearText()
       
        TextBoxPINo.Text = ""
        TextBoxPINo.Tag = ""
        DtpPIDate.Value = (Today)
        TextBoxSupplier.Text = ""
        TextBoxSupplier.Tag = ""
        TextBoxProduct.Text = ""
        TextBoxProduct.Tag = ""
        TextBoxRatePerPcs.Text = ""
        TextBoxRatePerPcs.Tag = ""
        TextBoxCurrency.Text = "USD"
        TextBoxCurrency.Tag = ""
        DtpDueDate.Value = (Today)
        DtpDeliveryDate.Value = (Today)
        TextBoxPaymentTerms.Text = ""
        TextBoxPaymentTerms.Tag = ""
        TextBoxRemarks.Text = ""
        TextBoxRemarks.Tag = ""
        TextBoxSupplyTo.Text = ""
        TextBoxSupplyTo.Tag = ""
        ' The four carried header figures are zeroed here so a new PI never inherits the values of
        ' the last loaded one.
        ratePerPcs = 0
        TotPOQty = 0
        billAmount = 0
        convertRate = 0
        ' Setting MaxRows to zero first empties the order grid, then it gets five blank rows; the
        ' detail grid is left with none.
        SpreadOrderDetail.MaxRows = 0
        SpreadOrderDetail.MaxRows = 5
        SpreadDetail.MaxRows = 0
        TextBoxTotalAmount.Text = ""
        TextBoxTotalAmount.Tag = ""
        TextBoxSearchIPONo.Text = ""
        TextBoxSearchOrderNo.Text = ""
        TextBoxAdjustAmount.Text = ""
        TextBoxAdjustAmount.Tag = ""
        TextBoxSupplierPINo.Text = ""
        TextBoxSupplierPINo.Tag = ""
        DTPSupPIDate.Value = (Today)
        TextBoxBuyerSearch.Text = ""

    End Sub
    ''' <summary>
    ''' Locks or unlocks all header inputs and both grids together. The PI number box is not part of
    ''' this list; Init and the toolbar handlers set it on their own.
    ''' </summary>
    Private Sub Ena_Head(ByVal Ena As Boolean)
        DtpPIDate.Enabled = Ena
        TextBoxSupplier.Enabled = Ena
        TextBoxProduct.Enabled = Ena
        TextBoxRatePerPcs.Enabled = Ena
        TextBoxCurrency.Enabled = Ena
        DtpDueDate.Enabled = Ena
        DtpDeliveryDate.Enabled = Ena
        TextBoxPaymentTerms.Enabled = Ena
        TextBoxRemarks.Enabled = Ena
        TextBoxSupplyTo.Enabled = Ena
        SpreadOrderDetail.Enabled = Ena
        SpreadDetail.Enabled = Ena
        TextBoxTotalAmount.Enabled = Ena
        TextBoxSupplierPINo.Enabled = Ena
        DTPSupPIDate.Enabled = Ena
    End Sub

    ''' <summary>
    ''' On load the form starts idle with the PI number box ready for a lookup.
    ''' </summary>
    Private Sub FormSupplierPI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Init()
        TextBoxPINo.Enabled = True
        TextBoxPINo.Focus()
    End Sub
    ''' <summary>
    ''' Supplier lookup restricted to account type 'T'. Str starts as Nothing, which VB
    ''' concatenation treats as an empty string, so the condition is just the AccType filter. On a
    ''' pick the name goes into the text and the id into the Tag, which ValidToSave and Save read.
    ''' </summary>
    Private Sub SupplierHelp()
        If OpType = "" Then Exit Sub
        Dim retITem As New clsGblSearch
        Dim SupplierInfo As New clsGblSearch.GenMasterType
        Dim Str As String
        Str = Str & " And AccType in ('T')"
        SupplierInfo = retITem.GeneralMaster(Str, "Suppliers", Trim(TextBoxSupplier.Text))
        ' A cancelled lookup leaves the box exactly as it was.
        If SupplierInfo.Ret = True Then
            TextBoxSupplier.Text = Trim(SupplierInfo.AccName)
            TextBoxSupplier.Tag = Val(SupplierInfo.AccId)
        End If
    End Sub

    Private Sub LabelSupplier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelSupplier.Click
        Call SupplierHelp()
    End Sub

    ''' <summary>
    ''' F2 or Enter opens the same lookup as clicking the label.
    ''' </summary>
    Private Sub TextBoxSupplier_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSupplier.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call SupplierHelp()
        End If
    End Sub

    Private Sub LabelProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelProduct.Click
        Call TrimHelp()
    End Sub
    ''' <summary>
    ''' Product lookup. It does nothing when no operation is active or a product is already chosen
    ''' (Tag above zero); erasing the text resets the Tag through TextBoxProduct_KeyUp, which allows
    ''' a new lookup.
    ''' </summary>
    Private Sub TrimHelp()
        Dim Str As String
        If OpType = "" Then Exit Sub
        Dim TrimMtIds As String = ""

        Dim row As Integer
        TrimMtIds = ""
        If Val(TextBoxProduct.Tag) > 0 Then

            Exit Sub
        End If
        Dim retITem As New clsGblSearch
        Dim ITemList As New clsGblSearch.TrimCodeType
        'TO RETRIVE THE ITEM ID IN THE SPREAD SHEET AND INCLUDE IN THE RETRIVE HELP FORM
        With SpreadDetail
            ' Collects product ids from the column 1 tags of the detail grid so the lookup can
            ' exclude them. Example: tags 12, 0 and 15 build "12,15,", the trailing comma is
            ' dropped, and the condition becomes " And T.TrimID Not in (12,15)". Rows tagged 0 are
            ' skipped, and with no ids there is no exclusion.
            For row = 1 To .MaxRows
                .Row = row
                .Col = 1
                If Not Val(.CellTag) = 0 Then
                    TrimMtIds = TrimMtIds & Val(.CellTag) & ","
                End If
            Next
            If Len(Trim(TrimMtIds)) > 0 Then
                TrimMtIds = Microsoft.VisualBasic.Left(TrimMtIds, TrimMtIds.Length - 1)
                Str = Str & " And T.TrimID Not in (" & TrimMtIds & ")"
            End If
        End With

        ' On a pick the description and id fill the product box; ValidateInsert refuses to insert
        ' until this id is set.
        ITemList = retITem.TrimITemSupplierPI(Trim(TextBoxProduct.Text), Str, 2, True, "M")
        ' IF ITEM LIST IS RETURN AS TRUE A VALUE WILL BE EXISTING IN THE FORM FILED LEVEL
        If ITemList.Ret = True Then

            TextBoxProduct.Text = Trim(ITemList.TrimDesc)
            TextBoxProduct.Tag = Val(ITemList.TrimID)

        Else
            Exit Sub
        End If
    End Sub
    Private Sub TextBoxProduct_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxProduct.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            TrimHelp()
        End If
    End Sub
    ''' <summary>
    ''' Factory lookup restricted to account types 'U' and 'S'. When a factory is already chosen,
    ''' the condition also pins AccId to it, so the lookup can only reconfirm that factory. A pick
    ''' reloads the upper grid through RetriveFactoryOrder.
    ''' </summary>
    Private Sub FactoryUnitHelp()
        Dim Str As String
        Dim retITem As New clsGblSearch

        Dim SupplierInfo As New clsGblSearch.GenMasterType

        Str = " And AccType in ('U','S') "
        If Val(TextBoxSupplyTo.Tag) > 0 Then
            Str = Str & " and AccId= " & Val(TextBoxSupplyTo.Tag)
        End If
        SupplierInfo = retITem.GeneralMaster(Str, "Production Unit Help", Trim(TextBoxSupplyTo.Text))
        If SupplierInfo.Ret = True Then
            TextBoxSupplyTo.Text = Trim(SupplierInfo.AccName)
            TextBoxSupplyTo.Tag = Val(SupplierInfo.AccId)

            ' The order grid is refilled only after a factory is confirmed, so its rows always
            ' belong to the id in TextBoxSupplyTo.Tag at that moment.
            Call RetriveFactoryOrder()
        End If
    End Sub

    ''' <summary>
    ''' Clicking the label is ignored while the form is idle.
    ''' </summary>
    Private Sub LabelSupplyTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelSupplyTo.Click
        If OpType = "" Then Exit Sub
        Call Me.FactoryUnitHelp()
    End Sub

    Private Sub TextBoxSupplyTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSupplyTo.KeyDown
        If OpType = "" Then Exit Sub
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call Me.FactoryUnitHelp()
        End If
    End Sub

    Private Sub RetriveFactoryOrder()
        Dim ds As New DataSet
        Dim obj(1) As WovenServ.SqlParameter
        Dim Param As WovenServ.SqlParameter
        Dim wovenservice As New WovenServ.WovenService
        Dim xmlDoc As New XmlDataDocument
        Dim Str As String
        Param = New WovenServ.SqlParameter
        Try
            ' Str starts as Nothing, so this yields " and OD.CompanyId= n" for the current company
            ' id.
            Str = Str & " and OD.CompanyId= " & gblCompId
            Param.ParameterName = "@UnitId"
            Param.DbType = WovenServ.DbType.Int32
            Param.Value = Val(TextBoxSupplyTo.Tag)
            Dim ParamSearch As New WovenServ.SqlParameter
            ParamSearch.ParameterName = "@Strcond"
            ParamSearch.DbType = WovenServ.DbType.String
            ParamSearch.Value = Str
            obj(0) = Param
            obj(1) = ParamSearch
            ds = wovenservice.ReturnDatasetFromProcedure("USP_GetFactoryOrder", obj)
            If ds.Tables.Count = 0 Then Exit Sub
            If ds.Tables(0).Rows.Count = 0 Then Exit Sub
            ' The grid is resized to exactly the number of rows returned, replacing the five blank
            ' rows from ClearText. Table row cnt goes to grid row cnt + 1 because grid rows start
            ' at 1.
            SpreadOrderDetail.MaxRows = ds.Tables(0).Rows.Count
            Dim cnt As Integer
            For cnt = 0 To ds.Tables(0).Rows.Count - 1
                SpreadOrderDetail.Row = cnt + 1
                SpreadOrderDetail.Col = COLIPONO
                SpreadOrderDetail.Text = ds.Tables(0).Rows(cnt)("IpoNo")
                ' Both the IPO cell and the order number cell carry OrderId as their tag;
                ' InsertRecords reads it from the order number cell.
                SpreadOrderDetail.CellTag = Val(ds.Tables(0).Rows(cnt)("OrderId"))
                SpreadOrderDetail.Col = COLBUYER
                SpreadOrderDetail.Text = ds.Tables(0).Rows(cnt)("Buyer")
                SpreadOrderDetail.Col = COLSTYLE
                ' Style and ArtNo are joined with "/", for example "Shirt" and "A12" become
                ' "Shirt/A12".
                SpreadOrderDetail.Text = ds.Tables(0).Rows(cnt)("Style") + "/" + ds.Tables(0).Rows(cnt)("ArtNo")
                SpreadOrderDetail.Col = COLORDERNO
                SpreadOrderDetail.Text = ds.Tables(0).Rows(cnt)("OrderNo")
                SpreadOrderDetail.CellTag = Val(ds.Tables(0).Rows(cnt)("OrderId"))
                SpreadOrderDetail.Col = COLORDERDATE
                SpreadOrderDetail.Text = ds.Tables(0).Rows(cnt)("OrderDt")
                Dim OrdQty As Double = ds.Tables(0).Rows(cnt)("Qty")
                SpreadOrderDetail.Col = COLORDERQTY
                SpreadOrderDetail.Text = OrdQty.ToString("F2")
            Next
        Catch ex As Exception
            ' Any failure from the service or a missing column ends the load with a message; rows
            ' already written before the failure stay in the grid.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Highlights the first order row whose IPO number contains the typed text, ignoring case and
    ''' outer spaces. The first loop whitens the selection column of every row. The second walks
    ''' down, whitening rows that don't match, until the first match, which is coloured light blue,
    ''' made the active cell at column 1, and ends the scan. Example: "12" against rows "4512" and
    ''' "1200" highlights row 1 only. An empty search matches the first row, because every string
    ''' contains the empty string.
    ''' </summary>
    Private Sub TextBoxSearchIPONo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSearchIPONo.KeyUp

        Dim CntRow, row As Integer
        Dim Str, SearchStr As String
        Str = LCase(Trim(TextBoxSearchIPONo.Text))

        For CntRow = 1 To SpreadOrderDetail.MaxRows
            With SpreadOrderDetail
                .Row = CntRow
                .Col = COLSEl
                .BackColor = Color.White
            End With
        Next
        ' Rows below the first match are not visited, so apart from their selection cell they keep
        ' whatever colour an earlier search gave them.
        For row = 1 To SpreadOrderDetail.MaxRows
            With SpreadOrderDetail
                .Row = row
                .Col = COLIPONO
                SearchStr = LCase(Trim(.Text))
                If SearchStr.Contains(Str) Then
                    .Row = row
                    .Col = COLSEl
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLIPONO
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLSTYLE
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLORDERNO
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLORDERDATE
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLORDERQTY
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .SetActiveCell(1, row)
                    Exit Sub
                Else
                    .Row = row
                    .Col = COLSEl
                    .BackColor = Color.White
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLIPONO
                    .BackColor = Color.White
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLSTYLE
                    .BackColor = Color.White
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLORDERNO
                    .BackColor = Color.White
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLORDERDATE
                    .BackColor = Color.White
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLORDERQTY
                    .BackColor = Color.White
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                End If
            End With
        Next
    End Sub
    ''' <summary>
    ''' Same scan as the IPO search, but it matches on the order number column. The buyer column is
    ''' not recoloured here.
    ''' </summary>
    Private Sub TextBoxSearchOrderNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSearchOrderNo.KeyUp

        Dim CntRow, row As Integer
        Dim Str, SearchStr As String
        Str = LCase(Trim(TextBoxSearchOrderNo.Text))

        For CntRow = 1 To SpreadOrderDetail.MaxRows
            With SpreadOrderDetail
                .Row = CntRow
                .Col = COLSEl
                .BackColor = Color.White
            End With
        Next
        For row = 1 To SpreadOrderDetail.MaxRows
            With SpreadOrderDetail
                .Row = row
                .Col = COLORDERNO
                SearchStr = LCase(Trim(.Text))
                If SearchStr.Contains(Str) Then
                    .Row = row
                    .Col = COLSEl
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLIPONO
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLSTYLE
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLORDERNO
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLORDERDATE
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLORDERQTY
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .SetActiveCell(1, row)
                    Exit Sub
                Else
                    .Row = row
                    .Col = COLSEl
                    .BackColor = Color.White
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLIPONO
                    .BackColor = Color.White
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLSTYLE
                    .BackColor = Color.White
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLORDERNO
                    .BackColor = Color.White
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLORDERDATE
                    .BackColor = Color.White
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLORDERQTY
                    .BackColor = Color.White
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                End If
            End With
        Next
    End Sub

    Private Sub ButtonInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInsert.Click
        Call InsertRecords()
    End Sub
    ''' <summary>
    ''' Copies each marked order row into a new detail row, priced with the rate box and tagged with
    ''' the chosen product. Example: order qty 500 at rate 1.2 gives amount 600.00. PO qty, adjust
    ''' rate and adjust amount start blank until an edit runs CalculateAmount. Afterwards totals are
    ''' refreshed, product and rate are cleared for the next product, and the factory is locked.
    ''' </summary>
    Private Sub InsertRecords()
        Dim OrdQty, PoQty, RatePerPcs, Amount As Double
        Dim OrdId As Integer
        Dim IPONO As Integer
        Dim COrdNo As String
        Dim CStyle As String
        Dim COrdDt As String
        Dim TrId As Integer
        Dim strProduct As String
        If ValidateInsert() = False Then Exit Sub
        ' Rate, product text and product id are read once and applied to every row copied in this
        ' pass.
        RatePerPcs = Convert.ToDouble(TextBoxRatePerPcs.Text)
        strProduct = TextBoxProduct.Text
        TrId = Val(TextBoxProduct.Tag)
        Dim CntRow, row As Integer
        For CntRow = 1 To SpreadOrderDetail.MaxRows
            With SpreadOrderDetail
                .Row = CntRow
                .Col = COLSEl
                ' A row is marked when its selection cell has a numeric value above zero, the same
                ' test ValidateInsert counts with.
                If Val(.Text) > 0 Then
                    .Row = CntRow
                    .Col = COLIPONO
                    IPONO = Val(.Text)
                    .Col = COLSTYLE
                    CStyle = Trim(.Text)
                    .Col = COLORDERNO
                    COrdNo = .Text
                    OrdId = Val(.CellTag)
                    .Col = COLORDERDATE
                    COrdDt = Trim(.Text)
                    .Col = COLORDERQTY
                    OrdQty = Convert.ToDouble(.Text)
                    ' Amount is the full order quantity times the rate; PO quantity is entered
                    ' later in the detail grid.
                    Amount = OrdQty * RatePerPcs
                End If
            End With
            With SpreadDetail
                ' IPONO stays zero for unmarked rows and for IPO text that is not numeric, so only
                ' rows with a positive IPO number are appended. It is reset after each append so
                ' the next unmarked row does not reuse the previous row's values.
                If IPONO > 0 Then
                    ' New rows go at the bottom and existing rows are kept, so inserting the same
                    ' orders again produces duplicate rows.
                    .MaxRows = .MaxRows + 1
                    .Row = .MaxRows
                    ' Showing in the Details Spread
                    .Col = COLPRODUCT
                    .Text = strProduct
                    .CellTag = Val(TrId)
                    .Col = COLDTLIPONO
                    .Text = Val(IPONO)
                    .CellTag = Val(IPONO)
                    .Col = COLDTLSTYLE
                    .Text = Trim(CStyle)
                    .Col = COLDTLORDERNO
                    .Text = COrdNo
                    .CellTag = OrdId
                    .Col = COLDTLORDERDATE
                    .Text = COrdDt
                    .Col = COLDTLORDERQTY
                    .Text = OrdQty
                    .Col = COLRATE
                    .Text = RatePerPcs
                    .Col = COLTOTALAMOUNT
                    .Text = Amount.ToString("F2")
                    IPONO = 0
                End If
            End With
        Next
        Call CalculateTotalAmount()
        ' Only product and rate are cleared, so another product can be inserted for the same
        ' factory without re-entering the header.
        Call ClearAfterInsert()
        ' Locking the factory keeps every later insert drawn from the same factory's orders.
        TextBoxSupplyTo.Enabled = False
    End Sub
    ''' <summary>
    ''' Checks, in order, the product id, a nonzero rate, the factory id, and at least one marked
    ''' order row. The first failure shows a message, focuses the field if enabled, and returns the
    ''' default False set at the start.
    ''' </summary>
    Private Function ValidateInsert() As Boolean
        ValidateInsert = False
        Dim CntRowCheck, row As Integer
        If Val(TextBoxProduct.Tag) = 0 Then
            MsgBox("Please Select the Product", MsgBoxStyle.Critical, Me.Text)
            If TextBoxProduct.Enabled Then TextBoxProduct.Focus()
            Exit Function
        End If
        If Val(TextBoxRatePerPcs.Text) = 0 Then
            MsgBox("Please Enter the Rate", MsgBoxStyle.Critical, Me.Text)
            If TextBoxRatePerPcs.Enabled Then TextBoxRatePerPcs.Focus()
            Exit Function
        End If
        If Val(TextBoxSupplyTo.Tag) = 0 Then
            MsgBox("Please Select the Factory", MsgBoxStyle.Critical, Me.Text)
            If TextBoxSupplyTo.Enabled Then TextBoxSupplyTo.Focus()
            Exit Function
        End If
        Dim Cnt As Integer
        For row = 1 To SpreadOrderDetail.MaxRows
            With SpreadOrderDetail
                .Row = row
                .Col = 1
                If Val(.Text) > 0 Then
                    Cnt = Cnt + 1
                End If
            End With
        Next
        If Val(Cnt) = 0 Then
            MsgBox("Please select atleast one row", MsgBoxStyle.Critical, Me.Text)
            SpreadOrderDetail.Enabled = True
            ' Puts the user on the selection cell of the first order row to mark one.
            SpreadOrderDetail.SetActiveCell(1, 1)
            Exit Function
        End If
        Return True
    End Function

    ''' <summary>
    ''' Erasing the product text also drops its id, so a stale id cannot pass ValidateInsert and
    ''' TrimHelp may run again.
    ''' </summary>
    Private Sub TextBoxProduct_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxProduct.KeyUp
        If Trim(TextBoxProduct.Text) = "" Then
            TextBoxProduct.Text = ""
            TextBoxProduct.Tag = ""
        End If
    End Sub
    Private Sub ClearAfterInsert()
        TextBoxProduct.Text = ""
        TextBoxProduct.Tag = ""
        TextBoxRatePerPcs.Text = ""
        TextBoxRatePerPcs.Tag = ""
    End Sub
    Private Sub CalculateTotalAmount()
        Dim row As Integer
        Dim TotAmt, TotAdjAmt As Double
        For row = 1 To SpreadDetail.MaxRows
            With SpreadDetail
                .Row = row
                .Col = COLTOTALAMOUNT
                TotAmt = TotAmt + Convert.ToDouble(.Text)
                .Row = row
                .Col = COLADJUSTAMOUNT
                If Trim(.Text) <> "" Then TotAdjAmt = TotAdjAmt + Convert.ToDouble(.Text)
            End With
        Next
        TextBoxTotalAmount.Text = TotAmt.ToString("F4")
        TextBoxAdjustAmount.Text = TotAdjAmt.ToString("F4")
    End Sub

    ''' <summary>
    ''' Runs while a cell is being edited. Only the PO qty and adjust rate columns trigger a
    ''' recalculation, and it covers all rows, not just the edited one.
    ''' </summary>
    Private Sub SpreadDetail_EditChange(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_EditChangeEvent) Handles SpreadDetail.EditChange
        With SpreadDetail
            .Row = .ActiveRow
            .Col = .ActiveCol
            If .Col = COLDTLPOQTY Or .Col = COLADJUSTRATE Then
                Call Me.CalculateAmount()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Recomputes every detail row. Amount is PO qty times rate, with a blank PO qty counted as
    ''' zero. A zero adjust rate is replaced by the rate in its cell, but this pass multiplies by
    ''' the adjust rate read before the replacement, and uses the amount when that product is not
    ''' above zero. Example: PO qty 100 at rate 2.5 gives 250.0000; a blank adjust rate becomes
    ''' 2.5000 with adjust amount 250.0000; adjust rate 2.2 gives 220.0000.
    ''' </summary>
    Private Sub CalculateAmount()
        Dim Amount, OrdQty, PoQty, RatePerPcs, AdjRate, Totamt As Double
        Dim row As Integer
        With SpreadDetail
            For row = 1 To .MaxRows
                ' Calculating the Amount
                .Row = row
                .Col = COLDTLPOQTY
                If Trim(.Text) = "" Then PoQty = 0 Else PoQty = Convert.ToDouble(.Text)
                .Col = COLRATE
                RatePerPcs = Convert.ToDouble(.Text)
                Amount = PoQty * RatePerPcs
                .Col = COLTOTALAMOUNT
                .Text = Amount.ToString("F4")
                .Col = COLADJUSTRATE
                AdjRate = Val(.Text)
                ' Filling the adjust rate here means later passes and Save find a number in every
                ' adjust rate cell.
                If Val(AdjRate) = 0 Then .Text = RatePerPcs.ToString("F4")
                Totamt = PoQty * AdjRate
                .Col = COLADJUSTAMOUNT
                If Totamt > 0 Then
                    .Text = Totamt.ToString("F4")
                Else : .Text = Amount.ToString("F4")
                End If
            Next
        End With
        ' Totals are refreshed after all rows are rewritten, so the footer boxes match the grid.
        Call CalculateTotalAmount()
    End Sub

    ''' <summary>
    ''' Removes the active detail row: Delete_Row is given the active row, the grid and 1, then the
    ''' grid is shortened by one row. Nothing happens when the grid is locked or empty.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If SpreadDetail.Enabled = False Then Exit Sub
        If SpreadDetail.MaxRows = 0 Then Exit Sub
        SpreadDetail.Row = SpreadDetail.ActiveRow
        SpreadDetail.Col = 1
        Call Delete_Row(SpreadDetail.ActiveRow, SpreadDetail, 1)
        SpreadDetail.MaxRows = SpreadDetail.MaxRows - 1
        SpreadDetail.Row = SpreadDetail.ActiveRow
        SpreadDetail.Focus()
    End Sub
    ''' <summary>
    ''' Full save path: recalculate, validate, build a one-row header table and one detail row per
    ''' grid row, send both as one DataSet, then interpret the returned string.
    ''' </summary>
    Private Sub Save()
        ' Recalculating first brings the amount and adjust columns and both total boxes in line
        ' with the current quantities before they are validated and packed.
        Call CalculateAmount()
        If ValidToSave() = False Then Exit Sub
        Dim dtHdr, dtDetail As New DataTable
        Dim drHdr, drDetail As DataRow
        Dim Retval As String = ""
        Try
            With dtHdr
                .Columns.Add("PIID", Type.GetType("System.Int64"))
                .Columns.Add("PINO", Type.GetType("System.Int64"))
                .Columns.Add("PIDate", Type.GetType("System.String"))
                .Columns.Add("CompanyID", Type.GetType("System.Int64"))
                .Columns.Add("SupplierID", Type.GetType("System.Int64"))
                .Columns.Add("Currency", Type.GetType("System.String"))
                .Columns.Add("DeliveryDate", Type.GetType("System.String"))
                .Columns.Add("DueDate", Type.GetType("System.String"))
                .Columns.Add("PaymentTerms", Type.GetType("System.String"))
                .Columns.Add("Remarks", Type.GetType("System.String"))
                .Columns.Add("FactoryId", Type.GetType("System.Int64"))
                .Columns.Add("TotalAmount", Type.GetType("System.Double"))
                .Columns.Add("TotalAdjustAmount", Type.GetType("System.Double"))
                .Columns.Add("SupplierPINO", Type.GetType("System.String"))
                .Columns.Add("SupplierPIDate", Type.GetType("System.String"))
                .Columns.Add("BuyerId", Type.GetType("System.Int64"))
                .Columns.Add("TotalPOQty", Type.GetType("System.Double"))
                .Columns.Add("RatePerPcs", Type.GetType("System.Double"))
                .Columns.Add("CreatedBy", Type.GetType("System.Int64"))
                .Columns.Add("ETDDate", Type.GetType("System.String"))
                .Columns.Add("CreatedDate", Type.GetType("System.String"))
                .Columns.Add("ConvertRate", Type.GetType("System.Double"))
                .Columns.Add("ModifiedBy", Type.GetType("System.Int64"))
                .Columns.Add("ModifiedDate", Type.GetType("System.String"))
                .Columns.Add("BillAmount", Type.GetType("System.Double"))
                .Columns.Add("TotalRate", Type.GetType("System.Double"))
                .Columns.Add("Optype", Type.GetType("System.String"))

            End With
            drHdr = dtHdr.NewRow()
            ' PIID comes from the PI box Tag, which is empty after ClearText (Val gives 0) and
            ' holds the loaded id after RetriveHelp, so a new PI is sent with PIID 0.
            drHdr("PIID") = Val(TextBoxPINo.Tag)
            drHdr("PINO") = Val(TextBoxPINo.Text)
            drHdr("PIDate") = DtToYMD(DtpPIDate.Value)
            drHdr("CompanyID") = Val(gblCompId)
            drHdr("SupplierID") = Val(TextBoxSupplier.Tag)
            drHdr("Currency") = TextBoxCurrency.Text
            drHdr("DeliveryDate") = DtToYMD(DtpDeliveryDate.Value)
            drHdr("DueDate") = DtToYMD(DtpDueDate.Value)
            drHdr("PaymentTerms") = Trim(TextBoxPaymentTerms.Text)
            drHdr("Remarks") = Trim(TextBoxRemarks.Text)
            drHdr("FactoryId") = Val(TextBoxSupplyTo.Tag)
            drHdr("TotalAmount") = Convert.ToDouble(TextBoxTotalAmount.Text)
            drHdr("TotalAdjustAmount") = Convert.ToDouble(TextBoxAdjustAmount.Text)
            drHdr("SupplierPINO") = TextBoxSupplierPINo.Text
            drHdr("TotalPOQty") = Convert.ToDouble(TotPOQty)
            drHdr("SupplierPIDate") = DtToYMD(DTPSupPIDate.Value)
            ' ETDDate takes the due date picker, the same value as DueDate.
            drHdr("ETDDate") = DtToYMD(DtpDueDate.Value)
            drHdr("CreatedBy") = Val(gblUserId)
            drHdr("ConvertRate") = Convert.ToDouble(convertRate)
            ' BuyerId and TotalRate are always sent as zero; CreatedBy and ModifiedBy are both the
            ' current user, and both dates are today, for new and existing records alike.
            drHdr("BuyerId") = Val(0)
            drHdr("RatePerPcs") = Val(ratePerPcs)
            drHdr("BillAmount") = Val(billAmount)
            drHdr("CreatedDate") = DtToYMD(Today)
            drHdr("ModifiedBy") = Val(gblUserId)
            drHdr("TotalRate") = Convert.ToDouble(0)
            drHdr("ModifiedDate") = DtToYMD(Today)
            drHdr("Optype") = OpType

            dtHdr.Rows.Add(drHdr)
            With dtDetail
                .Columns.Add("PIID", Type.GetType("System.Int64"))
                .Columns.Add("ProductId", Type.GetType("System.Int64"))
                .Columns.Add("IpoNO", Type.GetType("System.Int64"))
                .Columns.Add("OrderId", Type.GetType("System.Int64"))
                .Columns.Add("OrderNo", Type.GetType("System.String"))
                .Columns.Add("OrderDate", Type.GetType("System.String"))
                .Columns.Add("OrderQty", Type.GetType("System.Double"))
                .Columns.Add("POQty", Type.GetType("System.Double"))
                .Columns.Add("RatePerPcs", Type.GetType("System.Double"))
                .Columns.Add("Amount", Type.GetType("System.Double"))
                .Columns.Add("AdjustRate", Type.GetType("System.Double"))
                .Columns.Add("AdjustAmount", Type.GetType("System.Double"))
                .Columns.Add("Remarks", Type.GetType("System.String"))
                .Columns.Add("Optype", Type.GetType("System.String"))
            End With
            With SpreadDetail
                Dim CntRow As Integer
                ' One detail row per grid row in grid order, each carrying the header's PI id and
                ' the same Optype.
                For CntRow = 1 To SpreadDetail.MaxRows
                    drDetail = dtDetail.NewRow()
                    drDetail("PIID") = Val(TextBoxPINo.Tag)
                    .Row = CntRow
                    .Col = COLPRODUCT
                    drDetail("ProductId") = Val(.CellTag)
                    .Row = CntRow
                    .Col = COLDTLIPONO
                    drDetail("IpoNO") = Val(.Text)
                    .Row = CntRow
                    .Col = COLDTLORDERNO
                    drDetail("OrderNo") = Trim(.Text)
                    drDetail("OrderId") = Val(.CellTag)
                    .Row = CntRow
                    .Col = COLDTLORDERDATE
                    ' Order date text is parsed with CDate before conversion, so the cell must
                    ' hold a readable date; both grid loaders fill it from the data.
                    drDetail("OrderDate") = DtToYMD(CDate(.Text))
                    .Row = CntRow
                    .Col = COLDTLORDERQTY
                    drDetail("OrderQty") = Convert.ToDouble(.Text)
                    .Row = CntRow
                    .Col = COLDTLPOQTY
                    drDetail("POQty") = Convert.ToDouble(.Text)
                    .Row = CntRow
                    .Col = COLRATE
                    drDetail("RatePerPcs") = Convert.ToDouble(.Text)
                    .Row = CntRow
                    .Col = COLTOTALAMOUNT
                    drDetail("Amount") = Convert.ToDouble(.Text)
                    .Row = CntRow
                    .Col = COLADJUSTRATE
                    ' Adjust rate and adjust amount were written in every row by CalculateAmount
                    ' at the top of Save.
                    drDetail("AdjustRate") = Convert.ToDouble(.Text)
                    .Row = CntRow
                    .Col = COLADJUSTAMOUNT
                    drDetail("AdjustAmount") = Convert.ToDouble(.Text)
                    .Row = CntRow
                    .Col = COLREMARKS
                    drDetail("Remarks") = Trim(.Text)
                    drDetail("Optype") = OpType
                    dtDetail.Rows.Add(drDetail)
                Next
            End With
            ' Header table goes first, then details, converted by GetXMLDoc and sent in a single
            ' SupplierPISave call.
            Dim dsSave As New DataSet
            dsSave.Tables.Add(dtHdr)
            dsSave.Tables.Add(dtDetail)
            Dim ServiceObj As New WovenServ.WovenService
            Try
                Retval = ServiceObj.SupplierPISave(GetXMLDoc(dsSave))
                ServiceObj = Nothing
            Catch ex As Exception
                ' A service failure shows its message and leaves every field as entered, so the
                ' user can retry.
                ServiceObj = Nothing
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End Try
            ' Result convention: a value ending in "~" is a message shown without the "~";
            ' anything else is read as the saved PIID and passed to GetPINO. Example: "Duplicate
            ' PI~" shows "Duplicate PI", while "57" looks up PIID 57.
            If Not Microsoft.VisualBasic.Right(Retval, 1) = "~" Then
                GetPINO(CInt(Retval))

            Else
                MsgBox(Microsoft.VisualBasic.Left(Retval, Len(Trim(Retval)) - 1), MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            ' A successful save ends by returning the form to idle.
            Call Init()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Checks, in order, the supplier id, the supplier PI number text, at least one detail row,
    ''' then a nonzero rate in every row. The first failing rate cell becomes the active cell. It
    ''' returns the default False unless every check passes.
    ''' </summary>
    Private Function ValidToSave() As Boolean
        ValidToSave = False
        Dim Cnt As Integer
        If Val(TextBoxSupplier.Tag) = 0 Then
            MsgBox("Please Select the Supplier", MsgBoxStyle.Critical, Me.Text)
            If TextBoxSupplier.Enabled Then TextBoxSupplier.Focus()
            Exit Function
        End If
        If Trim(TextBoxSupplierPINo.Text) = "" Then
            MsgBox("Please Enter the Supplier PI No", MsgBoxStyle.Critical, Me.Text)
            If TextBoxSupplierPINo.Enabled Then TextBoxSupplierPINo.Focus()
            Exit Function
        End If
        If Val(SpreadDetail.MaxRows) = 0 Then
            MsgBox("Please Enter Atleast One Row", MsgBoxStyle.Critical, Me.Text)
            If SpreadDetail.Enabled Then SpreadDetail.Focus()
            Exit Function
        End If
        If Val(SpreadDetail.MaxRows) > 0 Then
            Dim row As Integer
            For row = 1 To SpreadDetail.MaxRows
                With SpreadDetail
                    .Row = row
                    .Col = COLRATE
                    If Val(.Text) = 0 Then
                        MsgBox("Please Enter the Rate", MsgBoxStyle.Critical, Me.Text)
                        If SpreadDetail.Enabled Then SpreadDetail.Focus()
                        SpreadDetail.SetActiveCell(COLRATE, row)
                        Exit Function
                    End If

                End With
            Next
        End If
        Return True
    End Function
    ''' <summary>
    ''' PI lookup. The condition always restricts to the current company and, when a supplier is
    ''' already chosen, to that supplier. On a pick it fills the header, loads the detail rows, and
    ''' enables the detail grid so its columns can be edited even while the header stays locked.
    ''' </summary>
    Private Sub RetriveHelp()
        Dim s As New clsGblSearch
        Dim retSupply As New clsGblSearch.SupplierPIType
        Dim StrSupplier As String
        If Val(TextBoxSupplier.Tag) > 0 Then
            StrSupplier = StrSupplier & " and SPI.SupplierID=" & Val(TextBoxSupplier.Tag)
        End If
        StrSupplier = StrSupplier & " and SPI.CompanyID =" & Val(gblCompId)
        retSupply = s.SupplierPIHelp(StrSupplier, "Supplier PI", Trim(TextBoxPINo.Text))
        If retSupply.Ret = True Then
            ' The Tag set here is the id RetrivePIDetails sends as @PIID and Save sends as PIID.
            TextBoxPINo.Text = Val(retSupply.PINO)
            TextBoxPINo.Tag = Val(retSupply.PIID)
            DtpPIDate.Value = Trim(retSupply.PIDate)
            TextBoxSupplier.Text = Trim(retSupply.SupplierName)
            TextBoxSupplier.Tag = Val(retSupply.SupplierID)
            TextBoxCurrency.Text = Trim(retSupply.Currency)
            TextBoxPaymentTerms.Text = Trim(retSupply.PaymentTerms)
            TextBoxRemarks.Text = Trim(retSupply.Remarks)
            DtpDeliveryDate.Value = Trim(retSupply.DeliveryDate)
            DtpDueDate.Value = Trim(retSupply.DueDate)
            ' Only the factory id is restored here; the factory name text is not filled.
            TextBoxSupplyTo.Tag = Val(retSupply.FactoryId)
            TotPOQty = Val(retSupply.TotalPOQty)
            ' billAmount and ratePerPcs are assigned their own values and so keep what they held;
            ' only TotPOQty and convertRate take values from the result.
            billAmount = Val(billAmount)
            convertRate = Val(retSupply.ConvertRate)
            ratePerPcs = Val(ratePerPcs)
            ' The stored total is shown with four decimals; the adjust total is filled by
            ' RetrivePIDetails from the detail rows.
            TextBoxTotalAmount.Text = Convert.ToDouble(retSupply.TotalAmount).ToString("F4")
            TextBoxSupplierPINo.Text = Trim(retSupply.SupplierPINo)
            DTPSupPIDate.Value = Trim(retSupply.SupplierPIDate)
            RetrivePIDetails(Val(retSupply.PIID))
            SpreadDetail.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Fills the detail grid from USPRetriveSupplierPI for the PI in TextBoxPINo.Tag, which is the
    ''' same id RetriveHelp passes as PIId. The grid is resized to the row count. An empty result
    ''' returns early, leaving the grid and adjust total unchanged.
    ''' </summary>
    Private Sub RetrivePIDetails(ByVal PIId As Integer)
        Dim TotAdjustAmt As Decimal
        Dim ds As New DataSet
        Dim obj(0) As WovenServ.SqlParameter
        Dim Param As WovenServ.SqlParameter
        Dim wovenservice As New WovenServ.WovenService
        Dim xmlDoc As New XmlDataDocument
        Dim AxSpreadDetail As AxFPSpreadADO.AxfpSpread
        Dim Str As String
        Param = New WovenServ.SqlParameter

        Param.ParameterName = "@PIID"
        Param.DbType = WovenServ.DbType.Int32
        Param.Value = Val(TextBoxPINo.Tag)
        obj(0) = Param
        ds = wovenservice.ReturnDatasetFromProcedure("USPRetriveSupplierPI", obj)
        If ds.Tables.Count = 0 Then Exit Sub
        If ds.Tables(0).Rows.Count = 0 Then Exit Sub
        SpreadDetail.MaxRows = ds.Tables(0).Rows.Count

        Dim cnt As Integer
        For cnt = 0 To ds.Tables(0).Rows.Count - 1
            AxSpreadDetail = SpreadDetail
            With AxSpreadDetail
                .Row = cnt + 1
                .Col = COLPRODUCT
                .Text = Trim(ds.Tables(0).Rows(cnt)("ItemDesc"))
                .CellTag = Val(ds.Tables(0).Rows(cnt)("ProductId"))
                .Col = COLDTLIPONO
                .Text = Trim(ds.Tables(0).Rows(cnt)("IPONo"))
                ' The IPO cell's tag repeats the IPO number as a number, as InsertRecords does for
                ' new rows.
                .CellTag = Val(ds.Tables(0).Rows(cnt)("IPONo"))
                .Col = COLDTLIPONO
                .Text = Trim(ds.Tables(0).Rows(cnt)("IPONo"))
                .CellTag = Val(ds.Tables(0).Rows(cnt)("IPONo"))
                .Col = COLDTLSTYLE
                ' Style and ArtNo are joined with "/" as in the upper grid.
                .Text = Trim(ds.Tables(0).Rows(cnt)("Style")) & "/" & Trim(ds.Tables(0).Rows(cnt)("ArtNo"))
                .Col = COLDTLORDERNO
                .Text = Trim(ds.Tables(0).Rows(cnt)("OrderNo"))
                .CellTag = Val(ds.Tables(0).Rows(cnt)("OrderId"))
                .Col = COLDTLORDERDATE
                .Text = Trim(ds.Tables(0).Rows(cnt)("OrderDt"))
                .Col = COLDTLORDERQTY
                .Text = Trim(ds.Tables(0).Rows(cnt)("OrderQty"))
                .Col = COLDTLPOQTY
                .Text = Trim(ds.Tables(0).Rows(cnt)("POQty"))
                .Col = COLRATE
                .Text = Trim(ds.Tables(0).Rows(cnt)("RatePerPcs"))
                .Col = COLTOTALAMOUNT
                .Text = Trim(ds.Tables(0).Rows(cnt)("Amount"))
                .Col = COLADJUSTRATE
                .Text = Trim(ds.Tables(0).Rows(cnt)("AdjustRate"))
                .Col = COLADJUSTAMOUNT
                .Text = Trim(ds.Tables(0).Rows(cnt)("AdjustAmount"))
                ' The adjust total is summed as Decimal from the data rows, not from the grid
                ' text.
                TotAdjustAmt = TotAdjustAmt + Convert.ToDecimal(ds.Tables(0).Rows(cnt)("AdjustAmount"))
                .Col = COLREMARKS
                .Text = Trim(ds.Tables(0).Rows(cnt)("Remarks"))
            End With
        Next
        ' Shown with four decimals to match CalculateTotalAmount's format.
        TextBoxAdjustAmount.Text = TotAdjustAmt.ToString("F4")
    End Sub

    Private Sub LabelPINO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelPINO.Click
        Call RetriveHelp()
    End Sub

    Private Sub TextBoxPINo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxPINo.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call RetriveHelp()
        End If
    End Sub

    ''' <summary>
    ''' Reads the saved header row's PINO and PIID by id and puts them in the PI box and its Tag. No
    ''' matching row leaves the box unchanged.
    ''' </summary>
    Private Sub GetPINO(ByVal PIID As Integer)
        Dim DsSo As New DataSet
        DsSo = ExecuateQuery("select PIID,PINO from TblSupplierPIHeader where PIID=" & Val(PIID))
        If DsSo.Tables.Count = 0 Then
            Exit Sub
        Else
            If DsSo.Tables(0).Rows.Count = 0 Then Exit Sub
            With DsSo.Tables(0).Rows(0)
                TextBoxPINo.Text = (DsSo.Tables(0).Rows(0)("PINO"))
                TextBoxPINo.Tag = Val(DsSo.Tables(0).Rows(0)("PIID"))
            End With
        End If
    End Sub

    ''' <summary>
    ''' Erasing the factory text also drops its id, so ValidateInsert sees no factory and
    ''' FactoryUnitHelp is no longer pinned to the old AccId.
    ''' </summary>
    Private Sub TextBoxSupplyTo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSupplyTo.KeyUp
        If Trim(TextBoxSupplyTo.Text) = "" Then
            TextBoxSupplyTo.Text = ""
            TextBoxSupplyTo.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Erasing the supplier text also drops its id, so ValidToSave sees no supplier and RetriveHelp
    ''' no longer filters by it.
    ''' </summary>
    Private Sub TextBoxSupplier_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSupplier.KeyUp
        If Trim(TextBoxSupplier.Text) = "" Then
            TextBoxSupplier.Text = ""
            TextBoxSupplier.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Same scan as the IPO search, matching the buyer column; the buyer cell is recoloured along
    ''' with the rest of the row.
    ''' </summary>
    Private Sub TextBoxBuyerSearch_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyerSearch.KeyUp
        Dim CntRow, row As Integer
        Dim Str, SearchStr As String
        Str = LCase(Trim(TextBoxBuyerSearch.Text))

        For CntRow = 1 To SpreadOrderDetail.MaxRows
            With SpreadOrderDetail
                .Row = CntRow
                .Col = COLSEl
                .BackColor = Color.White
            End With
        Next
        For row = 1 To SpreadOrderDetail.MaxRows
            With SpreadOrderDetail
                .Row = row
                .Col = COLBUYER
                SearchStr = LCase(Trim(.Text))
                If SearchStr.Contains(Str) Then
                    .Row = row
                    .Col = COLSEl
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLIPONO
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLBUYER
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLSTYLE
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLORDERNO
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLORDERDATE
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLORDERQTY
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .SetActiveCell(1, row)
                    Exit Sub
                Else
                    .Row = row
                    .Col = COLSEl
                    .BackColor = Color.White
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLIPONO
                    .BackColor = Color.White
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLBUYER
                    .BackColor = Color.White
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLSTYLE
                    .BackColor = Color.White
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLORDERNO
                    .BackColor = Color.White
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLORDERDATE
                    .BackColor = Color.White
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = COLORDERQTY
                    .BackColor = Color.White
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                End If
            End With
        Next
    End Sub
End Class
