Imports System.Data.SqlClient
Imports ADODB
Partial Public Class frmBuyerOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column positions in fpDetail that GridValidation and CountryValidate read. Columns 1, 2 and
    ''' 6 to 9 are used as plain numbers instead: order number, order date, quantity, unit, rate and
    ''' exchange rate.
    ''' </summary>
    Private Const COLCURR As Integer = 10
    Private Const COLCOUNTRY As Integer = 11
    Private Const COLDESTINATION As Integer = 12
    Private Const COLSHIPMODE As Integer = 13
    Private Const COLSHIPDATE As Integer = 14

    ''' <summary>
    ''' Toolbar button 8 is hidden from the start. strcost holds the company's "PreCostApp"
    ''' parameter. When it is "Y", the rate column is locked and SaveValidation requires a cost
    ''' number.
    ''' </summary>
    Private Sub frmBuyerOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tbrGeneral.Buttons(8).Visible = False 'Default is what-If
        strcost = gblParameterValue("PreCostApp", gblCompDet.CompanyId)
        txtUser.Text = Trim(gblUserDet.strUserName)
        txtUser.Tag = Val(gblUserDet.intUserId)
        Call Init()
        txtCompany.Text = Trim(gblCompDet.Company)
        txtCompany.Tag = Val(gblCompDet.CompanyId)
        strcost = gblParameterValue("PreCostApp", gblCompDet.CompanyId)
        CreateXMl()
        Call LoadSample()
        FillFabric_Into_ComboBox(TxtFabric)
        txtEnqNo.Enabled = False
        lblEnqNo.Enabled = False
    End Sub
    ''' <summary>
    ''' Rate column 8 becomes static text in every row when strcost is "Y", so it cannot be typed
    ''' into. Otherwise it is an editable number cell. The Add and Edit toolbar branches both call
    ''' this.
    ''' </summary>
    Private Sub GridLock_Column_Against_Costing()
        Dim intRow As Int16
        With fpDetail
            For intRow = 1 To .MaxRows
                .Row = intRow
                .Col = 8
                If strcost = "Y" Then
                    .CellType = SS_CELL_TYPE_STATIC_TEXT
                Else
                    .CellType = FPSpreadADO.CellTypeConstants.CellTypeNumber
                End If
            Next
        End With
    End Sub

    Private Sub GridColumnAlign()
        Dim intCol As Int16
        Dim strText As String
        With fpDetail
            .Row = 0
            For intCol = 1 To .MaxCols
                .Col = intCol
                .FontBold = True
                ' The header text is read before the cell turns into a button, so the caption
                ' survives as the button text.
                strText = Trim(.Text)
                .CellType = SS_CELL_TYPE_BUTTON
                .TypeButtonText = Trim(strText)
                .TypeButtonAlign = FPSpreadADO.TypeButtonAlignConstants.TypeButtonAlignLeft
                .TypeButtonColor = ColorTranslator.FromOle(RGB(224, 224, 224))
            Next

        End With
    End Sub

    ''' <summary>
    ''' The checks run in a fixed order and stop at the first one that fails. That check shows a
    ''' message, moves focus to the field, and leaves the function returning its default False. Only
    ''' reaching the end returns True. A Tag holds the id of the picked item, and Val of an empty
    ''' Tag is 0.
    ''' </summary>
    Private Function SaveValidation() As Boolean

        ' Country, company and buyer reject any id below 1. Season and garment reject only 0.
        If Val(txtSalesCountry.Tag) < 1 Then
            MsgBox("Please Select country", MsgBoxStyle.Information, Me.Text)
            txtSalesCountry.Focus() : ShowError(txtSalesCountry, "Please Select country")
            Exit Function
        End If
        If Val(txtCompany.Tag) < 1 Then
            MsgBox("Please Enter the Company", MsgBoxStyle.Critical, Me.Text)
            txtCompany.Focus() : ShowError(txtCompany, "Please Enter the Company")
            Exit Function
        End If
        If Val(txtBuyer.Tag) < 1 Then
            MsgBox("Please Select the Buyer", MsgBoxStyle.Critical, Me.Text)
            txtBuyer.Focus() : ShowError(txtBuyer, "Please Enter the Buyer")
            Exit Function
        End If
        If Val(txtSeason.Tag) = 0 Then
            MsgBox("Please Select the Season", MsgBoxStyle.Critical, Me.Text)
            txtSeason.Focus() : ShowError(txtSeason, "Please Select the Season")
            Exit Function
        End If
        If Val(TxtGarment.Tag) = 0 Then
            MsgBox("Please Select the Garment", MsgBoxStyle.Critical, Me.Text)
            TxtGarment.Focus() : ShowError(TxtGarment, "Please Select the Garment")
            Exit Function
        End If

        ' Division is taken from the combo's SelectedValue, not a Tag. Unlike the other checks, it
        ' marks nothing with ShowError.
        If Val(ComboBoxDivision.SelectedValue) = 0 Then
            MsgBox("Please Select the Division", MsgBoxStyle.Critical, Me.Text)
            ComboBoxDivision.Focus()
            Exit Function
        End If
        If Len(txtstyle.Text) = 0 Then
            MsgBox("Please Enter the Style", MsgBoxStyle.Critical, Me.Text)
            txtstyle.Focus() : ShowError(txtstyle, "Please Enter the Style")
            Exit Function
        End If

        ' A cost number is required only when pre-costing is on (strcost = "Y").
        If strcost = "Y" Then
            If Val(txtCostNo.Tag) = 0 Then
                MsgBox("Please Select the Cost.No", MsgBoxStyle.Critical, Me.Text)
                txtCostNo.Focus() : ShowError(txtCostNo, "Please Select the Cost.No")
                Exit Function
            End If
        End If


        ' A missing photo can be accepted: answering Yes lets validation go on without an image.
        If Val(pbxPhoto.Tag) = 0 Then
            If MsgBox("Image not Available or not Updated Properly,Without Image Do you want Proceed", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                MsgBox("Please Select the Image,and Update", MsgBoxStyle.Critical, Me.Text)
                pbxPhoto.Focus() : ShowError(pbxPhoto, "Please Select the Image or Update")
                Exit Function
            End If
        End If
        If CDate(DtIPODate.Value) > Today Then MsgBox("Please Don't Enter the Future Date ", MsgBoxStyle.Critical, Me.Text) : DtIPODate.Focus() : ShowError(DtIPODate, "Please Don't Enter the Future Date ") : Exit Function
        If CDate(DtPckDate.Value) > Today Then MsgBox("Please Don't Enter the Future Date ", MsgBoxStyle.Critical, Me.Text) : DtPckDate.Focus() : ShowError(DtPckDate, "Please Don't Enter the Future Date ") : Exit Function
        ' The package date may equal the IPO date but may not fall after it.
        If DtPckDate.Value > DtIPODate.Value Then MsgBox("Package Date should not be greater than IPO Date", MsgBoxStyle.Critical, Me.Text) : DtPckDate.Focus() : ShowError(DtPckDate, "Package Date should not be greater than IPO Date") : Exit Function
        ' This total must also equal the sum of the grid quantities, which GridValidation checks
        ' at the end.
        If Val(txtQty.Text) <= 0 Then
            MsgBox("Please Enter the Total Order Quantity", MsgBoxStyle.Critical, Me.Text)
            txtQty.Focus()
            ShowError(txtQty, "Please Enter the Total Order Quantity")
            Exit Function
        End If

        If Trim(cboFType.Text) = "" Then MsgBox("Please Select the Garment Type", MsgBoxStyle.Critical, Me.Text) : cboFType.Focus() : ShowError(cboFType, "Please Select the Garment Type") : Exit Function
        If Trim(cboOrderType.Text) = "" Then MsgBox("Please Select the Order Type", MsgBoxStyle.Critical, Me.Text) : cboOrderType.Focus() : ShowError(cboOrderType, "Please Select the Order Type") : Exit Function

        '*************16.06.2010
        If Val(txtUser1.Tag) = 0 Then
            MsgBox("Please Select Merchandiser Name", MsgBoxStyle.Information, Me.Text)
            If txtUser1.Enabled = True Then txtUser1.Focus()
            Exit Function
        ElseIf chkAmend.Checked = True And Len(txtAmendReason.Text) = 0 Then
            MsgBox("Please Enter Reason For Amendment", MsgBoxStyle.Information, Me.Text)
            If txtAmendReason.ReadOnly = False Then txtAmendReason.Focus()
            Exit Function
        ElseIf PanCountry.Visible = True Then
            MsgBox("Please Close Country Window", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If

        SaveValidation = True

    End Function

    ''' <summary>
    ''' Checks every fpDetail row that has an order number in column 1, and adds up the column 6
    ''' quantities. For an existing order, it also asks the user before saving order numbers that
    ''' already belong to another IPO. Returns False on the first failure. Returns True when all
    ''' checks pass, or the answer from the duplicate prompt.
    ''' </summary>
    Private Function GridValidation() As Boolean

        Dim Blnval As Boolean = False
        Dim IntRow As Integer
        Dim DtIpoDate As Date
        Dim intQty As Integer = 0
        Dim strvar As String
        ' The list starts with an empty entry so the IN list is never empty. Every row, blank or
        ' not, adds its quoted order number at the bottom of the loop. Rows "A1" and blank give
        ' "('', 'A1' , '' ", and the closing bracket is added later.
        strvar = "(''"
        With fpDetail

            For IntRow = 1 To .MaxRows
                .Row = IntRow : .Col = 1
                If Len(Trim(.Text)) <> 0 Then
                    Blnval = True
                    '************* 28-11-2012
                    .Col = 2
                    If IsDate(.Text) = False Then
                        MsgBox("Please Enter the Order Date", MsgBoxStyle.Critical, Me.Text) : .SetActiveCell(2, IntRow) : Exit Function
                    Else
                        ' This row's order date, kept for the ship date comparison below.
                        DtIpoDate = Trim(.Text)
                    End If
                    .Col = 6
                    If Val(.Text) = 0 Then
                        MsgBox("Please Enter the Quantity", MsgBoxStyle.Critical, Me.Text) : .SetActiveCell(6, IntRow) : Exit Function
                    Else
                        ' The quantities are added up for the total check after the loop.
                        intQty = intQty + Val(.Text)
                    End If
                    .Col = 7
                    If Trim(.Text) = "" Then
                        MsgBox("Please Select the Unit", MsgBoxStyle.Critical, Me.Text) : .SetActiveCell(7, IntRow) : Exit Function
                    End If
                    .Col = 8
                    If Val(.Text) = 0 Then
                        MsgBox("Please Enter the Rate", MsgBoxStyle.Critical, Me.Text) : .SetActiveCell(8, IntRow) : Exit Function
                    End If
                    .Col = 9
                    If Val(.Text) = 0 Then
                        MsgBox("Please Enter the Exchange Rate", MsgBoxStyle.Critical, Me.Text) : .SetActiveCell(9, IntRow) : .Focus() : Exit Function
                    End If

                    .Col = COLCURR
                    If Trim(.Text) = "" Then
                        MsgBox("Please Enter the Currency", MsgBoxStyle.Critical, Me.Text) : .SetActiveCell(COLCURR, IntRow) : Exit Function
                    End If

                    .Col = COLCOUNTRY 'COL.No.11 for Countries
                    ' The country is judged by the cell's CellTag, which holds the id, not by its
                    ' text.
                    If Val(.CellTag) = 0 Then
                        MsgBox("Please Select the Country", MsgBoxStyle.Critical, Me.Text) : .SetActiveCell(COLCOUNTRY, IntRow) : Exit Function
                    End If

                    .Col = COLSHIPMODE 'COL.No.13 for Ship Mode
                    If Trim(.Text) = "" Then
                        MsgBox("Please Select the Ship Mode", MsgBoxStyle.Critical, Me.Text) : .SetActiveCell(COLSHIPMODE, IntRow) : Exit Function
                    End If

                    .Col = COLSHIPDATE
                    If IsDate(.Text) = False Then
                        MsgBox("Please Enter the Ship Date", MsgBoxStyle.Critical, Me.Text) : .SetActiveCell(COLSHIPDATE, IntRow) : Exit Function
                    End If
                    ' Only a ship date earlier than the order date is rejected. A ship date on the
                    ' order date itself passes.
                    If CDate(.Text) < DtIpoDate Then
                        MsgBox("Ship Date must be greater than Order Date", MsgBoxStyle.Critical, Me.Text) : .SetActiveCell(COLSHIPDATE, IntRow) : Exit Function
                    End If
                Else
                    .Row = IntRow : .Col = 1
                    If Trim(.Text) <> "" Then MsgBox("Please Enter the Order No", MsgBoxStyle.Critical, Me.Text) : .SetActiveCell(1, IntRow) : Exit Function
                End If

                .Row = IntRow : .Col = 1
                ' Single quotes are doubled so a value such as O'B goes into the SQL as 'O''B'.
                strvar = strvar + ", '" & Replace(Trim(.Text), "'", "''") & "' "
            Next
            ' At least one row must carry an order number.
            If Blnval = False Then MsgBox("Minimum One Order Details To Save", MsgBoxStyle.Critical, Me.Text) : .SetActiveCell(1, 1) : Exit Function
            If intQty <> Val(txtQty.Text) Then
                MsgBox("Please Check For the Total Qty", MsgBoxStyle.Critical, Me.Text)
                If txtQty.Enabled = True Then txtQty.Focus()
                Exit Function
            End If
            ' New orders skip the duplicate search. Edit and Delete set OpType to something other
            ' than "New" and so run it.
            If Not OpType.ToUpper() = "NEW" Then

                strvar = strvar & ")"

                If Not OpType.ToUpper() = "NEW" Then
                    ' This order's own IPO number is excluded, so its saved detail rows are not
                    ' counted as duplicates.
                    strvar = strvar & " And Ipono <> " & Val(txtIPONo.Text)
                End If

                Dim ds As New DataSet, strQuery As String, ST As New Target.WovenServ.WovenService
                ' The service runs the query and returns XML. GetDataSet turns it into a DataSet
                ' with one row per other IPO that uses any of these order numbers.
                strQuery = ST.ExecuteQuery("Select count(*),Ipono  From tblorderdtl where  orderno in " & strvar & " Group By Ipono ").OuterXml
                ds = GetDataSet(strQuery, "")
                If ds IsNot Nothing Then
                    If ds.Tables.Count > 0 Then
                        If ds.Tables(0).Rows(0).Item(0) > 0 Then
                            ' Only the first matching IPO is shown. The user's Yes or No becomes
                            ' the result directly.
                            If MsgBox("Order No Already Exists With IPONO: " & ds.Tables(0).Rows(0).Item(1).ToString & ", Do You Want Proceed this Order, Please change Assortment Details if Qty or Rate is changed.", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then Return True Else Return False
                        End If
                    End If
                End If
            End If
        End With

        Return True

    End Function

    ''' <summary>
    ''' Dispatches on the clicked button's Tag string. OpType set here is what GridValidation reads
    ''' later.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick

        Select Case e.Button.Tag

            Case "Add"
                IntBufferDays = 10
                txtCompany.Text = Trim(gblCompDet.Company)
                txtCompany.Tag = Val(gblCompDet.CompanyId)
                ' "New" makes GridValidation skip the duplicate order number search.
                OpType = "New"
                Call Ena_Head(True)
                Call Ena_Det(True)

                txtRepeatIPONO.Enabled = True
                chkAmend.Checked = False
                chkAmend.Enabled = False
                txtIPONo.Enabled = False
                cboSampType.Enabled = False
                ToolbarWhenAdd(Me.tbrGeneral)
                txtBuyer.Focus()
                DtIPODate.Enabled = False
                ChkAuto.Checked = True
                ' Runs after Ena_Det, so the rate column follows strcost for every row.
                GridLock_Column_Against_Costing()

            Case "Edit"

                ' With "Edit", GridValidation looks for the same order numbers under other IPO
                ' numbers.
                OpType = "Edit"

                Call Ena_Head(True)
                Call Ena_Det(True)

                cboFType.Enabled = True

                ToolbarWhenAdd(Me.tbrGeneral)
                txtRepeatIPONO.Enabled = False
                txtstyle.Enabled = True
                DtIPODate.Enabled = False
                GridLock_Column_Against_Costing()
            Case "Delete"
                OpType = "Delete"
                Call Delete()

            Case "Exit" : Me.Close()
            Case "Save" : Call Save()

            ' The single-line If covers only Exit Sub. On Yes, the next lines run and reset the
            ' form through Init.
            Case "Mode" : If MsgBox("Do You want to ignore Changes(Y/N)?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                DtPckDate.Enabled = False
                Call Init()
            Case "Print" : Call Print()
        End Select

    End Sub

    ''' <summary>
    ''' Matches each grid row to its destination rows in DestDt, joining the grid row number to
    ''' OrderSLNo. With several destinations, their nQty must add up to the row's column 6 quantity.
    ''' With exactly one, that destination takes the row quantity. Returns True only when every row
    ''' passes. Any exception is shown and returns False.
    ''' </summary>
    Private Function CountryValidate() As Boolean
        Try
            CountryValidate = False
            Dim IntRow As Integer
            Dim blnRowData As Boolean
            Dim intDestIndx As Integer
            Dim intQty As Long
            Dim intLngQty As Long
            Dim DblQty As Double
            Dim dblDestQty As Double
            Dim IntRow1 As Integer
            With fpDetail
                For IntRow = 1 To .MaxRows

                    .Row = IntRow : .Col = 1
                    ' The counters are reset for each row, so a row with a blank order number
                    ' falls through both branches below.
                    blnRowData = False : dblDestQty = 0 : DblQty = 0
                    If Len(.Text) <> 0 Then
                        .Row = IntRow : .Col = 6
                        intQty = Val(.Text)
                        intLngQty = 0 : blnRowData = False : dblDestQty = 0 : DblQty = 0
                        For IntRow1 = 0 To DestDt.Rows.Count - 1
                            If Not IntRow = Val(DestDt.Rows(IntRow1)("OrderSLNo")) Then Continue For
                            intLngQty = intLngQty + Val(DestDt.Rows(IntRow1)("nQty"))
                            blnRowData = True
                            ' dblDestQty counts the matching destinations. DblQty keeps the DestDt
                            ' index of the last match, which the single-destination branch writes
                            ' to.
                            dblDestQty += 1
                            DblQty = IntRow1
                        Next IntRow1
                    End If

                    If blnRowData = True And dblDestQty > 1 Then ' multi Country assorted red
                        ' Example: a row quantity of 500 against destinations of 300 and 150
                        ' (total 450) is rejected.
                        If Not intQty = intLngQty Then
                            MsgBox("Please Enter the Valid Qty", MsgBoxStyle.Critical, Me.Text)
                            Me.fpDetail.SetActiveCell(COLDESTINATION, IntRow)
                            .Row = IntRow : .Col = COLDESTINATION : .Focus()
                            ' Key code 113 is F2. Sending it to the grid's key handler opens
                            ' destination editing on the active cell.
                            fpDetail_KeyDownEvent(Me, New AxFPSpreadADO._DSpreadEvents_KeyDownEvent(113, 1))
                            Exit Function
                        End If
                    ElseIf blnRowData = True And dblDestQty = 1 Then ' only for one Assorted Country
                        ' Example: a row quantity of 500 with one destination of 300 sets that
                        ' destination to 500.
                        DestDt.Rows(DblQty)("nQty") = Val(intQty)
                    End If

                Next
            End With
            CountryValidate = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, Me.Text)
        End Try

    End Function

    ''' <summary>
    ''' Appends one row describing this order to the caller's HeadDt. HeadDt must already have the
    ''' columns UserName, Type, TranDesc and Remarks. The return value is always Nothing.
    ''' </summary>
    Public Function LoadHeadervaluesForInsert(ByRef HeadDt As DataTable)
        Dim dr As DataRow
        dr = HeadDt.NewRow
        dr("UserName") = gblUserDet.strUserName
        dr("Type") = "Buyer Order" : dr("TranDesc") = "IPO No:" & txtIPONo.Text & " Vendor:" & txtBuyer.Text : dr("Remarks") = "Order No:" & txtOrderNo.Text
        HeadDt.Rows.Add(dr)
        Return Nothing
    End Function

    Private Sub BuildPictureTable()


    End Sub

    Private Function SavePicture(ByVal IntRow As Integer)

    End Function

End Class
