' Sample-entry form logic that runs lookups, recalculates grid amounts and handles the toolbar.
' Key handlers on text boxes and on the fabric and trim grids open clsGblSearch dialogs; a
' confirmed pick writes the description into Text and its id into Tag or CellTag, and a cancelled
' one leaves the control unchanged. Edits in the quantity, rate or percent columns of either grid
' recompute a gross amount for every flagged row. Toolbar buttons set OpType and enable or disable
' fields before calling the form's save and reset routines. CreateHeaderTable and LoadHeadervalues
' build a one-row audit table from the current user, machine and sample fields.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility

Partial Public Class frmSample
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set only by the toolbar handler, to "New", "Edit" or "Delete"; Save and Mode leave it as it
    ''' was, so a Save after Add still sees "New".
    ''' </summary>
    Dim OpType As String
    ''' <summary>
    ''' Copied into the Reason column by LoadHeadervalues; this file only reads it.
    ''' </summary>
    Dim StrReason As String

    ''' <summary>
    ''' Checking the option reuses the IPO number and date fields as enquiry number and date, and
    ''' locks order number and style. Unchecking unlocks them but leaves those fields visible; the
    ''' Edit and Mode buttons hide them again. The repeat-sample controls are hidden in both
    ''' branches.
    ''' </summary>
    Private Sub OptEnquiry_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptEnquiry.CheckedChanged
        If OptEnquiry.Checked = True Then
            OptEnquiry.ForeColor = System.Drawing.Color.Green
            lblIpoNo.Visible = True
            txtIpoNo.Visible = True
            lblDate.Visible = True
            txtOrderDT.Visible = True
            lblIpoNo.Text = "Enq No."
            lblDate.Text = "Enq Dt."
            txtOrderNo.ReadOnly = True
            txtStyle.ReadOnly = True
            lblRep.Visible = False
            txtRepSampNo.Visible = False
        Else
            OptEnquiry.ForeColor = System.Drawing.Color.Purple
            txtOrderNo.ReadOnly = False
            txtStyle.ReadOnly = False
            lblRep.Visible = False
            txtRepSampNo.Visible = False
        End If
    End Sub
    Private Sub OptGeneral_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptGeneral.CheckedChanged
    End Sub
    Private Sub txtCompany_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        ' Enter and F2 both open the company search, which starts from whatever is typed.
        If KeyCode = System.Windows.Forms.Keys.Enter Or KeyCode = System.Windows.Forms.Keys.F2 Then Supplier()

    End Sub
    ''' <summary>
    ''' Ret is True only on a confirmed pick; the company id is kept as a number in Tag. Focus moves
    ''' to the buyer box only when that box is editable.
    ''' </summary>
    Private Sub Supplier()
        Dim cls As New clsGblSearch
        Dim Oblg As New clsGblSearch.CompanyType
        Oblg = cls.CompanyHelp(Trim(txtCompany.Text))

        With Oblg
            If .Ret = True Then
                txtCompany.Text = Trim(.Company)
                txtCompany.Tag = Val(.CompanyId)
                If txtBuyer.ReadOnly = False Then
                    txtBuyer.Focus()
                End If
            End If
        End With
    End Sub
    Private Sub txtBuyer_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        If KeyCode = System.Windows.Forms.Keys.Enter Or KeyCode = System.Windows.Forms.Keys.F2 Then BuyerHelp()

    End Sub
    ''' <summary>
    ''' Fills the agent box from the same buyer record. Focus then always moves to style, even when
    ''' the enquiry option has made style read-only.
    ''' </summary>
    Private Sub BuyerHelp()
        Dim cls As New clsGblSearch
        Dim OBlg As New clsGblSearch.BuyerType
        OBlg = cls.BuyerHelp(Trim(txtBuyer.Text), True, 0)

        With OBlg
            If .Ret = True Then
                txtBuyer.Text = Trim(.Buyer)
                txtBuyer.Tag = Val(.BuyerId)
                txtAgent.Text = Trim(.Agent)
                txtStyle.Focus()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Runs the same buyer search for the importer box but keeps only the name and id, not the
    ''' agent.
    ''' </summary>
    Private Sub ImporterHelp()
        Dim cls As New clsGblSearch
        Dim OBlg As New clsGblSearch.BuyerType
        OBlg = cls.BuyerHelp(Trim(txtImporter.Text), True, 0)

        With OBlg
            If .Ret = True Then
                txtImporter.Text = Trim(.Buyer)
                txtImporter.Tag = Val(.BuyerId)

                txtCountry.Focus()
            End If
        End With
    End Sub
    Private Sub txtCountry_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtCountry.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        If KeyCode = System.Windows.Forms.Keys.Enter Or KeyCode = System.Windows.Forms.Keys.F2 Then Countryhelp()

    End Sub
    ''' <summary>
    ''' Unlike the other lookups, the country id is stored in Tag as trimmed text rather than
    ''' through Val, so Tag holds a string.
    ''' </summary>
    Private Sub Countryhelp()
        Dim cls As New clsGblSearch
        Dim OBlg As New clsGblSearch.CountryType
        OBlg = cls.CountryMaster(Trim(txtCountry.Text), "Country Master", "", 0L)

        With OBlg
            If .Ret = True Then
                txtCountry.Text = Trim(.Country)
                txtCountry.Tag = Trim(.CountryId)

                If txtGarDesc.ReadOnly = False Then
                    txtGarDesc.Focus()
                End If
            End If
        End With
    End Sub
    Private Sub txtGarDesc_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtGarDesc.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        If KeyCode = System.Windows.Forms.Keys.Enter Or KeyCode = System.Windows.Forms.Keys.F2 Then GarmentHelp()

    End Sub
    ''' <summary>
    ''' Takes the same garment search as GarmentMstHelp but writes into the garment text box, then
    ''' moves focus to fabric if it is editable.
    ''' </summary>
    Private Sub GarmentHelp()
        Dim cls As New clsGblSearch
        Dim OBlg As New clsGblSearch.GarmentType
        OBlg = cls.GarmentMaster(Trim(txtGarDesc.Text), False, "", "")

        With OBlg
            If .Ret = True Then
                txtGarDesc.Text = Trim(.Garment)
                txtGarDesc.Tag = Val(.GarmentId)
                If txtFabric.ReadOnly = False Then
                    txtFabric.Focus()
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Runs on every keystroke in columns 8, 9, 11 or 12. Typing in column 12 also triggers
    ''' CalAmount, which rewrites that cell from the other three.
    ''' </summary>
    Private Sub grdFabDetails_EditChange(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_EditChangeEvent) Handles grdFabDetails.EditChange

        Select Case grdFabDetails.ActiveCol
            Case 8, 9, 11, 12

                CalAmount()
        End Select
    End Sub

    ''' <summary>
    ''' Recomputes every row, not only the active one, but only rows whose column 1 holds 1; other
    ''' rows keep their old amount. It leaves Row and Col on the last cell it visited, so callers
    ''' must set them again before reading a cell.
    ''' </summary>
    Private Sub CalAmount()
        Dim CurQty, CurRate, Per, GrsAmt As Double

        Dim i As Integer

        CurQty = 0
        CurRate = 0
        Per = 0
        GrsAmt = 0

        ' Grid rows are 1-based, hence i + 1; with MaxRows 0 the loop does nothing.
        For i = 0 To grdFabDetails.MaxRows - 1
            With grdFabDetails
                .Row = i + 1
                .Col = 1
                If Val(.Text) = 1 Then
                    .Row = i + 1
                    .Col = 8 '' For Qty
                    CurQty = Val(.Text)
                    .Col = 9
                    CurRate = Val(.Text)
                    .Col = 11
                    Per = Val(.Text)
                    .Col = 12

                    ' Amount is qty × rate plus Per percent of that. Example: qty 10, rate 2.5 and
                    ' Per 4 give 25 + 1 = 26.
                    GrsAmt = CurQty * CurRate + (CurQty * CurRate * (Per / 100))
                    ' The "#0.000" format gives at least one integer digit and three decimals, so
                    ' 26 is written as "26.000" and 0.5 as "0.500".
                    .Text = Format(Val(GrsAmt), "#0.000")
                End If
            End With
        Next

    End Sub

    ''' <summary>
    ''' Same calculation as CalAmount for the trim grid: qty in column 5, rate in 6 and percent in
    ''' 8, with the amount written to 9 for rows flagged 1 in column 1.
    ''' </summary>
    Private Sub TrimCalAmount()
        Dim CurQty, CurRate, Per, GrsAmt As Double
        Dim i As Integer

        CurQty = 0
        CurRate = 0
        Per = 0
        GrsAmt = 0

        For i = 0 To grdTrimDetails.MaxRows - 1
            With grdTrimDetails
                .Row = i + 1
                .Col = 1
                If Val(.Text) = 1 Then
                    .Row = i + 1
                    .Col = 5 '' For Qty
                    CurQty = Val(.Text)
                    .Col = 6
                    CurRate = Val(.Text)
                    .Col = 8
                    Per = Val(.Text)
                    .Col = 9

                    GrsAmt = CurQty * CurRate + (CurQty * CurRate * (Per / 100))
                    .Text = Format(Val(GrsAmt), "#0.000")
                End If
            End With
        Next

    End Sub

    Private Sub grdFabDetails_KeyDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdFabDetails.KeyDownEvent
        Dim KeyCode As Short = eventArgs.keyCode
        Dim ShiftKey As System.Windows.Forms.KeyEventArgs

        ' 113 and 13 are the key codes of F2 and Enter.
        If KeyCode = 113 Or KeyCode = 13 Then
            ' Before any lookup, a blank column 16 on the active row is filled with "LS".
            grdFabDetails.Row = grdFabDetails.ActiveRow
            grdFabDetails.Col = 16
            If Len(Trim(grdFabDetails.Text)) = 0 Then
                grdFabDetails.Text = "LS"
            End If
            GetFabricDetails(Val(grdFabDetails.ActiveRow), Val(grdFabDetails.ActiveCol))

            CalAmount()
        End If

        ' Every key is passed on to the form-level handler, not only F2 and Enter. The new args
        ' are built from the key code alone, so they carry no modifier state.
        ShiftKey = New System.Windows.Forms.KeyEventArgs(eventArgs.keyCode)

        Call frmSample_KeyDown(eventSender, ShiftKey)
    End Sub

    ''' <summary>
    ''' Picks a lookup by column: 2 fabric, 6 and 7 colour (7 also runs SetQty), 10 UOM, 13 stylish,
    ''' 17 supplier. Any other column does nothing. Errors are shown in a message box and not
    ''' rethrown, and the function returns Nothing.
    ''' </summary>
    Private Function GetFabricDetails(ByVal Actrow As Integer, ByVal ActCol As Integer) As Object
        Try
            Dim Str As String
            Str = ""
            Dim CurAlt As Integer
            CurAlt = 0
            With grdFabDetails
                .Row = Actrow
                .Col = ActCol

                Select Case ActCol

                    Case 2
                        FabricHelp(Trim(.Text), Actrow, ActCol)
                    Case 6
                        ColorHelp(grdFabDetails, Trim(.Text), Actrow, ActCol)
                    Case 7
                        ColorHelp(grdFabDetails, Trim(.Text), Actrow, ActCol)
                        SetQty()
                    Case 10
                        UOMDZNHelp(grdFabDetails, Trim(.Text), Actrow, ActCol)
                    Case 13
                        StylishHelp(grdFabDetails, Trim(.Text), Actrow, ActCol)
                    Case 17
                        SupplierMstHelp(grdFabDetails, Trim(.Text), Actrow, ActCol)
                End Select
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Function

    ''' <summary>
    ''' A pick fills three adjacent cells: fabric name (id in CellTag), composition and GSM. Col is
    ''' then set to the fourth cell before the grid takes focus.
    ''' </summary>
    Private Sub FabricHelp(Optional ByVal StrDefText As String = "", Optional ByVal Actrow As Integer = 1, Optional ByVal ActCol As Integer = 1)
        Dim cls As New clsGblSearch
        Dim OBlg As New clsGblSearch.ItemCodeType
        Dim StrCond As String
        OBlg = New clsGblSearch.ItemCodeType
        StrCond = ""
        OBlg = cls.ItemCodeRet(Trim(StrDefText), StrCond, True, 1, "O")
        With grdFabDetails
            If OBlg.Ret = True Then
                .Row = Actrow
                .Col = ActCol
                .Text = Trim(OBlg.Fabric)
                .CellTag = Val(OBlg.FabId)
                .Col = ActCol + 1
                .Text = Trim(OBlg.Composition)
                .Col = ActCol + 1 + 1
                .Text = Val(OBlg.GSM)
                .Col = (ActCol + 1 + 1 + 1)
                .Focus()
            End If
        End With

    End Sub

    Private Sub ColorHelp(ByVal GridName As AxFPSpread.AxvaSpread, Optional ByVal StrDefText As String = "", Optional ByVal Actrow As Integer = 1, Optional ByVal ActCol As Integer = 1)
        Dim cls As New clsGblSearch
        Dim CurUsed As String
        Dim OBlg As New clsGblSearch.ColorType

        ' Collects the column 1 CellTag of every assortment row into an IN list. The leading 0
        ' keeps the list valid when grdAssort has no rows; tags 5 and 9 give " And ColorId in
        ' (0,5,9)".
        CurUsed = " And ColorId in (0"
        Dim i As Integer
        For i = 1 To grdAssort.MaxRows
            grdAssort.Row = i
            grdAssort.Col = 1
            CurUsed = CurUsed & "," & Val(grdAssort.CellTag)
        Next
        CurUsed = CurUsed & ")"
        ' The assortment restriction is dropped for fabric columns other than 7. It stays for
        ' fabric column 7 and for the trim grid.
        If (GridName.Name = "grdFabDetails" And grdFabDetails.ActiveCol <> 7) Then
            CurUsed = ""
        End If
        ' The restriction goes in as the first argument; the cell's typed text is not passed to
        ' the search.
        OBlg = cls.ColorMaster(CurUsed, "Color Master", "", 0L)

        With OBlg
            If .Ret = True Then
                With GridName
                    .Row = Actrow
                    .Col = ActCol
                    .Text = Trim(OBlg.ColorDesc)
                    .CellTag = Val(OBlg.ColorId)
                End With
            End If
        End With
        OBlg = Nothing
        cls = Nothing
    End Sub
    ''' <summary>
    ''' Grid form of GarmentHelp: writes the garment name and id into the given cell.
    ''' </summary>
    Private Sub GarmentMstHelp(ByVal GridName As AxFPSpread.AxvaSpread, Optional ByVal StrDefText As String = "", Optional ByVal Actrow As Integer = 1, Optional ByVal ActCol As Integer = 1)
        Dim cls As New clsGblSearch
        Dim OBlg As New clsGblSearch.GarmentType
        OBlg = cls.GarmentMaster(Trim(StrDefText), False, "", "")
        With OBlg
            If .Ret = True Then
                With GridName
                    .Row = Actrow
                    .Col = ActCol
                    .Text = Trim(OBlg.Garment)
                    .CellTag = Val(OBlg.GarmentId)
                End With
            End If
        End With

    End Sub
    ''' <summary>
    ''' Writes the chosen stylish description and id into the given cell; a cancelled search leaves
    ''' the cell unchanged.
    ''' </summary>
    Private Sub StylishHelp(ByVal GridName As AxFPSpread.AxvaSpread, Optional ByVal StrDefText As String = "", Optional ByVal Actrow As Integer = 1, Optional ByVal ActCol As Integer = 1)
        Dim cls As New clsGblSearch
        Dim OBlg As New clsGblSearch.StylishType
        OBlg = New clsGblSearch.StylishType
        OBlg = cls.StylishMaster(Trim(StrDefText))

        With GridName
            If OBlg.Ret = True Then
                .Row = Actrow
                .Col = ActCol
                .Text = Trim(OBlg.StylishDesc)
                .CellTag = Val(OBlg.StylishId)
            End If
        End With
        OBlg = Nothing

    End Sub
    Private Sub UOMDZNHelp(ByVal GridName As AxFPSpread.AxvaSpread, Optional ByVal StrDefText As String = "", Optional ByVal Actrow As Integer = 1, Optional ByVal ActCol As Integer = 1)
        Dim cls As New clsGblSearch
        Dim OBlg As New clsGblSearch.UOMType
        OBlg = New clsGblSearch.UOMType
        Try
            ' The typed cell text goes in as the third argument, the search's starting text.
            OBlg = cls.UOMMasterHelp("", "UOM Master", Trim(StrDefText), 1L, "UOM Code")
            With GridName
                If OBlg.Ret = True Then
                    .Row = Actrow
                    .Col = ActCol
                    .Text = Trim(OBlg.UOMCode)
                    .CellTag = Val(OBlg.UOMId)
                End If
            End With
            OBlg = Nothing
            cls = Nothing
        Catch ex As Exception
            ' Unlike the dispatch functions, this shows errors with the Information icon.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub
    Private Sub SupplierMstHelp(ByVal GridName As AxFPSpread.AxvaSpread, Optional ByVal StrDefText As String = "", Optional ByVal Actrow As Integer = 1, Optional ByVal ActCol As Integer = 1)
        Dim CurCond As String
        Dim cls As New clsGblSearch
        Dim OBlg As New clsGblSearch.GenMasterType
        ' A fixed condition on AccType and type narrows the supplier list.
        CurCond = " And AccType in ('F') and type='local' "
        OBlg = cls.GeneralMaster(CurCond, "Supplier Help", Trim(StrDefText))

        With GridName
            If OBlg.Ret = True Then
                .Row = Actrow
                .Col = ActCol
                .Text = Trim(OBlg.AccName)
                .CellTag = Val(OBlg.AccId)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same trigger rule as the fabric grid, for trim quantity (5), rate (6), percent (8) and
    ''' amount (9).
    ''' </summary>
    Private Sub grdTrimDetails_EditChange(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_EditChangeEvent) Handles grdTrimDetails.EditChange
        Select Case grdTrimDetails.ActiveCol
            Case 5, 6, 8, 9

                TrimCalAmount()
        End Select
    End Sub

    Private Sub grdTrimDetails_KeyDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdTrimDetails.KeyDownEvent
        Dim KeyCode As Short = eventArgs.keyCode
        Dim ShiftKey As System.Windows.Forms.KeyEventArgs

        ' F2 or Enter first fills a blank column 12 with "LS", then runs the column's lookup and
        ' recalculates.
        If KeyCode = 113 Or KeyCode = 13 Then
            grdTrimDetails.Row = grdTrimDetails.ActiveRow
            grdTrimDetails.Col = 12
            If Len(Trim(grdTrimDetails.Text)) = 0 Then
                grdTrimDetails.Text = "LS"
            End If
            GetTrimDetails(Val(grdTrimDetails.ActiveRow), Val(grdTrimDetails.ActiveCol))

            TrimCalAmount()
        End If

        ' As in the fabric grid, every key is then passed to the form-level handler with its key
        ' code only.
        ShiftKey = New System.Windows.Forms.KeyEventArgs(eventArgs.keyCode)

        Call frmSample_KeyDown(eventSender, ShiftKey)
    End Sub

    ''' <summary>
    ''' Trim column map: 2 trim item, 3 colour (then SetQty), 7 UOM, 10 stylish, 13 supplier. Any
    ''' other column does nothing.
    ''' </summary>
    Private Function GetTrimDetails(ByVal Actrow As Integer, ByVal ActCol As Integer) As Object
        Try
            Dim Str As String
            Str = ""
            Dim CurAlt As Integer
            CurAlt = 0
            With grdTrimDetails
                .Row = Actrow
                .Col = ActCol

                Select Case ActCol

                    Case 2
                        TrimsHelp(Trim(.Text), Actrow, ActCol)
                    Case 3
                        ColorHelp(grdTrimDetails, Trim(.Text), Actrow, ActCol)
                        SetQty()
                    Case 7
                        UOMDZNHelp(grdTrimDetails, Trim(.Text), Actrow, ActCol)
                    Case 10
                        StylishHelp(grdTrimDetails, Trim(.Text), Actrow, ActCol)
                    Case 13
                        SupplierMstHelp(grdTrimDetails, Trim(.Text), Actrow, ActCol)
                End Select
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Function
    ''' <summary>
    ''' Writes the trim description into the cell and the trim id into CellTag.
    ''' </summary>
    Private Sub TrimsHelp(ByVal strDefltxt As String, ByVal ActRow As Integer, ByVal ActCol As Integer)
        Dim strItem As String
        Dim cls As New clsGblSearch
        Dim oblg As New clsGblSearch.TrimCodeType
        oblg = cls.TrimITemCodee(Trim(strDefltxt), strItem, 1, True, "M")
        With Me.grdTrimDetails
            If oblg.Ret = True Then
                .Row = ActRow
                .Col = ActCol

                .Text = Trim(oblg.TrimDesc)
                .CellTag = Val(oblg.TrimID)
            End If
        End With
    End Sub
    ''' <summary>
    ''' The eight string column names must match those LoadHeadervalues writes; DataRow.Item throws
    ''' ArgumentException for a name the table lacks.
    ''' </summary>
    Public Function CreateHeaderTable() As Data.DataTable
        Dim temp As Data.DataTable

        temp = New Data.DataTable("tbldellog")
        With temp
            .Columns.Add("UserName", Type.GetType("System.String"))
            .Columns.Add("FormName", Type.GetType("System.String"))
            .Columns.Add("TranDesc", Type.GetType("System.String"))
            .Columns.Add("Machine", Type.GetType("System.String"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
            .Columns.Add("ReadFlag", Type.GetType("System.String"))
            .Columns.Add("ReadUser", Type.GetType("System.String"))
            .Columns.Add("Reason", Type.GetType("System.String"))
        End With

        CreateHeaderTable = temp
    End Function
    ''' <summary>
    ''' Appends one row on each call, so calling it twice on the same table adds two rows. ReadFlag
    ''' starts as "N" and ReadUser as empty.
    ''' </summary>
    Public Function LoadHeadervalues(ByRef HeadDt As Data.DataTable)

        Dim NewRow As Data.DataRow
        NewRow = HeadDt.NewRow

        NewRow.Item("UserName") = gblUserDet.strUserName
        NewRow.Item("FormName") = "Sample"
        NewRow.Item("TranDesc") = "Samp No:" & Me.txtSampNo.Text & " Buyer:" & Me.txtBuyer.Text
        NewRow.Item("Machine") = System.Environment.MachineName
        NewRow.Item("Remarks") = "Samp Dt:" & Me.txtSampDt.Text & " SampleType:" & Me.cboSampleType.Text
        NewRow.Item("ReadFlag") = "N"
        NewRow.Item("ReadUser") = ""
        NewRow.Item("Reason") = Me.StrReason

        HeadDt.Rows.Add(NewRow)

    End Function
    Private Sub tbrGeneral_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Dim Button As System.Windows.Forms.ToolBarButton = eventArgs.Button
        ' Tag is an Object compared as a string under Option Strict Off; a button whose tag
        ' matches no case does nothing.
        Select Case Button.Tag
            Case "Add"
                OpType = "New"
                Ena_Head(False)
                Ena_Det(True)
                grpType.Enabled = True
                ' The sample number stays editable only when the repeat box is checked.
                If ChkRepeat.Checked = False Then
                    txtSampNo.ReadOnly = True
                    txtSampNo.Enabled = False
                End If

                If txtRepSampNo.ReadOnly = False Then
                    txtRepSampNo.Focus()
                End If
                ' New samples are forced to woven with the knitted choice disabled.
                OptKnitted.Checked = False
                OptKnitted.Enabled = False
                KnittedFrame.Enabled = False
                OptWoven.Checked = True
                If txtFabType.Enabled = True Then
                    txtFabType.Focus()
                End If
                txtSampDt.Enabled = True
                lblUser.Text = Trim(gblUserName)
                lblUser.Tag = Val(gblUserId)
                ToolbarWhenAdd(Me.tbrGeneral)
                ' This Focus call runs last and wins, so the earlier focus calls only matter if
                ' the buyer box cannot take focus.
                txtBuyer.Focus()

            Case "Edit"
                OpType = "Edit"
                Ena_Head(True)
                Ena_Det(True)
                ' Editing keeps the type group locked and reverses the enquiry option's lock on
                ' order number and style. It also hides the IPO/enquiry fields the option may have
                ' shown.
                grpType.Enabled = False
                txtIpoNo.Enabled = False
                txtOrderNo.ReadOnly = False
                txtStyle.ReadOnly = False
                OptKnitted.Enabled = False
                txtSampNo.Enabled = False
                txtSampDt.Enabled = False
                ToolbarWhenAdd(Me.tbrGeneral)
                lblIpoNo.Visible = False
                txtIpoNo.Visible = False
                lblDate.Visible = False
                txtOrderDT.Visible = False

            Case "Delete"
                OpType = "Delete"
                ' Only after confirmation does Delete save and then reset the form through Init;
                ' Save by contrast leaves the form as it is.
                If MsgBox("Do U Want Delete? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Exit Sub
                End If
                SampleSAve()
                Init()
            Case "Exit" : Me.Close()

            Case "Save"
                SampleSAve()

            Case "Mode"
                ' Mode discards unsaved input after confirmation, then hides the IPO/enquiry
                ' fields that Init does not hide here.
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Exit Sub
                End If
                Init()

                lblIpoNo.Visible = False
                txtIpoNo.Visible = False
                lblDate.Visible = False
                txtOrderDT.Visible = False
        End Select
    End Sub
    Private Sub grdFabDetails_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_KeyPressEvent) Handles grdFabDetails.KeyPressEvent
    End Sub
    Private Sub grdTrimDetails_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_KeyPressEvent) Handles grdTrimDetails.KeyPressEvent
    End Sub
    Private Sub txtCompany_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        ' Emptying the box clears the stored id so a stale company id is not kept.
        If Len(txtCompany.Text) = 0 Then
            txtCompany.Tag = ""
        End If
    End Sub
    Private Sub txtBuyer_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtBuyer.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Enter also raises KeyDown first, which runs the buyer search before this moves focus to
        ' the sample date.
        If KeyAscii = 13 Then
            txtSampDt.Focus()
        End If
    End Sub
    Private Sub txtCountry_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtCountry.KeyPress
        ' KeyPress fires before the typed character is added, so the id is cleared when the box is
        ' empty at the moment a key is pressed.
        If Len(txtCountry.Text) = 0 Then
            txtCountry.Tag = ""
        End If
    End Sub
    Private Sub txtGarDesc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtGarDesc.KeyPress
        If Len(txtGarDesc.Text) = 0 Then
            txtGarDesc.Tag = ""
        End If
    End Sub
    ''' <summary>
    ''' For the same columns that have lookups in GetFabricDetails, a cell emptied by typing gets
    ''' CellTag 0, so a stale id does not outlive its text.
    ''' </summary>
    Private Sub grdFabDetails_KeyUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_KeyUpEvent) Handles grdFabDetails.KeyUpEvent
        With Me.grdFabDetails
            .Row = .ActiveRow
            Select Case .ActiveCol
                Case 2
                    .Row = .ActiveRow
                    .Col = 2
                    If Trim(.Text) = "" Then
                        .CellTag = 0
                    End If

                Case 6
                    .Row = .ActiveRow
                    .Col = .ActiveCol
                    If Trim(.Text) = "" Then
                        .CellTag = 0
                    End If

                Case 7
                    .Row = .ActiveRow
                    .Col = .ActiveCol
                    If Trim(.Text) = "" Then
                        .CellTag = 0
                    End If

                Case 10
                    .Row = .ActiveRow
                    .Col = .ActiveCol
                    If Trim(.Text) = "" Then
                        .CellTag = 0
                    End If

                Case 13
                    .Row = .ActiveRow
                    .Col = .ActiveCol
                    If Trim(.Text) = "" Then
                        .CellTag = 0
                    End If
                Case 17
                    .Row = .ActiveRow
                    .Col = .ActiveCol
                    If Trim(.Text) = "" Then
                        .CellTag = 0
                    End If
            End Select
        End With

    End Sub

End Class
