Imports VB = Microsoft.VisualBasic
Imports WovenClass
Imports Target.WovenServ
Imports IsstNumberintoWords
Partial Public Class frmFabSpec
    Inherits System.Windows.Forms.Form

    Private Sub txtWeave_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWeave.LostFocus
        txtWeave.BackColor = Color.White
        DisposeError()
    End Sub

    Private Sub lblCount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCount.Click
        CntcnsHelp()
    End Sub

    Private Sub txtCounts_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCounts.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            CntcnsHelp()
            Exit Sub
        End If
    End Sub

    Private Sub txtCounts_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCounts.KeyUp
        If Len(txtCounts.Text) = 0 Then
            txtCounts.Tag = ""
        End If
    End Sub

    Private Sub txtCounts_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCounts.GotFocus
        txtCounts.BackColor = ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtCounts_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCounts.LostFocus
        txtCounts.BackColor = Color.White
        DisposeError()
    End Sub
    Private Sub CntcnsHelp()
        Dim GblSearchObj As New clsGblSearch
        Dim RetObj As New clsGblSearch.CountType
        RetObj = GblSearchObj.CountMaster(Trim(txtCounts.Text), True)
        If RetObj.Ret = True Then
            txtCounts.Text = Trim(RetObj.CntCns)
            txtCounts.Tag = Val(RetObj.CountId)
            If txtWidth.ReadOnly = False Then txtReference.Focus()
        End If
    End Sub

    Private Sub txtWidth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWidth.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            txtDesign.Focus()
            Exit Sub
        End If
    End Sub
    Private Sub txtWidth_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWidth.LostFocus
        DisposeError()
    End Sub

    Private Sub Label23_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label23.Click
        colorHelp()
    End Sub

    Private Sub txtDesign_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDesign.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            colorHelp()
            Exit Sub
        End If
    End Sub
    Private Sub txtDesign_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDesign.LostFocus
        DisposeError()
    End Sub

    Private Sub colorHelp()
        If OpType = "New" Or OpType = "Edit" Then
            Dim GblSearchObj As New clsGblSearch
            Dim RetObj As New clsGblSearch.ColPattype
            RetObj = GblSearchObj.ColPATHelp(Trim(txtDesign.Text), "F")
            If RetObj.Ret = True Then
                txtDesign.Text = RetObj.Col
            End If
        End If
    End Sub
    Private Sub RefHelp()
        If OpType = "New" Or OpType = "Edit" Then
            Dim GblSearchObj As New clsGblSearch
            Dim RetObj As New clsGblSearch.RefType
            RetObj = GblSearchObj.RefHelp(Trim(txtReference.Text), "F")
            If RetObj.Ret = True Then
                txtReference.Text = RetObj.Ref
            End If
        End If
    End Sub
    Private Sub txtReference_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtReference.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            RefHelp()
            txtCons.Focus()
            Exit Sub
        End If
    End Sub
    Private Sub lblReference_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblReference.Click
        RefHelp()
    End Sub
    Private Sub txtReference_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReference.LostFocus
        DisposeError()
    End Sub

    Private Sub txtCons_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCons.KeyPress
        Dim GblSearchObj As New clsGblSearch
        e.Handled = GblSearchObj.CheckNumber(txtCons.Text, 3, e)
    End Sub
    Private Sub txtCons_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCons.LostFocus
        DisposeError()
    End Sub

    Private Sub txtCons_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCons.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            txtPosition.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub txtPosition_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPosition.LostFocus
        DisposeError()
    End Sub

    Private Sub PositionHelp()
        If OpType = "New" Or OpType = "Edit" Then
            Dim GblSearchObj As New clsGblSearch
            Dim RetObj As New clsGblSearch.PosType
            RetObj = GblSearchObj.PositionHelp(Trim(txtPosition.Text), "")
            If RetObj.Ret = True Then
                txtPosition.Text = RetObj.Position
            End If
        End If
    End Sub

    Private Sub txtPosition_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPosition.KeyDown
        If e.KeyCode = Keys.F2 Then
            PositionHelp()
            txtNominated.Focus()
        ElseIf e.KeyCode = Keys.Return Then
            cboSpecType.Focus()
        End If
    End Sub

    Private Sub lblPos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPos.Click
        PositionHelp()
    End Sub

    Private Sub txtNominated_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNominated.KeyDown
        If e.KeyCode = Keys.F2 Then
            VendorHelp()
        ElseIf e.KeyCode = Keys.Return Then
            cboSource.Focus()
        End If
    End Sub

    Private Sub lblNom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNom.Click
        VendorHelp()
    End Sub

    ''' <summary>
    ''' Validates the form fields, then builds SQL IN clauses from the checked sizes and colors, and
    ''' stops with a message if either is empty. It joins them with the order id from txtOrderNo.Tag
    ''' into a WHERE clause for GetRecords. Example: order 42, colors Red and Blue, size M gives "
    ''' Where OrderId = 42 And  Color in ('Red','Blue' )  And ASize in ('M' ) ".
    ''' </summary>
    Private Sub btnInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsert.Click
        Dim sizes As String
        Dim color As String
        Dim StrCond As String
        If ValidateToInsert() = False Then Exit Sub
        sizes = GetSizes()
        If VB.Len(VB.Trim(sizes)) = 0 Then
            MsgBox("Please Select Any of Sizes", MsgBoxStyle.Critical, Me.Text)
            lstSize.Focus()
            Exit Sub
        End If
        color = GetColors()
        If VB.Len(VB.Trim(color)) = 0 Then
            MsgBox("Please Select Any of Garment Color", MsgBoxStyle.Critical, Me.Text)
            lstColors.Focus()
            Exit Sub
        End If
        StrCond = " Where OrderId = " & Val(txtOrderNo.Tag) & " And " & color & " And " & sizes
        GetRecords(StrCond)
        ' This prompt still appears when GetRecords has shown "Records Not Found" or an error and
        ' added no rows. No clears the fabric fields for a new item. Yes keeps them and returns to
        ' consumption for another color or size selection.
        If MsgBox("Do U Want to Continue in Same Fabric Item ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
            ClearFabricItems()
            txtFabCode.Focus()
        Else
            txtCons.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Fetches assortment quantities for the condition as XML and converts them to a DataSet. Table
    ''' 0 is used to count color runs, and table 1 gives one new grid line per row. Each new line
    ''' copies the current form fields and takes only its color and quantity from that row.
    ''' </summary>
    Private Sub GetRecords(ByVal StrCond As String)

        ''Assumption : color is sorted. It will be normally coming in sorted order. else we need to sort. 
        Dim whichRows As Boolean = True
        Dim StrFirstColor As String
        Dim Count As Long
        Dim AssortRow As DataRow
        Dim ds As DataSet
        Dim myService As New WovenService
        Dim i As Integer
        Dim ActQty As Double
        Dim AllowQty As Double
        Dim SrNo As Long
        Dim StrCons As String
        Dim FinalQty As Double
        Try
            ' A failure in the service call or in GetDataSet shows the exception message and adds
            ' no lines.
            StrCons = myService.ToGetAssortQty(StrCond).OuterXml
            ds = GetDataSet(StrCons)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        'Following Code is added to do changes in Multi color garment spec
        'Color of First Record of Multi Color Garment Spec
        Count = 1
        ' SrNo starts at 1 on every insert and rises by one per added line. It is stored as the
        ' CellTag of column 8, so the lines from one insert are numbered 1, 2, 3 and so on.
        SrNo = Count
        ' GetDataSet makes no table for an empty result, so no assortment rows means no tables.
        If ds.Tables.Count < 2 Then MsgBox("Records Not Found", MsgBoxStyle.Critical, Me.Text) : Exit Sub
        ' Reading row 0 of table 0 relies on the table-count check above having passed.
        StrFirstColor = Trim(ds.Tables(0).Rows(0)("Color"))

        ' Count ends as the number of runs of equal adjacent colors. Example: Red, Red, Blue, Blue
        ' gives 2, but Red, Blue, Red gives 3, so it equals the number of distinct colors only
        ' when rows arrive grouped by color.
        For i = 0 To ds.Tables(0).Rows.Count - 1
            ' The last row has no successor, and skipping it keeps Rows(i + 1) within range.
            If (ds.Tables(0).Rows.Count - 1 <> i) Then
                'If Garment Color of Current Record is not equal To next record then Increment the Counter
                If Trim(ds.Tables(0).Rows(i)("Color")) <> Trim(ds.Tables(0).Rows(i + 1)("Color")) Then ' Current row color and next row color Check.
                    Count = Count + 1
                End If
            End If
        Next
        'To Insert Multi Color group into Grid

        With grdDetails
            For i = 0 To ds.Tables(1).Rows.Count - 1
                .MaxRows += 1
                .Row = .MaxRows
                ' Column 1 is the line state that ValidToSave reads: a nonzero value marks the
                ' line as selected, so each inserted line starts out selected for saving.
                .Col = 1 : .Value = CStr(1)
                .Col = 2 : .Value = CStr(1)
                .Col = 3
                ' For an existing fabric item, the code and its id are copied. When item creation
                ' is checked, the text comes from lblBuyer.Tag and the tag is left empty.
                If Not ChkCreateItem.Checked() Then
                    .Text = txtFabCode.Text
                    .CellTag = Val(txtFabCode.Tag)
                Else
                    .Text = Trim(lblBuyer.Tag)
                    .CellTag = ""
                End If
                .Col = 4 : .Text = Trim(txtQuality.Text) : .CellTag = Val(txtQuality.Tag)
                .Col = 5 : .Text = Trim(txtContent.Text) : .CellTag = Val(txtContent.Tag)
                ' Unlike the neighbouring columns, the counts tag is stored as trimmed text rather
                ' than through Val.
                .Col = 7 : .Text = Trim(txtCounts.Text) : .CellTag = Trim(txtCounts.Tag)
                .Col = 6 : .Text = Trim(txtWeave.Text) : .CellTag = Val(txtWeave.Tag)
                .Col = COLREFERENCE : .Text = Trim(txtReference.Text)
                ' Val turns non-numeric width text into 0. The CellTag set next belongs to this
                ' width column.
                .Col = 8 : .Text = Val(txtWidth.Text)
                .CellTag = SrNo
                .Col = 9 : .Text = Trim(cboWidthUnit.Text)
                ' With same color checked, each line's pattern is its own garment color. Otherwise
                ' every line gets the single typed design.
                If chkSameColor.Checked = True Then
                    .Col = COLPATTERN
                    .Text = Trim(ds.Tables(1).Rows(i)("Color"))

                Else
                    .Col = COLPATTERN
                    .Text = Trim(txtDesign.Text)
                End If
                .Col = COLBASECOLOR : .Text = Trim(ds.Tables(1).Rows(i)("Color"))
                .Col = COLCONS : .Text = Format(Val(txtCons.Text), "#.000")
                .Col = COLQTYPCS : .Text = Val(ds.Tables(1).Rows(i)("Qty"))


                .Col = COLALLOW : .Text = Val(txtAllow.Text)
                ' Worked example: consumption 1.25 x 200 pieces = 250, and a 5% allowance adds
                ' 12.5, so column 16 shows "262.500". The same arithmetic runs in the grid's
                ' Change and key handlers when a line is edited later.
                FinalQty = Format((Val(txtCons.Text) * Val(ds.Tables(1).Rows(i)("Qty"))), "#.000")
                ' A zero or blank allowance skips the percentage step, so the total equals
                ' FinalQty.
                If Val(txtAllow.Text) <> 0 Then
                    AllowQty = Format(((Val(FinalQty) * Val(txtAllow.Text)) / 100), "#.000")
                Else
                    AllowQty = 0
                End If


                .Col = 16 : .Text = Format((Val(FinalQty) + Val(AllowQty)), "#.000")
                .Col = COLPOSTITION : .Text = Trim(txtPosition.Text)
                .Col = COLVENDOR : .Text = Trim(txtNominated.Text) : .CellTag = Val(txtNominated.Tag)
                .Col = COLPROCESS : .Text = Trim(txtProcessText.Text)
                .Col = COLREMARKS : .Text = Trim(txtRemarks.Text)

                .Col = COLSOURCE : .Text = Trim(cboSource.Text)
                .Col = COLUNIT : .Text = Trim(cboUnit.Text)
                .Col = COLEMB : .Text = Trim(txtEmbText.Text)
                .Col = COLPRINT : .Text = Trim(txtPrintText.Text)
                .Col = COLBLEACH : .Text = Trim(txtBleachText.Text)
                ' A blank date is written when the picker's check box is off. ValidToSave skips
                ' non-date text, so such lines pass its delivery date rule.
                .Col = COLReqDt : If DtReqDt.Checked Then .Text = Trim(DtReqDt.Text) Else .Text = ""
                ' The spec type is copied by combo index, so the grid combo list must be in the
                ' same order as cboSpecType.
                .Col = ColSpecType : .TypeComboBoxCurSel = Val(cboSpecType.SelectedIndex)

                SrNo = SrNo + 1
            Next
        End With

    End Sub

    ''' <summary>
    ''' Returns False through the function's default value on every Exit Function, and only the
    ''' final line sets True. Quality, content, weave and counts are checked by their tag ids, so
    ''' typed text without a picked id fails. The checks then cover the grey warning, item-creation
    ''' fields, consumption, position, unit and the grey spec rule, in that order.
    ''' </summary>
    Private Function ValidateToInsert() As Boolean
        Dim MixData As String
        Dim GreyData As String
        If Val(txtQuality.Tag) = 0 Then
            MsgBox("Please Select the Quality", MsgBoxStyle.Critical, Me.Text)
            txtQuality.Focus()
            ShowError(txtQuality, "Please Select the Quality")
            Exit Function
        ElseIf Val(txtContent.Tag) = 0 Then
            MsgBox("Please Select the Content", MsgBoxStyle.Critical, Me.Text)
            txtContent.Focus()
            ShowError(txtContent, "Please Select the Content")
            Exit Function
        ElseIf Val(txtWeave.Tag) = 0 Then
            MsgBox("Please Select the Weave Type", MsgBoxStyle.Critical, Me.Text)
            txtWeave.Focus()
            ShowError(txtWeave, "Please Select the Weave")
            Exit Function
        ElseIf Val(txtCounts.Tag) = 0 Then
            MsgBox("Please Select the Count Construction", MsgBoxStyle.Critical, Me.Text)
            txtCounts.Focus()
            ShowError(txtCounts, "Please Select the Counts")
            Exit Function


        End If
        GreyData = VB.UCase(VB.Trim(txtDesign.Text))
        ' A GREY or GADA design with a spec type other than "Grey" only triggers a warning.
        ' Answering No cancels the insert, and Yes goes on to the remaining checks.
        If GreyData = "GREY" Or GreyData = "GADA" Then

            ' The design is upper-cased, but this spec type comparison is case-sensitive.
            If (cboSpecType.Text <> Trim("Grey")) Then
                'grey yradio mid item is of green color but specification is finished
                If MsgBox("You are selected color as Grey,But Spectype is Finished. Do You Want to Continue? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Exit Function
                End If
            End If

        End If

        ' An existing item needs a picked fabric code id. A new item needs a design, unless same
        ' color supplies each pattern from the garment color, and it always needs a nonzero width.
        If Not ChkCreateItem.Checked Then
            If Val(txtFabCode.Tag) = 0 Then
                MsgBox("Please Select the Fabric Code", MsgBoxStyle.Critical, Me.Text)
                txtFabCode.Focus()
                ShowError(txtFabCode, "Please Select the Fabric Code")
                Exit Function
            End If
        Else
            If Not chkSameColor.Checked Then
                If VB.Trim(txtDesign.Text) = "" Then
                    MsgBox("Please Enter the Design", MsgBoxStyle.Critical, Me.Text)
                    txtDesign.Focus()
                    ShowError(txtDesign, "Please Enter the Design")
                    Exit Function
                End If
            End If
            If Val(txtWidth.Text) = 0 Then
                MsgBox("Please Enter the Width", MsgBoxStyle.Critical, Me.Text)
                txtWidth.Focus()
                ShowError(txtWidth, "Please Enter the Width")
                Exit Function
            End If
        End If
        If Val(txtCons.Text) = 0 Then
            MsgBox("Please Enter the Consumption", MsgBoxStyle.Critical, Me.Text)
            txtCons.Focus()
            ShowError(txtCons, "Please Enter the Consumption")
            Exit Function
        ElseIf VB.Trim(txtPosition.Text) = "" Then
            MsgBox("Please Enter the Position of Fabric", MsgBoxStyle.Critical, Me.Text)
            txtPosition.Focus()
            ShowError(txtPosition, "Please Enter the Position")
            Exit Function
        ElseIf VB.Trim(cboUnit.Text) = "" Then
            MsgBox("Please Enter the Unit of Fabric", MsgBoxStyle.Critical, Me.Text)
            cboUnit.Focus()
            ShowError(cboUnit, "Please Enter the Unit")
            Exit Function
        ElseIf cboSpecType.Text = "Grey" Then
            MixData = VB.UCase(txtDesign.Text)
            If VB.Trim(MixData) = "GREY" Or VB.Trim(MixData) = "GADA" Then
            Else
                MsgBox("Please Select the Grey Item ,For Spec Type Grey", MsgBoxStyle.Critical, Me.Text)
                txtDesign.Focus()
                Exit Function
            End If
        End If
        ValidateToInsert = True
    End Function
    ''' <summary>
    ''' Resets the fabric fields and their id tags so the next insert starts from scratch, and the
    ''' unit goes back to "Meters". Allowance, source, spec type, request date, the checked colors
    ''' and sizes, and both item check boxes are left as they are and carry over.
    ''' </summary>
    Private Sub ClearFabricItems()
        txtFabCode.Text = ""
        txtFabCode.Tag = ""
        txtQuality.Text = ""
        txtQuality.Tag = ""
        txtContent.Text = ""
        txtContent.Tag = ""
        txtWeave.Text = ""
        txtWeave.Tag = ""
        txtCounts.Text = ""
        txtCounts.Tag = ""
        txtWidth.Text = ""
        txtDesign.Text = ""
        txtReference.Text = ""
        txtCons.Text = ""
        txtPosition.Text = ""

        txtNominated.Text = ""
        txtNominated.Tag = ""
        txtRemarks.Text = ""
        cboUnit.Text = "Meters"
        txtProcessText.Text = ""
        txtEmbText.Text = ""
        txtPrintText.Text = ""
        txtBleachText.Text = ""
        ' Unchecking these boxes fires their CheckedChanged handlers, which disable and blank the
        ' matching text boxes.
        chkProcess.Checked = False
        chkEmb.Checked = False
        chkPrint.Checked = False
        chkBleach.Checked = False
    End Sub

    ''' <summary>
    ''' Builds an IN clause from the checked sizes, quoting each one and doubling any embedded
    ''' single quote. Example: S and O'L give "ASize in ('S','O''L' ) ". With nothing checked, sizes
    ''' is never assigned, and the caller's Len(Trim()) test treats it as empty.
    ''' </summary>
    Private Function GetSizes() As String
        Dim i As Integer
        Dim sizes As String
        Dim tmp As String
        For i = 0 To lstSize.Items.Count - 1
            If lstSize.Items.Item(i).Checked = True Then
                tmp = tmp & "'" & VB.Replace(VB.Trim(lstSize.Items.Item(i).Text), "'", "''") & "',"
            End If
        Next
        If Len(VB.Trim(tmp)) <> 0 Then
            ' Mid drops the trailing comma left by the loop.
            sizes = "ASize in (" & Mid(tmp, 1, Len(VB.Trim(tmp)) - 1) & " ) "
        End If
        Return sizes
    End Function
    Private Function GetColors() As String
        Dim i As Integer
        Dim colors As String
        Dim tmp As String
        For i = 0 To lstColors.Items.Count - 1
            If lstColors.Items.Item(i).Checked = True Then
                tmp = tmp & "'" & VB.Replace(VB.Trim(lstColors.Items.Item(i).Text), "'", "''") & "',"
            End If
        Next
        ' Same pattern as GetSizes, except this clause starts with a space and is built for the
        ' Color column.
        If Len(VB.Trim(tmp)) <> 0 Then colors = " Color in (" & Mid(tmp, 1, Len(VB.Trim(tmp)) - 1) & " ) "

        Return colors
    End Function

    Private Function GetProcessId() As String
        Dim i As Integer
        Dim str As String
        Dim tmp As String
        If Len(VB.Trim(tmp)) <> 0 Then str = Mid(tmp, 1, Len(VB.Trim(tmp)) - 1)
        Return str
    End Function

    ''' <summary>
    ''' Loads the colors and sizes for the order and the article id in txtArtNo.Tag into the shared
    ''' DsDet, then fills both lists. An exception only shows its message, and the lists keep their
    ''' previous contents.
    ''' </summary>
    Private Sub RetrieveForColorSizeDet(ByVal lngOrderId As Long)
        Dim objService As New WovenService
        Dim StrCons As String
        Try
            'For Finding The Color, Size Of an Order
            StrCons = objService.ToGetColorSizeDet(lngOrderId, Trim(txtArtNo.Tag)).OuterXml
            DsDet = GetDataSet(StrCons)
            ' An empty result yields a DataSet with no tables, so the lists are left untouched.
            If DsDet.Tables.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            Else
                LoadRecords(DsDet)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        Finally
            objService = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Expects table 0 to hold sizes in ASize and table 1 to hold colors in Color. Sizes are
    ''' upper-cased, while colors keep their case, and both are trimmed.
    ''' </summary>
    Private Sub LoadRecords(ByVal ds As DataSet)

        Dim i As Integer
        Dim dr As DataRow

        ' ListView.Clear removes columns as well as items, so each call rebuilds a single Sizes
        ' column instead of adding one more. lstColors clears its items and columns separately for
        ' the same reason.
        lstSize.Clear()
        lstSize.Items.Clear()
        lstSize.View = View.Details
        lstSize.Columns.Add("Sizes", 100, HorizontalAlignment.Center)
        For i = 0 To ds.Tables(0).Rows.Count - 1
            dr = ds.Tables(0).Rows(i)
            lstSize.Items.Add(VB.UCase(VB.Trim(dr.Item("ASize"))))
        Next
        lstColors.Items.Clear()
        lstColors.Columns.Clear()
        lstColors.View = View.Details
        lstColors.Columns.Add("Design", 120, HorizontalAlignment.Center)
        For i = 0 To ds.Tables(1).Rows.Count - 1
            dr = ds.Tables(1).Rows(i)
            lstColors.Items.Add(trim(dr.Item("Color")))
        Next
    End Sub


    ''' <summary>
    ''' Sets every item's check state to blnCheck. Leaving the argument out unchecks all items.
    ''' </summary>
    Private Sub SelectAll(ByVal lstItem As ListView, Optional ByVal blnCheck As Boolean = False)
        Dim i As Integer
        With lstItem
            For i = 0 To .Items.Count - 1
                .Items(i).Checked = blnCheck
            Next
        End With
    End Sub

    ''' <summary>
    ''' Replaces CntCnsDs with a new empty table of five typed columns, so any rows held before are
    ''' dropped.
    ''' </summary>
    Private Sub AddColumnsToDs()
        CntCnsDs = New DataTable
        With CntCnsDs
            .Columns.Add("Color", Type.GetType("System.String"))
            .Columns.Add("ASize", Type.GetType("System.String"))
            .Columns.Add("Qty", Type.GetType("System.Int64"))
            .Columns.Add("OrderId", Type.GetType("System.Int64"))
            .Columns.Add("InsertId", Type.GetType("System.Int64"))
        End With
    End Sub

    Private Function AddRowsToCntCns(ByVal StrCond As String) As Long
        Dim ddd As Short


        Dim ds As Object = New DataSet
        Dim dt As DataTable
        dt = GenDs
        ds = dt.Select()

        MsgBox(GenDs.Rows.Count)
    End Function

End Class
