' Supports the report selection form's field handling and order costing. Text boxes are
' highlighted while focused, and F2 or Enter opens a lookup only while no id is chosen. Blanking a
' box clears its Tag, where the selected record's id is kept. GetPreVsPostData needs an order id
' in TxtOrderNo.Tag; it loads pre-cost figures through the WovenService web service into the
' costing boxes and fills the Tar, Act and Crieteria arrays. Every write to those boxes re-runs
' tbOvrhd_TextChanged, and grid edits rebuild tbftp from the Act values plus the process amounts.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Web.Services.Protocols
Imports System.Xml
Partial Public Class FrmReportSelNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up the typed season, trimmed, through SeasonMaster. Only on a successful lookup does
    ''' it replace the text with the stored name and put the numeric season id in the Tag; otherwise
    ''' the box is left unchanged.
    ''' </summary>
    Private Sub Season()
        Dim SeasondtlRet As New clsGblSearch
        Dim SeasonInfo As New clsGblSearch.SeasonType
        SeasonInfo = SeasondtlRet.SeasonMaster(Trim(TxtSeason.Text))
        If SeasonInfo.Ret = True Then
            TxtSeason.Text = Trim(SeasonInfo.Season)
            TxtSeason.Tag = Val(SeasonInfo.SeasonId)
            SeasonInfo = New clsGblSearch.SeasonType
        End If
    End Sub
    ''' <summary>
    ''' Each GotFocus/LostFocus pair paints the box with the shared help colour while it has focus
    ''' and back to white on leaving.
    ''' </summary>
    Private Sub txtCompany_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompany.GotFocus
        txtCompany.BackColor = intHlpColor
    End Sub
    Private Sub txtCompany_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompany.LostFocus
        txtCompany.BackColor = System.Drawing.Color.White
    End Sub
    Private Sub TxtGarment_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtGarment.GotFocus
        TxtGarment.BackColor = intHlpColor
    End Sub
    Private Sub TxtGarment_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtGarment.LostFocus
        TxtGarment.BackColor = System.Drawing.Color.White
    End Sub
    Private Sub TxtIpono_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIpono.GotFocus
        TxtIpono.BackColor = intHlpColor
    End Sub
    Private Sub TxtIpono_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIpono.LostFocus
        TxtIpono.BackColor = System.Drawing.Color.White
    End Sub
    Private Sub TxtOrderNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOrderNo.LostFocus
        TxtOrderNo.BackColor = System.Drawing.Color.White
    End Sub
    Private Sub TxtOrderNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOrderNo.GotFocus
        TxtOrderNo.BackColor = intHlpColor
    End Sub
    Private Sub TxtSeason_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSeason.GotFocus
        TxtSeason.BackColor = intHlpColor
    End Sub
    Private Sub TxtSeason_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSeason.LostFocus
        TxtSeason.BackColor = System.Drawing.Color.White
    End Sub

    ''' <summary>
    ''' In BuyerApproval mode the style box keeps whatever colour it already has, on both focus and
    ''' leaving.
    ''' </summary>
    Private Sub TxtStyle_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtStyle.LostFocus
        If Me.Tag <> "BuyerApproval" Then TxtStyle.BackColor = System.Drawing.Color.White
    End Sub
    Private Sub TxtStyle_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtStyle.GotFocus
        If Me.Tag <> "BuyerApproval" Then TxtStyle.BackColor = intHlpColor
    End Sub
    Private Sub txtBuyerName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBuyerName.GotFocus
        txtBuyerName.BackColor = intHlpColor
    End Sub
    Private Sub txtBuyerName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBuyerName.LostFocus
        txtBuyerName.BackColor = System.Drawing.Color.White
    End Sub
    Private Sub txtBuyerName_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyerName.KeyDown
        ' The lookup opens only when no buyer id is held, since Val of an empty Tag is 0. The key
        ' must also be F2 or Enter, so once a buyer is picked these keys do nothing until the box
        ' is blanked.
        If Val(txtBuyerName.Tag) = 0 And (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return) Then BuyerHelp(False)
    End Sub
    Private Sub txtBuyerName_TextChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles txtBuyerName.TextChanged
        ' Whitespace-only text counts as blank. Clearing the Tag drops the stale id and makes the
        ' F2/Enter lookup available again. The second Text change sets an identical value, so the
        ' handler does not loop.
        If Trim(txtBuyerName.Text) = "" Then
            txtBuyerName.Text = ""
            txtBuyerName.Tag = ""
        End If
    End Sub
    Private Sub txtCompany_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If Val(txtCompany.Tag) = 0 And (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return) Then CompanyHelp(False)
    End Sub
    Private Sub txtCompany_TextChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles txtCompany.TextChanged
        If Trim(txtCompany.Text) = "" Then
            txtCompany.Text = ""
            txtCompany.Tag = ""
        End If
    End Sub
    Private Sub TxtGarment_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtGarment.KeyDown
        ' Unlike buyer and company, this test uses the text rather than the Tag. A garment name
        ' not starting with a digit gives 0 and opens the lookup, while text like "12A" gives 12
        ' and does not.
        If Val(TxtGarment.Text) = 0 And (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return) Then GarmentHelp()
    End Sub
    Private Sub TxtGarment_KeyUp(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtGarment.KeyUp
        If Trim(TxtGarment.Text) = "" Then
            TxtGarment.Text = ""
            TxtGarment.Tag = ""
        End If
    End Sub
    ''' <summary>
    ''' Blanking the IPO also empties the order, style and article boxes and their ids, so none of
    ''' them keeps a value from an earlier IPO.
    ''' </summary>
    Private Sub TxtIpono_KeyUp(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtIpono.KeyUp
        If Trim(TxtIpono.Text) = "" Then
            TxtIpono.Tag = ""
            TxtOrderNo.Text = ""
            TxtOrderNo.Tag = ""
            TxtStyle.Text = ""
            TxtStyle.Tag = ""
            TxtArtNo.Text = ""
            TxtArtNo.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Only controls whose exact type is TextBox or RichTextBox are cleared, because the GetType
    ''' comparison does not match subclasses. Their Tag becomes the integer 0. Recursion goes into
    ''' every child, so boxes inside panels and group boxes are reached too.
    ''' </summary>
    Private Sub RecursivelyClearText(ByVal control As System.Windows.Forms.Control)
        For loop1 As Integer = 0 To control.Controls.Count - 1
            If control.Controls(loop1).GetType Is GetType(System.Windows.Forms.TextBox) Or control.Controls(loop1).GetType Is GetType(System.Windows.Forms.RichTextBox) Then
                control.Controls(loop1).Text = ""
                control.Controls(loop1).Tag = CInt(0)
            End If
            If control.Controls.Count > 0 Then
                RecursivelyClearText(control.Controls(loop1))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Spread rows and columns are 1-based, and each cell is addressed by setting Row and Col
    ''' before writing Text. The row count stays as it is; only contents are blanked, and CellTag is
    ''' set to "0".
    ''' </summary>
    Public Sub ClearGrid(ByVal GRID As AxFPSpreadADO.AxfpSpread)
        Dim iRow As Integer
        Dim iCol As Integer
        With GRID
            For iRow = 1 To GRID.MaxRows
                .Row = iRow
                For iCol = 1 To GRID.MaxCols
                    .Col = iCol
                    .Text = ""
                    .CellTag = CStr(0)
                Next iCol
            Next iRow
        End With
    End Sub

    ''' <summary>
    ''' Clear always runs first. In CT mode the change fields and the new buyer and company fields
    ''' are also emptied, and in OrdRecon mode the style check box is unticked.
    ''' </summary>
    Private Sub CmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClear.Click
        Clear()
        If Me.Tag = "CT" Then
            Clear()
            Change_Clear()
            txtNewBuyer.Tag = ""
            txtNewBuyer.Text = ""
            txtNewCompany.Text = ""
            txtNewCompany.Tag = ""
        ElseIf Me.Tag = "OrdRecon" Then
            ChkStyle.Checked = False
        End If
    End Sub
    Private Sub Clear()
        ' The company is reset to the logged-in global company rather than left blank, so the
        ' company id stays usable after a clear.
        txtCompany.Text = Trim(gblCompDet.Company)
        txtCompany.Tag = Val(gblCompDet.CompanyId)

        TextBoxStyle.Text = ""
        txtBuyerName.Text = ""
        txtBuyerName.Tag = ""
        lblTotalQty.Text = ""
        TxtGarment.Text = "" : TxtGarment.Tag = ""
        TxtSeason.Text = "" : TxtSeason.Tag = ""
        TxtIpono.Text = "" : TxtIpono.Tag = ""
        TextBoxIpoNo.Text = "" : TextBoxIpoNo.Tag = ""
        TxtOrderNo.Tag = "" : TxtOrderNo.Text = ""
        ComboBoxType.SelectedIndex = 0
        TxtArtNo.Text = "" : TxtArtNo.Tag = ""
        TxtStyle.Text = "" : TxtStyle.Tag = ""
        TxtSeason.Text = "" : TxtSeason.Tag = ""
        ComboBoxClosed.Enabled = True
        ComboBoxClosed.SelectedIndex = 1
        ' This second assignment is the one that sticks, so after a clear the type combo shows
        ' index 1, not 0.
        ComboBoxType.SelectedIndex = 1
        ' Setting MaxRows to 0 removes every row of the review grid, and the record count label is
        ' reset to match.
        Me.AxfpSpreadOrderReview.MaxRows = 0
        Me.LabelTotalRecords.Text = " Total Records : 0"
        Me.CheckBoxSelAll.Checked = False
    End Sub
    Private Sub TxtSeason_KeyUp(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSeason.KeyUp
        If Trim(TxtSeason.Text) = "" Then
            TxtSeason.Text = "" : TxtSeason.Tag = ""
        End If
    End Sub
    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Worked example: tbftp 100, overhead 5, rejection 2, interest 3 (percent of tbftp) give 5 + 2
    ''' + 3; other expense 4 and freight 6 are added as amounts, so tbOc is 20 and tbNetTot is 120.
    ''' Profit 10% of 120 is 12. Commission 5% is taken on 132 (total plus profit), giving 6.6, so
    ''' tbgcost is 138.6. Non-numeric text counts as 0 through Val. tbExp and tbfr are read here and
    ''' are in the Handles list, so editing only those two also recomputes.
    ''' </summary>
    Private Sub tbOvrhd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbOvrhd.TextChanged, tbRej.TextChanged, tbIntr.TextChanged, tbpro.TextChanged, tbcom.TextChanged, tbftp.TextChanged, tbExp.TextChanged, tbfr.TextChanged
        Dim c1 As Double
        Dim amt As Double
        Dim sum As Double
        c1 = Val(tbftp.Text)
        amt = Val(tbOvrhd.Text)
        ' Each percentage amount is shown rounded to two places, but the unrounded value goes into
        ' sum. For example, tbftp 33.33 with overhead 1 shows 0.33 while adding 0.3333, so tbOc
        ' can differ by a cent from the shown parts.
        Me.tbohval.Text = Format(((c1 * amt) / 100), "#0.00")
        sum = sum + ((c1 * amt) / 100)
        amt = Val(tbRej.Text)
        Me.tbrejval.Text = Format(((c1 * amt) / 100), "#0.00")
        sum = sum + ((c1 * amt) / 100)
        amt = Val(tbIntr.Text)
        Me.tbintVal.Text = Format(((c1 * amt) / 100), "#0.00")
        sum = sum + ((c1 * amt) / 100)
        amt = Val(tbExp.Text)
        sum = sum + amt
        amt = Val(tbfr.Text)
        sum = sum + amt

        ' tbOc holds only the added charges; the base price tbftp joins them in tot on the next
        ' step.
        Me.tbOc.Text = Format(sum, "#0.00")

        Dim tot As Double = sum + c1
        Me.tbNetTot.Text = Format(tot, "#0.00")

        amt = Val(tbpro.Text)
        Dim pro As Double = tot * amt / 100
        Me.tbprofitval.Text = Format(pro, "#0.00")

        amt = Val(tbcom.Text)
        Dim ac As Double = (tot + pro) * amt / 100
        Me.tbacval.Text = Format(ac, "#0.00")

        Me.tbgcost.Text = Format((tot + pro + ac), "#0.00")
    End Sub

    ''' <summary>
    ''' Column 2 of every row is summed, with blank or non-numeric cells counting as 0, and Act(0)
    ''' and Act(1) are added. For example, Act 50 and 30 with amounts 10 and 5 give tbftp 95.00.
    ''' Writing tbftp then re-runs the costing.
    ''' </summary>
    Private Sub grddtl_EditChange(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_EditChangeEvent) Handles grddtl.EditChange
        Dim i As Integer
        Dim tot As Double
        tot = 0

        For i = 1 To grddtl.MaxRows
            Me.grddtl.Row = i
            Me.grddtl.Col = 2
            tot = tot + Val(Me.grddtl.Text)
        Next
        Me.tbftp.Text = Format((Act(0) + Act(1) + tot), "#0.00")
    End Sub

    Public Sub GetPreVsPostData()
        ' An order id must already be in TxtOrderNo.Tag; without it nothing is requested.
        If Val(TxtOrderNo.Tag) = 0 Then
            MsgBox("Please Select IPO No First !", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        Dim ws As New WovenServ.WovenService

        Dim ds As New DataSet
        Dim param As WovenServ.SqlParameter
        Dim params() As WovenServ.SqlParameter
        param = New WovenServ.SqlParameter
        params = New WovenServ.SqlParameter() {param}
        ' The stored procedure takes only the order id as its single parameter.
        param.ParameterName = "@OrderID" : param.Value = Val(TxtOrderNo.Tag)
        Try
            Dim xmlStr As String = ws.FillDatasetFromProcedure("sGetPreVsPost", params).OuterXml
            If xmlStr Is Nothing Then
                MsgBox("Data InConsistent !", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If
            Dim xm As New Xml.XmlDocument
            xm.LoadXml(xmlStr)
            ds = cnvtToDs(xm)
            If ds Is Nothing Then
                MsgBox("Data InConsistent !", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            ' Tables come in pairs: the first cell of each even-indexed table names the table
            ' after it. The lookups below, such as PreCost and ProcessDtl, depend on this naming.
            ' An odd table count or a missing name ends in the Catch.
            For loop1 As Integer = 0 To ds.Tables.Count - 1 Step 2
                ds.Tables(loop1 + 1).TableName = CType(ds.Tables(loop1).Rows(0)(0), String)
            Next

            ' The five labels line up with indices 0 to 4 of Tar and Act: fabric, trim, process,
            ' misc and total.
            Crieteria(0) = "Fabric Cost"
            Crieteria(1) = "Trim Cost"
            Crieteria(2) = "Process Cost"
            Crieteria(3) = "Misc Cost"
            Crieteria(4) = "Total Cost"

            ''''''*********************** Ac and Tar
            Dim dr As DataRow = ds.Tables("PreCost").Rows(0)
            Tar(0) = dr("FabricCost")
            Tar(1) = dr("TrimCost")
            Tar(2) = dr("ProcessCost")
            Tar(3) = dr("OtherExp")
            Tar(4) = dr("TotalCost")
            dr = Nothing

            ' The base price is the sum of the pre-cost fabric, trim and process figures. Setting
            ' it starts a costing recompute.
            Me.tbftp.Text = (Tar(0) + Tar(1) + Tar(2)).ToString
            ' Any later assignment below that changes one of the cost boxes re-runs
            ' tbOvrhd_TextChanged, which then replaces this tbOc value with the computed sum.
            Me.tbOc.Text = Tar(3)

            Dim tblProcessDtl As DataTable = ds.Tables("ProcessDtl")
            ' Process names go to column 1 and amounts to column 2, starting at grid row 1 in
            ' table order.
            For loop1 As Integer = 0 To tblProcessDtl.Rows.Count - 1
                Me.grddtl.Row = loop1 + 1
                Me.grddtl.Col = 1
                Me.grddtl.Text = CType(tblProcessDtl.Rows(loop1)("ProcessName"), String)

                Me.grddtl.Col = 2
                Me.grddtl.Text = tblProcessDtl.Rows(loop1)("Amount")
            Next
            tblProcessDtl = Nothing
            Dim drProcessDtl As DataRow = ds.Tables("otherDtl").Rows(0)
            Me.tbOvrhd.Text = drProcessDtl("OverHeadPer")
            Me.tbRej.Text = drProcessDtl("rejectionPer")
            Me.tbIntr.Text = drProcessDtl("InterestPer")
            Me.tbExp.Text = drProcessDtl("OthExp")
            Me.tbfr.Text = drProcessDtl("Freight")
            Me.tbpro.Text = drProcessDtl("ProfitPer")
            Me.tbcom.Text = drProcessDtl("AgentComPer")
            drProcessDtl = Nothing

            ' Act(0) and Act(1) take the first cell of the post-cost fabric and trim tables.
            ' grddtl_EditChange adds them to the process total; the other three entries are
            ' zeroed.
            Act(0) = ds.Tables("FabPostCost").Rows(0)(0)
            Act(1) = ds.Tables("TrimPostCost").Rows(0)(0)
            Act(2) = 0
            Act(3) = 0
            Act(4) = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
    End Sub

End Class
