' Handles the buttons, links, keys and grid events of a report selection form, and the form's Tag
' string decides which of several modes is active. Save writes the checked states of six checked
' lists into a two-row table and writes it as Settings.xml next to the executable. Double-clicking
' the order grid reads the active row and runs the report routine that the Tag selects. In "CT"
' and "OT" modes the save button first validates the inputs, then asks for a reason and logs a
' history record through the web service, and runs the update only if that logging succeeds. The
' lookup helpers put a display value in a text box's Text and its id in Tag, and the KeyUp
' handlers clear Tag when the text is emptied so the lookup can run again.
Imports System.Windows.Forms.Form
Imports isstwinLib.WinFin
Imports isstwinLib.WinAdmin
Imports System.Data.SqlClient
Imports ExcelParser
Imports System.Web
Imports System.Web.Mail
Imports Microsoft.Office.Interop
Imports Winsoft.FoxPro
Imports System.Data.DataRowVersion

Partial Public Class FrmReportSelNew
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' The custom panel is hidden before the settings are written, so the panel closes even if
    ''' saving fails.
    ''' </summary>
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        PnlCustom.Visible = False
        Save()
    End Sub
    ''' <summary>
    ''' Builds one row per material group, fabric first and then trim. Each row places three checked
    ''' lists side by side by position, and the last column names the group.
    ''' </summary>
    Private Sub Save()
        Dim mnRowCnt As Integer
        Dim mnRow, mnField, mnGrid As Integer
        Dim dsSettings As New DataSet
        Dim dr As DataRow
        Dim dtSettings As New DataTable

        With dtSettings
            ' Columns are read and written by index, not by name, so the position of each column
            ' is what matters. There are 20 Boolean columns at indexes 0 to 19, and the String
            ' column "Type" sits at index 20.
            .Columns.Add("Zero", Type.GetType("System.Boolean"))
            .Columns.Add("One", Type.GetType("System.Boolean"))
            .Columns.Add("Two", Type.GetType("System.Boolean"))
            .Columns.Add("Three", Type.GetType("System.Boolean"))
            .Columns.Add("Four", Type.GetType("System.Boolean"))
            .Columns.Add("Five", Type.GetType("System.Boolean"))
            .Columns.Add("Six", Type.GetType("System.Boolean"))
            .Columns.Add("Seven", Type.GetType("System.Boolean"))
            .Columns.Add("Eight", Type.GetType("System.Boolean"))
            .Columns.Add("Nine", Type.GetType("System.Boolean"))
            .Columns.Add("Ten", Type.GetType("System.Boolean"))
            .Columns.Add("Eleven", Type.GetType("System.Boolean"))
            .Columns.Add("Twelve", Type.GetType("System.Boolean"))
            .Columns.Add("Thirteen", Type.GetType("System.Boolean"))
            .Columns.Add("Fourteen", Type.GetType("System.Boolean"))
            .Columns.Add("Sixteen", Type.GetType("System.Boolean"))
            .Columns.Add("Seventeen", Type.GetType("System.Boolean"))
            .Columns.Add("Eighteen", Type.GetType("System.Boolean"))
            .Columns.Add("Ninteen", Type.GetType("System.Boolean"))
            .Columns.Add("Twenty", Type.GetType("System.Boolean"))
            .Columns.Add("Type", Type.GetType("System.String"))

        End With
        dsSettings.Tables.Add(dtSettings)

        dr = dsSettings.Tables(0).NewRow

        ' The first list fills columns from index 0. Columns past the end of all three lists stay
        ' DBNull in the row.
        For mnField = 0 To CLBfabric.Items.Count - 1
            dr(mnField) = CLBfabric.GetItemChecked(mnField)
        Next
        ' The second list starts right after the first. For example, with 3 fabric items and 4
        ' plan items, this loop fills columns 3 to 6 and reads plan items 0 to 3 by subtracting 3.
        For mnField = CLBfabric.Items.Count To CLBfabric.Items.Count + (CLBFpoPlan.Items.Count - 1)
            dr(mnField) = CLBFpoPlan.GetItemChecked(mnField - CLBfabric.Items.Count)
        Next
        ' The third list follows both earlier lists. Continuing the example, with 2 actual items
        ' it fills columns 7 and 8 from actual items 0 and 1. The three lists together must fit
        ' within the 20 Boolean columns.
        For mnField = CLBfabric.Items.Count + CLBFpoPlan.Items.Count To CLBfabric.Items.Count + CLBFpoPlan.Items.Count + (CLBfActual.Items.Count - 1)
            dr(mnField) = CLBfActual.GetItemChecked(mnField - (CLBfabric.Items.Count + CLBFpoPlan.Items.Count))
        Next

        ' Columns.Count - 1 is 20, so the "Type" column marks this row as the fabric row.
        dr(dtSettings.Columns.Count - 1) = "F"


        dsSettings.Tables(0).Rows.Add(dr)

        ' The trim row uses the same positional layout with the three trim lists.
        dr = dsSettings.Tables(0).NewRow

        For mnField = 0 To CLBTrim.Items.Count - 1
            dr(mnField) = CLBTrim.GetItemChecked(mnField)
        Next
        For mnField = CLBTrim.Items.Count To CLBTrim.Items.Count + (CLBTpoPlan.Items.Count - 1)
            dr(mnField) = CLBTpoPlan.GetItemChecked(mnField - CLBTrim.Items.Count)
        Next
        For mnField = CLBTrim.Items.Count + CLBTpoPlan.Items.Count To CLBTrim.Items.Count + CLBTpoPlan.Items.Count + (CLBTactual.Items.Count - 1)
            dr(mnField) = CLBTactual.GetItemChecked(mnField - (CLBTrim.Items.Count + CLBTpoPlan.Items.Count))
        Next

        dr(dtSettings.Columns.Count - 1) = "T"


        dsSettings.Tables(0).Rows.Add(dr)
        ' Both rows are written together, and any existing Settings.xml in the startup folder is
        ' replaced.
        dsSettings.WriteXml(Windows.Forms.Application.StartupPath + "\Settings.xml")
    End Sub
    Private Sub LlblCust_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LlblCust.LinkClicked
        PnlCustom.Visible = False
    End Sub
    Private Sub pnlApproval_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlApproval.Paint

    End Sub
    Private Sub lblOrderNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOrderNo.Click
        ' Clicking the label opens order help only when the form is in "BuyerApproval" mode.
        If Me.Tag = "BuyerApproval" Then
            CritHelp("")
        End If
    End Sub
    Private Sub TxtOrderNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtOrderNo.KeyDown
        If Me.Tag = "BuyerApproval" Then
            ' Help opens only while no order id is stored in Tag. Val of an empty Tag gives 0, so
            ' a cleared field reopens help on F2 or Enter.
            If Val(TxtOrderNo.Tag) = 0 And (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter) Then
                CritHelp("")
            End If
        End If
    End Sub
    Private Sub TxtOrderNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtOrderNo.TextChanged
        If Me.Tag = "BuyerApproval" Then
            ' Emptying the order text also clears the stored ids and the dependent style and
            ' article fields, so no stale id stays behind. Setting Text to "" raises TextChanged
            ' once more, but the text is then already empty, so nothing changes further.
            If Trim(TxtOrderNo.Text).Length = 0 Then
                TxtIpono.Tag = ""
                TxtOrderNo.Text = ""
                TxtOrderNo.Tag = ""
                TxtStyle.Text = ""
                TxtStyle.Tag = ""
                TxtArtNo.Text = ""
                TxtArtNo.Tag = ""
            End If
        End If
    End Sub
    Private Sub ButtonView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonView.Click
        LoadOrderReview()
    End Sub
    Private Sub AxfpSpreadOrderReview_Advance(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_AdvanceEvent) Handles AxfpSpreadOrderReview.Advance
    End Sub
    Private Sub AxfpSpreadOrderReview_DblClick(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_DblClickEvent) Handles AxfpSpreadOrderReview.DblClick
        RetriveReport()
    End Sub
    ''' <summary>
    ''' Reads the order id, IPO number text and style from the active grid row. Row and Col are set
    ''' before every read because the spread control reads from its current cell.
    ''' </summary>
    Private Sub RetriveReport()
        Dim Ipono As Long = 0
        Dim strIpono As String = ""
        Dim strStyle As String = ""
        With AxfpSpreadOrderReview
            .Row = .ActiveRow
            .Col = 5
            Ipono = CType(.CellTag, Long)
            .Row = .ActiveRow
            .Col = 3
            strIpono = .Text

            .Row = .ActiveRow
            .Col = 4
            strStyle = .Text
        End With

        ' The form's Tag picks the report. An unmatched Tag does nothing. Some cases pass the id
        ' from column 5's CellTag, while others pass Val of the IPO text from column 3.
        Select Case Me.Tag
            Case "CL"
                CheckList(Trim(txtCompany.Tag), Trim(txtBuyerName.Tag), strIpono, Ipono, strStyle, Val(TxtOrderNo.Tag), Trim(TxtGarment.Tag))
            Case "OrderReview"
                Win_OrderReview(Ipono, strIpono, strStyle, ChkStyle.Checked, ChkIpoWise.Checked)
            Case "Purchase Status of IPONO"
                Win_PurchaseStatuts_OrderWise(Ipono)
            Case "ORDCON"
                OrdConfRptWORD(Val(strIpono))
            Case "CE"
                Win_CostEstimation(Ipono)
            Case "PP"
                Win_PurchasePlanning(Val(strIpono), "PP")
            Case "PPS"
                Win_PurchasePlanningNew(Val(strIpono), "PPS")
            Case "RAW"
                Win_RawMaterial(Trim(txtCompany.Tag), Trim(txtBuyerName.Tag), Val(strIpono), Trim(Ipono), Trim(strStyle), Val(Ipono), Trim(TxtGarment.Tag))
            Case "ProdPlanStatus"
                Win_ProductionPlaningReport(TxtOrderNo.Text, Val(Ipono), txtCompany.Text, TxtIpono.Text, txtBuyerName.Text, strsd, strdt, TxtStyle.Text, TxtGarment.Text)
            Case "ProdPlan"
                Win_ProdPlaningReport(TxtOrderNo.Text, Val(Ipono), txtCompany.Text, TxtIpono.Text, txtBuyerName.Text, strsd, strdt, TxtStyle.Text, TxtGarment.Text)
            Case "OCR"
                WOrdConfRpt(Val(Ipono))
            Case "OrdRecon"
                OrderRecon(Ipono)
            Case "MaterialReview"
                Win_MaterialReview(Ipono, strIpono, strStyle, ChkStyle.Checked, ChkIpoWise.Checked)
        End Select
    End Sub
    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click

    End Sub
    Private Sub Label16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label16.Click
        ' Clicking the label acts like pressing F2 in the style box.
        TextBoxStyle_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.F2))
    End Sub
    ''' <summary>
    ''' Fills the column arrays and query text that the help form reads. "where 1=1" lets strClosed
    ''' add its own "And ..." condition, or nothing at all. The dialog appears only when
    ''' PopulateControls returns True, and the chosen style is read from the first row of HelpDT.
    ''' </summary>
    Private Sub Stylehelp(ByVal strClosed As String)
        ReDim StrColName(1)
        ReDim StrColCap(1)
        ReDim StrColWidth(1)
        StrColName(0) = "Style" : StrColCap(0) = "Style" : StrColWidth(0) = 520
        HelpQry = "Select Distinct Style From tblOrderDtl where 1=1 " & strClosed & " And Len(Style)<>0 Order by Style"
        Dim frmObj As New frmHelp
        If frmObj.PopulateControls(0, "Style Help", 1, Trim(TextBoxStyle.Text), True) = True Then frmObj.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                TextBoxStyle.Text = HelpDT.Rows(0)("Style")
                ' Focus moves to the closed-status combo when it is shown, otherwise straight to
                ' the View button.
                If ComboBoxClosed.Visible = True Then
                    ComboBoxClosed.Focus()
                Else
                    ButtonView.Focus()
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub TextBoxStyle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxStyle.KeyDown

        ' F2 or Enter here calls OrderIdHelpStyle with the current style text, not Stylehelp.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            OrderIdHelpStyle(False, Trim(TextBoxStyle.Text), 3)
        End If
    End Sub
    Private Sub TextBoxComanyNew_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxComanyNew.KeyDown
        ' Company help opens only while no company id is stored, so a field that already has a
        ' selection is not replaced on Enter.
        If Val(TextBoxComanyNew.Tag) = 0 And (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter) Then
            CompanyHelp(True)
        End If
    End Sub

    Private Sub LinkLabelCompanyNew_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelCompanyNew.LinkClicked
        TextBoxComanyNew_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.F2))
    End Sub

    Private Sub TextBoxComanyNew_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxComanyNew.KeyUp
        ' Clearing the text drops the stored company id, which lets the F2 or Enter check pass
        ' again.
        If Trim(TextBoxComanyNew.Text) = "" Then

            TextBoxComanyNew.Tag = ""

        End If
    End Sub
    Private Sub TextBoxBuyerNew_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyerNew.KeyDown
        If Val(TextBoxBuyerNew.Tag) = 0 And (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter) Then
            BuyerHelp(True)
        End If
    End Sub
    Private Sub LinkLabelBuyerNew_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelBuyerNew.LinkClicked
        TextBoxBuyerNew_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.F2))
    End Sub

    Private Sub TextBoxBuyerNew_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyerNew.KeyUp
        If Trim(TextBoxBuyerNew.Text) = "" Then
            TextBoxBuyerNew.Tag = ""
        End If
    End Sub
    Private Sub TextBoxIponoNew_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxIponoNew.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            ' In "CT" mode this opens shipment IPO help, and in "OT" mode order id help. Other
            ' modes ignore the key.
            If Me.Tag = "CT" Then
                ShipIPOHelp()
            ElseIf Me.Tag = "OT" Then
                OrderIdHelp_New()
            End If

        End If
    End Sub
    Private Sub LabelIponoNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelIponoNew.Click
        TextBoxIponoNew_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.F2))
    End Sub
    ''' <summary>
    ''' Resets both Text and Tag of every transfer field, so the Val(Tag) = 0 checks let each lookup
    ''' open again.
    ''' </summary>
    Private Sub clearNew()
        TextBoxComanyNew.Text = ""
        TextBoxComanyNew.Tag = ""
        TextBoxBuyerNew.Text = ""
        TextBoxBuyerNew.Tag = ""
        TextBoxIponoNew.Text = ""
        TextBoxIponoNew.Tag = ""
        TextBoxStyleNew.Text = ""
        TextBoxStyleNew.Tag = ""
        TextBoxOrdernoNew.Text = ""
        TextBoxOrdernoNew.Tag = ""
        TextBoxArtnoNew.Text = ""
        TextBoxArtnoNew.Tag = ""
        TextBoxColorOld.Text = ""
        TextBoxColorOld.Tag = ""
        TextBoxColorNew.Text = ""
        TextBoxColorNew.Tag = ""
    End Sub
    Private Sub ButtonClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClear.Click
        clearNew()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click

        ' The mode is compared trimmed and in upper case here, while most other handlers compare
        ' Tag exactly.
        If UCase(Trim(Me.Tag)) = "CT" Then
            ' An order counts as selected only when the order-number box holds a nonzero id in its
            ' Tag.
            If Val(TextBoxOrdernoNew.Tag) = 0 Then
                MsgBox("Please Select IPONO") : TextBoxIponoNew.Focus() : Exit Sub
            ElseIf Trim(TextBoxColorOld.Text) = "" Then
                MsgBox("Please Enter Old Color") : TextBoxColorOld.Focus() : Exit Sub
            ElseIf Trim(TextBoxColorNew.Text) = "" Then
                MsgBox("Please Enter New Color") : TextBoxColorNew.Focus() : Exit Sub
            ElseIf TransferReason_New() = False Then
                Exit Sub

            End If
            ' Only the Tag id and the trimmed colour texts are passed on. The fields are cleared
            ' afterwards whatever the update reports.
            UpdateColorTransfer(Val(TextBoxOrdernoNew.Tag), Trim(TextBoxColorOld.Text), Trim(TextBoxColorNew.Text))
            clearNew()
        ElseIf UCase(Trim(Me.Tag)) = "OT" Then

            If ChangeValidate() = False Then Exit Sub
            If TransferReason_New() = False Then Exit Sub
            ' In "OT" mode the two colour boxes serve as company and buyer lookups, and their Tags
            ' hold the ids set by CompanyHelp_Order and BuyerHelp_Order.
            UpdateChange(Val(TextBoxColorOld.Tag), Val(TextBoxColorNew.Tag), Val(TextBoxIponoNew.Text))
            clearNew()
        End If

    End Sub
    ''' <summary>
    ''' The service returns an empty or blank string on success, and any other text is shown as the
    ''' error message.
    ''' </summary>
    Sub UpdateColorTransfer_new(ByVal orderid As Integer, ByVal oldcol As String, ByVal newcol As String)
        Dim result As String
        Dim wovenserv As New WovenServ.WovenService
        result = wovenserv.ColorTranfer(orderid, oldcol, newcol)

        If Trim(result) = "" Then
            MsgBox("Record Transfered", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(result, MsgBoxStyle.Critical, Me.Text)
        End If

    End Sub
    ''' <summary>
    ''' Returns True only after the user confirms, enters a reason, and the history procedure runs
    ''' without reporting an error. The reason is kept in the shared StrReason, which
    ''' LoadHeadervalues_New then writes into the header row.
    ''' </summary>
    Function TransferReason_New() As Boolean

        Dim ds As DataSet
        Dim dtheader As DataTable
        Dim rtn As Boolean
        Dim str As String
        Dim wov As WovenServ.WovenService

        ' Answering No leaves the function without setting a result, so it returns the default
        ' False and the caller stops.
        If MsgBox("Do U Want Transfer? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Function

        Do
            StrReason = InputBox("Enter Transfer Reason", "Reason")
            ' InputBox also returns "" on Cancel, so cancelling just repeats the prompt. Because
            ' the reason is not trimmed, a reason made only of spaces is accepted.
            If StrReason = "" Then
                MsgBox("Transfer Reason Should be Enter !", MsgBoxStyle.Information, Me.Text)
            Else
                Exit Do
            End If
        Loop


        wov = New WovenServ.WovenService
        ds = New DataSet
        dtheader = CreateHeaderTable_New()
        LoadHeadervalues_New(dtheader)
        ds.Tables.Add(dtheader)
        Dim SqlPara(1) As WovenServ.SqlParameter
        Dim SqlParaH As New WovenServ.SqlParameter
        Dim SqlParaTN As New WovenServ.SqlParameter

        SqlParaH.ParameterName = "@HeaderDoc"
        SqlParaH.DbType = WovenServ.DbType.String
        ' The one-row header table is sent as the dataset's XML text. @TranNO is sent as 0.
        SqlParaH.Value = ds.GetXml


        SqlParaTN.ParameterName = "@TranNO"
        SqlParaTN.DbType = WovenServ.DbType.Int32
        SqlParaTN.Value = 0

        SqlPara(0) = SqlParaH
        SqlPara(1) = SqlParaTN


        Try
            If wov Is Nothing Then wov = New WovenServ.WovenService
            str = wov.ExecuteProcedure("MsaveDelhistory", SqlPara)
            ' The service reports failures as returned text containing "Error:" rather than as an
            ' exception, so the text is checked here.
            If str.IndexOf("Error:") >= 0 Then
                MsgBox(str, MsgBoxStyle.Critical, Me.Text)
                Return False
            End If
            TransferReason_New = True
        Catch ex As Exception
            str = ex.Message
            MsgBox(str, MsgBoxStyle.Critical, Me.Text)
            TransferReason_New = False
        End Try


    End Function
    ''' <summary>
    ''' Adds one row to the table from CreateHeaderTable_New, with the user, the machine, the reason
    ''' and a description that depends on the mode.
    ''' </summary>
    Public Function LoadHeadervalues_New(ByRef HeadDt As DataTable)
        Dim dtrow As DataRow
        Dim str As String
        dtrow = HeadDt.NewRow
        dtrow("UserName") = gblUserDet.strUserName
        ' Tag is compared exactly here. With any other value, TranDesc, Remarks and FormName are
        ' left unset.
        If Me.Tag = "CT" Then
            dtrow("TranDesc") = "IPONO:" & TextBoxIponoNew.Text & "   OrderNo:" & TextBoxOrdernoNew.Text
            Dim StrDes As String
            StrDes = ""
            ' When both fields are filled, the second part is appended to this text, so Remarks
            ' keeps both parts.
            If Not Trim(TextBoxColorOld.Text) = "" Then
                StrDes = "OldColor:" & TextBoxColorOld.Text
            End If
            If Not Trim(TextBoxColorNew.Text) = "" Then
                StrDes = StrDes & "   NewColor:" & TextBoxColorNew.Text
            End If
            ' The Trim removes leading spaces when only the new colour is given. For example, new
            ' colour "Blue" alone becomes "NewColor:Blue", and old "Red" with new "Blue" gives
            ' "OldColor:Red   NewColor:Blue".
            dtrow("Remarks") = Trim(StrDes)
            dtrow("FormName") = "Color Transfer "
        ElseIf Me.Tag = "OT" Then
            dtrow("TranDesc") = "IPONO:" & TextBoxIponoNew.Text & "   OrderNo:" & TextBoxOrdernoNew.Text
            ' The company and buyer boxes record the old company and buyer of the order being
            ' moved.
            dtrow("Remarks") = "OldComany:" & TextBoxComanyNew.Text & "   OldBuyer:" & TextBoxBuyerNew.Text
            dtrow("FormName") = "Order Transfer "
        End If
        dtrow("Machine") = System.Environment.MachineName
        ' Every new history row starts with ReadFlag "N" and an empty ReadUser.
        dtrow("ReadFlag") = "N"
        dtrow("ReadUser") = ""
        dtrow("Reason") = StrReason
        HeadDt.Rows.Add(dtrow)
    End Function

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clicking the label acts like pressing F2 in the new-colour box.
    ''' </summary>
    Private Sub Label22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelNewColor.Click
        TextBoxColorNew_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.F2))
    End Sub

    Private Sub TextBoxColorOld_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxColorOld.KeyDown
        ' In "OT" mode this box works as the company lookup, and it opens only while no id is
        ' stored. In other modes the keys do nothing here.
        If Val(TextBoxColorOld.Tag) = 0 And (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter) Then
            If UCase(Trim(Me.Tag)) = "OT" Then

                CompanyHelp_Order()

            End If

        End If
    End Sub

    ''' <summary>
    ''' Clearing the text drops the stored id, so the company lookup in "OT" mode can open again.
    ''' </summary>
    Private Sub TextBoxColorOld_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxColorOld.KeyUp
        If Trim(TextBoxColorOld.Text) = "" Then
            TextBoxColorOld.Tag = ""
        End If
    End Sub

    Private Sub TextBoxColorNew_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxColorNew.KeyDown
        ' In "OT" mode this box works as the buyer lookup, under the same empty-id rule. The Else
        ' branch does nothing.
        If Val(TextBoxColorNew.Tag) = 0 And (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter) Then
            If UCase(Trim(Me.Tag)) = "OT" Then
                BuyerHelp_Order()
            Else


            End If
        End If
    End Sub

    ''' <summary>
    ''' Clearing the text drops the stored id, so the buyer lookup can open again.
    ''' </summary>
    Private Sub TextBoxColorNew_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxColorNew.KeyUp
        If Trim(TextBoxColorNew.Text) = "" Then
            TextBoxColorNew.Tag = ""
        End If
    End Sub
    ''' <summary>
    ''' Searches buyers starting from the current text. If no buyer is chosen the box stays
    ''' unchanged. Otherwise the name goes to Text, the id to Tag, and focus moves to Save when Save
    ''' is enabled.
    ''' </summary>
    Private Sub BuyerHelp_Order()
        Dim objSearch As clsGblSearch.BuyerType
        Dim objclsGblSearch As New clsGblSearch
        objSearch = objclsGblSearch.BuyerHelp(Trim(TextBoxColorNew.Text), True, 0)
        If Not objSearch.Ret Then Exit Sub
        TextBoxColorNew.Text = objSearch.Buyer
        TextBoxColorNew.Tag = objSearch.BuyerId
        If ButtonSave.Enabled = True Then ButtonSave.Focus()
    End Sub
End Class
