' Maps function keys to toolbar buttons, runs the company, buyer and IPO lookups, and fills the
' grdAssort grid with color rows and size columns. LoadAssortSize reads an order's size captions
' and colors from the web service into the form-level DS and StrSizeCap. It fills StrSizeCap
' before calling AlignGrid_Edit, AddRows and Calc_TotColors, in that order, and only then writes
' color rows. Selected lookup ids are kept in each text box's Tag and tested with Val, so an empty
' Tag counts as no selection. Btn_AddSize_Click rebuilds the size columns from a comma-separated
' size set picked in CmbSizes, which Load_Sizes fills.
Imports System.Data
Imports System.Xml
Partial Public Class frmAssortmentCry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keys map to toolbar button indexes that are not in key order: F1→0, F3→1, F6→2, F9→4, F5→5,
    ''' F8→7, F2→8. A click is raised only while that button is visible, so hiding a button also
    ''' turns off its shortcut.
    ''' </summary>
    Private Sub frmAssortment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            Dim BtnArgs As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible Then Call tbrGeneral_ButtonClick(sender, BtnArgs)
        End If
        If e.KeyCode = Keys.F3 Then
            Dim BtnArgs As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible Then Call tbrGeneral_ButtonClick(sender, BtnArgs)
        End If
        If e.KeyCode = Keys.F5 Then
            Dim BtnArgs As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible Then Call tbrGeneral_ButtonClick(sender, BtnArgs)
        End If
        If e.KeyCode = Keys.F6 Then
            Dim BtnArgs As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible Then Call tbrGeneral_ButtonClick(sender, BtnArgs)
        End If

        If e.KeyCode = Keys.F8 Then
            Dim BtnArgs As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible Then Call tbrGeneral_ButtonClick(sender, BtnArgs)
        End If
        If e.KeyCode = Keys.F9 Then
            Dim BtnArgs As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible Then Call tbrGeneral_ButtonClick(sender, BtnArgs)
        End If

        If e.KeyCode = Keys.F2 Then
            Dim BtnArgs As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible Then Call tbrGeneral_ButtonClick(sender, BtnArgs)
        End If

        ' Enter is turned into Tab so that pressing Enter moves focus to the next control.
        If e.KeyCode = Keys.Enter Then
            Call SendKeys.Send("{tab}")

        End If
    End Sub
    ''' <summary>
    ''' Bolds the work-order, fabric and trim labels when dblWoQty is above zero or a spec flag
    ''' equals "Y". BlnWO and BlnSpec are only ever set to True here and are never cleared, so they
    ''' stay set until other code resets them.
    ''' </summary>
    Private Sub LockStatus()
        Dim BlnStatus As Boolean
        Dim lngColor As Integer
        lngColor = RGB(224, 224, 224)
        ' For example, a dblWoQty of 0 leaves lblWo regular and leaves BlnWO as it was.
        If dblWoQty > 0 Then

            lblWo.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            BlnStatus = True
            BlnWO = True
        Else
            lblWo.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        End If
        If StrFabSpec = "Y" Then
            lblFab.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            BlnStatus = True
            BlnSpec = True
        Else
            lblFab.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        End If

        If StrTrimSpec = "Y" Then
            BlnStatus = True
            lblTrim.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            BlnSpec = True
        Else
            lblTrim.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        End If
    End Sub

    Private Sub LockColorSize()


    End Sub


    ''' <summary>
    ''' Clicking the label works as a toggle. If a buyer id is already held in Tag, the click clears
    ''' the selection; otherwise it opens the lookup by faking an F2 key press on txtBuyer.
    ''' </summary>
    Private Sub lblBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        If Val(txtBuyer.Tag) <> 0 Then
            txtBuyer.Text = ""
            txtBuyer.Tag = ""
            Exit Sub
        End If
        Dim KeyAscii As New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F2)
        Call txtBuyer_KeyDown(sender, KeyAscii)

    End Sub

    Private Sub lblBuyer_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBuyer.DoubleClick
    End Sub

    ''' <summary>
    ''' Unlike the buyer and company labels, this label never clears a selection and always forwards
    ''' F2 to the IPO lookup.
    ''' </summary>
    Private Sub lblIpoNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblIpoNo.Click
        Dim KeyCode As New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F2)
        Call txtIpoNo_KeyDown(sender, KeyCode)
    End Sub

    ''' <summary>
    ''' Uses the same toggle as the buyer label: a nonzero Tag is cleared, otherwise the company
    ''' search opens.
    ''' </summary>
    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        If Val(txtCompany.Tag) <> 0 Then
            txtCompany.Text = ""
            txtCompany.Tag = ""
            Exit Sub
        End If
        Call CompanyHelp()
    End Sub

    ''' <summary>
    ''' The trimmed text is the search term. When the search returns Ret True, the name goes to Text
    ''' and the numeric id to Tag, and focus moves to the buyer box if it is enabled. When Ret is
    ''' False, both fields are left unchanged.
    ''' </summary>
    Private Sub CompanyHelp()
        Dim gh As New clsGblSearch
        Dim pT As New clsGblSearch.CompanyType
        pT = gh.CompanyHelp(Trim(txtCompany.Text))
        If pT.Ret = True Then
            txtCompany.Text = Trim(pT.Company)
            txtCompany.Tag = Val(pT.CompanyId)
            If txtBuyer.Enabled Then txtBuyer.Focus()
        End If
    End Sub

    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Call CompanyHelp()
        End If
    End Sub

    ''' <summary>
    ''' Emptying the box from the keyboard also drops the stored id, so a stale company id is not
    ''' kept once the text is gone.
    ''' </summary>
    Private Sub txtCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        If Len(Trim(txtCompany.Text)) = 0 Then
            txtCompany.Tag = ""
        End If
    End Sub

    Private Sub txtCompany_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompany.TextChanged

    End Sub

    ''' <summary>
    ''' Tints the box while it has focus; LostFocus restores white.
    ''' </summary>
    Private Sub txtCompany_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompany.GotFocus
        Dim lngColor As Integer
        lngColor = RGB(247, 254, 214)
        txtCompany.BackColor = ColorTranslator.FromOle(lngColor)
    End Sub

    Private Sub txtCompany_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompany.LostFocus
        txtCompany.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub txtStyle_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStyle.TextChanged

    End Sub


    ''' <summary>
    ''' Fetches the order's "Size" XML from the service and converts it into DS. Table 0 holds size
    ''' captions and table 1 holds colors. With no size rows it shows a message and stops; if OpType
    ''' is not "New" it stops silently after that check.
    ''' </summary>
    Public Sub LoadAssortSize(ByVal lngOrderId As Long)
        Dim StrSql As String
        Dim SerRpt As New WovenServ.WovenService
        Dim Node As XmlNode
        Dim Doc As New XmlDocument
        Dim row As DataRow
        Dim I As Integer, j As Integer
        Doc.LoadXml(SerRpt.AssortRet(lngOrderId, "Size").OuterXml)
        DS = New DataSet()

        DT = New DataTable("Test")
        DS = cnvtToDs(Doc)
        If DS.Tables.Count <> 0 Then

            If DS.Tables(0).Rows.Count = 0 Then
                MsgBox("Records not Found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            If OpType <> "New" Then Exit Sub
            LockStatus()
            ' StrSizeCap is 1-based: ReDim to Count gives indices 0..Count and leaves slot 0
            ' unused. For example, three sizes fill StrSizeCap(1) through StrSizeCap(3).
            ReDim StrSizeCap(DS.Tables(0).Rows.Count)
            For I = 0 To DS.Tables(0).Rows.Count - 1
                row = DS.Tables(0).Rows(I)
                StrSizeCap(I + 1) = row.Item("ASize")
                row = Nothing
            Next
            AlignGrid_Edit()
            AddRows()
            Call Calc_TotColors()

            With DS
                ' Color rows are written only when the service returned exactly two tables.
                If .Tables.Count = 2 Then

                    ' Each color becomes one grid row: column 2 gets "S", column 1 the color name
                    ' with ColorId in CellTag, and column 0 a bold "Solid". Column 4 gets the
                    ' style Tag to two decimals, so a Tag of 12.5 shows as "12.50".
                    grdAssort.MaxRows = .Tables(1).Rows.Count
                    For I = 0 To .Tables(1).Rows.Count - 1
                        row = DS.Tables(1).Rows(I)
                        grdAssort.Row = I + 1
                        grdAssort.Col = 2 'StyleId-Color
                        grdAssort.Text = "S"
                        grdAssort.Col = 1 'StyleId-Color
                        grdAssort.Text = Trim(row.Item("Color"))
                        grdAssort.CellTag = CStr(Val(row.Item("ColorId")))
                        grdAssort.Col = 0
                        grdAssort.Row = I + 1
                        grdAssort.Text = "Solid"
                        grdAssort.FontBold = True
                        grdAssort.Row = I + 1
                        grdAssort.Col = 4
                        grdAssort.Text = Format(Val(txtStyle.Tag), "#0.00")
                        grdAssort.Row = I + 1
                        grdAssort.Col = 5
                        grdAssort.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                        ' Every column from 5 to the last is right-aligned and accepts at most 8
                        ' characters.
                        For j = 5 To grdAssort.MaxCols
                            grdAssort.Col = j
                            grdAssort.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                            grdAssort.TypeMaxEditLen = 8
                        Next
                        row = Nothing
                    Next I

                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' The panel toggles, and the query reruns each time it opens, so the figures are current.
    ''' </summary>
    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        If pnlView.Visible = True Then
            pnlView.Visible = False
        Else
            LoadDg()
            pnlView.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' For the order in txtIpoNo.Tag, lists Actual, Already (the summed tblAssortDtlCnry quantity)
    ''' and Avail = Actual - Already; for example, 100 and 40 give 60. The join is in WHERE, so only
    ''' color/size pairs with at least one matching tblAssortDtlCnry row appear. The local DS hides
    ''' the form-level DS.
    ''' </summary>
    Sub LoadDg()
        Dim DS As New DataSet
        Dim strsql As String
        strsql = " select A.Color,A.Asize as Size,A.Qty as Actual,isnull(Sum(C.Qty),0) as Already,A.Qty-isnull(Sum(C.Qty),0) as Avail from tblAssortDtl as A,tblAssortDtlCnry as C where A.Orderid=C.Orderid and A.Color=C.Color  and A.ASize=C.ASize and A.Orderid=" & Val(txtIpoNo.Tag) & " Group by A.Color,A.ASize,A.Qty,C.COlorSlno,C.SizeSLno  Order by C.COlorSlno,C.SizeSLno "
        DS = ExecuateQuery(strsql)
        ' The grid is unbound before the new DataSet is bound to it.
        Me.Dg.DataSource = Nothing
        Dg.DataSource = DS
        Dg.Show()


    End Sub
    ''' <summary>
    ''' Adds one CmbSizes entry per tblSizeMst row, in SizeSlNo order. Items are appended without
    ''' clearing, so a second call duplicates them.
    ''' </summary>
    Private Sub Load_Sizes()
        Dim dsSizes As New DataSet
        Dim StrSqlComboSizes As String
        Dim Serv As New WovenServ.WovenService
        Dim Str As String
        Dim I As Integer
        StrSqlComboSizes = "Select Sizes from tblSizeMst Order by SizeSlNo"
        Str = Serv.ExecuteQuery(StrSqlComboSizes).OuterXml
        dsSizes = GetDataSet(Str, "")
        If dsSizes.Tables.Count = 0 Then Exit Sub
        If dsSizes.Tables(0).Rows.Count = 0 Then Exit Sub
        For I = 0 To dsSizes.Tables(0).Rows.Count - 1
            CmbSizes.Items.Add(Trim(dsSizes.Tables(0).Rows(I).Item(0)))
        Next
    End Sub
    ''' <summary>
    ''' Cuts the grid back to 8 columns, then appends one column per comma-separated size with a
    ''' bold header in row 0, width 8, and right-aligned number cells on every existing row. For
    ''' example, "S,M,L" becomes columns 9–11 and sets txtSizes to 3.
    ''' </summary>
    Private Sub Btn_AddSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_AddSize.Click
        Dim N As Integer
        Dim k As Integer
        Dim I As Integer
        Dim SizeArray() As String
        Dim StrSizes As String
        N = 8
        StrSizes = Trim(CmbSizes.SelectedItem)

        SizeArray = Split(StrSizes, ",")
        grdAssort.MaxCols = 8
        txtSizes.Text = Val(SizeArray.Length)
        For I = 0 To SizeArray.Length - 1
            grdAssort.MaxCols = grdAssort.MaxCols + 1
            N = N + 1
            grdAssort.Row = 0
            grdAssort.Col = N
            grdAssort.Text = SizeArray(I)
            grdAssort.FontBold = True
            grdAssort.set_ColWidth(N, 8)
            For k = 1 To grdAssort.MaxRows
                grdAssort.Col = N
                grdAssort.Row = k
                grdAssort.CellType = FPSpread.CellTypeConstants.CellTypeNumber
                grdAssort.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
            Next

        Next
        grdAssort.Refresh()

    End Sub

End Class
