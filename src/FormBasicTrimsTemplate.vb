''' <summary>
''' Basic Trim Template: the trims a buyer's division commonly takes, with their consumption,
''' rate, units, currency and source, which the costing and sample screens load by name
''' (clsGblSearch.BASICTEMPLATE_HELP, procedure USP_BasicTrim_Template_Edit). Saved through
''' BasicTrimTemplate_HeaderAndDetail_Save: tblBasicTrim_Template and its detail rows.
''' </summary>
Public Class FormBasicTrimsTemplate
    ''' <summary>
    ''' Grid columns are numbered from 1, and row 0 holds the captions written in Load, so data
    ''' starts at row 1 and the seven data columns run from COLITEM to COLSOURCE.
    ''' </summary>
    Private Const COLITEM As Integer = 1
    Private Const COLCONS As Integer = 2
    Private Const COLCONSUOM As Integer = 3
    Private Const COLRATE As Integer = 4
    Private Const COLRATEUOM As Integer = 5
    Private Const COLCURRENCY As Integer = 6
    Private Const COLSOURCE As Integer = 7
    ''' <summary>
    ''' Holds "", "New", "Edit" or "Delete". It is set by the toolbar, sent to the save service by
    ''' SaveTemplate, and reset to "" by Init.
    ''' </summary>
    Private OpType As String = ""
    ''' <summary>
    ''' Back colour for txtBuyer and txtDivision, whose values come from F1 lookups.
    ''' </summary>
    Private intHlpColor As Color = Color.FromArgb(247, 254, 214)

    Private Sub FormBasicTrimsTemplate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Writing Text while Row is 0 sets the column captions. Only the item column is widened.
        With grdTrims
            .MaxCols = 7
            .Row = 0
            .Col = COLITEM : .Text = "Item Description"
            .Col = COLCONS : .Text = "Consumption"
            .Col = COLCONSUOM : .Text = "UOM"
            .Col = COLRATE : .Text = "Rate"
            .Col = COLRATEUOM : .Text = "Rate UOM"
            .Col = COLCURRENCY : .Text = "Currency"
            .Col = COLSOURCE : .Text = "Source"
            .ColWidth(COLITEM) = 30
        End With
        txtBuyer.BackColor = intHlpColor
        txtDivision.BackColor = intHlpColor
        ' Init runs after the captions are set, so the form opens cleared and disabled, with the
        ' toolbar in its idle state.
        Init()
    End Sub

    Private Sub Init()
        OpType = ""
        ' The Tags hold the ids picked by lookups. Clearing them to "" makes Val return 0, which
        ' SaveTemplate treats as nothing chosen.
        For Each txt As TextBox In New TextBox() {txtTemplateName, txtBuyer, txtDivision}
            txt.Text = ""
            txt.Tag = ""
        Next
        ' Setting MaxRows to 0 and then 10 drops every row, with its text and cell tags, and
        ' leaves 10 empty rows.
        grdTrims.MaxRows = 0
        grdTrims.MaxRows = 10
        EnaDis(False)
        modCommon.ToolbarWhenEditOrExit(tbrGeneral)
        tbrGeneral.Buttons(0).Visible = True
        tbrGeneral.Buttons(2).Visible = True
    End Sub

    Private Sub EnaDis(ByVal Ena As Boolean)
        txtTemplateName.Enabled = Ena
        txtBuyer.Enabled = Ena
        txtDivision.Enabled = Ena
        grdTrims.Enabled = Ena
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' Buttons are matched by their Tag text, so the Tags must be exactly these strings.
        Select Case e.Button.Tag
            Case "Add"
                Init()
                OpType = "New"
                EnaDis(True)
                modCommon.ToolbarWhenAdd(tbrGeneral)
                txtTemplateName.Focus()
            ' Both clear the form and open the template search. Delete keeps the fields disabled,
            ' because EnaDis gets False. If the search is cancelled, txtTemplateName.Tag stays "",
            ' so a Delete save stops at the id check.
            Case "Edit", "Delete"
                Init()
                OpType = e.Button.Tag
                modCommon.ToolbarWhenAdd(tbrGeneral)
                TemplateHelp()
                EnaDis(OpType = "Edit")
            Case "Help"
                ' Searches by the typed name but leaves OpType unchanged.
                TemplateHelp()
            Case "Save"
                SaveTemplate()
            Case "Mode"
                Init()
            Case "Exit"
                Me.Close()
        End Select
    End Sub

    Private Sub TemplateHelp()
        Dim Ret As clsGblSearch.BASICTEMPLATE_TYPE = New clsGblSearch().BASICTEMPLATE_HELP(Trim(txtTemplateName.Text), "Basic Template Help", "")
        If Ret.Ret Then Retrieve(Ret.TemplateId)
    End Sub

    Public Sub Retrieve(ByVal TemplateId As Long)
        Dim SqlParam As New WovenServ.SqlParameter
        SqlParam.DbType = WovenServ.DbType.Int64
        SqlParam.ParameterName = "@Basic_Trim_Template_id"
        SqlParam.Value = TemplateId
        ' The service result comes back as XML and is rebuilt into a DataSet. Table 0 holds the
        ' header row and Table 1 the trims. An empty result leaves the form as it was.
        Dim DS As DataSet = modCommon.GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_BasicTrim_Template_Edit", New WovenServ.SqlParameter() {SqlParam}).OuterXml, "")
        If DS.Tables.Count = 0 OrElse DS.Tables(0).Rows.Count = 0 Then Exit Sub
        With DS.Tables(0).Rows(0)
            ' Each box shows the name, while its Tag keeps the numeric id that TemplateDataSet
            ' later reads back.
            txtTemplateName.Text = Trim(.Item("TemplateName")) : txtTemplateName.Tag = Val(.Item("Basic_Trim_Template_Id"))
            txtBuyer.Text = Trim(.Item("Buyer")) : txtBuyer.Tag = Val(.Item("BuyerId"))
            txtDivision.Text = Trim(.Item("Division")) : txtDivision.Tag = Val(.Item("DeptId"))
        End With
        ' The grid always gets at least 10 rows: 14 trims give 14 rows, and 4 trims give 10 rows
        ' with 6 blank.
        grdTrims.MaxRows = 0
        grdTrims.MaxRows = 10
        If DS.Tables.Count < 2 Then Exit Sub
        If DS.Tables(1).Rows.Count > grdTrims.MaxRows Then grdTrims.MaxRows = DS.Tables(1).Rows.Count
        For i As Integer = 0 To DS.Tables(1).Rows.Count - 1
            With DS.Tables(1).Rows(i)
                ' Data row i goes to grid row i + 1, below the caption row. The item and both UOM
                ' cells also store their ids as cell tags. Consumption is shown with three
                ' decimals, so 1.5 appears as 1.500.
                SetCell(i + 1, COLITEM, .Item("ItemDesc"), .Item("TrimId"))
                SetCell(i + 1, COLCONS, Format(Val(.Item("Consumption")), "#0.000"))
                SetCell(i + 1, COLCONSUOM, .Item("ConsumptionUOMCode"), .Item("Consumption_UomId"))
                SetCell(i + 1, COLRATE, CStr(Val(.Item("Rate"))))
                SetCell(i + 1, COLRATEUOM, .Item("RateUOMCode"), .Item("Rate_UomId"))
                SetCell(i + 1, COLCURRENCY, .Item("Currency"))
                SetCell(i + 1, COLSOURCE, .Item("Source"))
            End With
        Next
    End Sub

    Private Sub SetCell(ByVal Row As Integer, ByVal Col As Integer, ByVal Text As Object, Optional ByVal Tag As Object = Nothing)
        ' The spread control writes to its current cell, so Row and Col must be set before Text or
        ' CellTag.
        grdTrims.Row = Row
        grdTrims.Col = Col
        grdTrims.Text = Trim(CStr(Text))
        ' The tag is stored as Val text, so an empty string becomes "0". Rows cleared this way
        ' count as having no trim.
        If Tag IsNot Nothing Then grdTrims.CellTag = CStr(Val(Tag))
    End Sub

    Private Function Cell(ByVal Row As Integer, ByVal Col As Integer, Optional ByVal Tag As Boolean = False) As String
        grdTrims.Row = Row
        grdTrims.Col = Col
        ' Returns the trimmed cell tag (the id) when Tag is True, otherwise the trimmed cell text.
        Return Trim(IIf(Tag, grdTrims.CellTag, grdTrims.Text))
    End Function

    ''' <summary>
    ''' The template and its trims as BasicTrimTemplate_HeaderAndDetail_Save takes them; rows
    ''' without a trim are left out.
    ''' </summary>
    Public Function TemplateDataSet() As DataSet
        Dim ds As New DataSet("BasicTrimTemplate")
        Dim dtHead As New DataTable("tblBasicTrim_Template")
        dtHead.Columns.Add("Basic_Trim_Template_Id", GetType(Long))
        dtHead.Columns.Add("TemplateName", GetType(String))
        dtHead.Columns.Add("BuyerId", GetType(Long))
        dtHead.Columns.Add("DeptId", GetType(Long))
        ' For a new template the id Tag is "", so the header id goes out as 0.
        dtHead.Rows.Add(Val(txtTemplateName.Tag), Trim(txtTemplateName.Text), Val(txtBuyer.Tag), Val(txtDivision.Tag))
        Dim dtDet As New DataTable("tblBasicTrim_Template_Detail")
        For Each name As String In New String() {"Basic_Trim_Template_Id", "TrimId", "Consumption", "Consumption_UomId", "Rate", "Rate_UomId", "Currency", "Source", "Slno"}
            ' Currency and Source are strings; every other detail column, ids included, is Double.
            dtDet.Columns.Add(name, IIf(name = "Currency" Or name = "Source", GetType(String), GetType(Double)))
        Next
        For r As Integer = 1 To grdTrims.MaxRows
            ' Rows whose item tag is 0 are skipped, and Slno counts only the kept rows. Items in
            ' grid rows 1, 3 and 4 get Slno 1, 2 and 3.
            If Val(Cell(r, COLITEM, True)) = 0 Then Continue For
            dtDet.Rows.Add(Val(txtTemplateName.Tag), Val(Cell(r, COLITEM, True)), Val(Cell(r, COLCONS)), Val(Cell(r, COLCONSUOM, True)), _
                           Val(Cell(r, COLRATE)), Val(Cell(r, COLRATEUOM, True)), Cell(r, COLCURRENCY), Cell(r, COLSOURCE), dtDet.Rows.Count + 1)
        Next
        ds.Tables.Add(dtHead)
        ds.Tables.Add(dtDet)
        Return ds
    End Function

    Public Function SaveTemplate() As Boolean
        If OpType = "Delete" Then
            ' A delete needs a loaded template id and returns False silently without one. The
            ' name, buyer and division checks apply only to other operations.
            If Val(txtTemplateName.Tag) = 0 Then Return False
            If MsgBox("Do You Want to Delete ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Return False
        ElseIf Trim(txtTemplateName.Text) = "" Then
            MsgBox("Enter the Template Name", MsgBoxStyle.Information, Me.Text)
            txtTemplateName.Focus()
            Return False
        ElseIf Val(txtBuyer.Tag) = 0 Then
            MsgBox("Select the Buyer", MsgBoxStyle.Information, Me.Text)
            txtBuyer.Focus()
            Return False
        ElseIf Val(txtDivision.Tag) = 0 Then
            MsgBox("Select the Division", MsgBoxStyle.Information, Me.Text)
            txtDivision.Focus()
            Return False
        End If
        Dim ds = TemplateDataSet()
        ' The dataset is built for deletes too, but the at-least-one-trim rule is skipped for
        ' them.
        If OpType <> "Delete" AndAlso ds.Tables(1).Rows.Count = 0 Then
            MsgBox("Select atleast one Trim", MsgBoxStyle.Information, Me.Text)
            grdTrims.Focus()
            Return False
        End If
        Dim strRes As String
        Try
            ' Any exception from the service is shown and the save returns False.
            strRes = New WovenServ.WovenService().BasicTrimTemplate_HeaderAndDetail_Save(ds, "Basic_Trim_Template_Id", OpType)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Return False
        End Try
        ' Only a non-zero numeric reply counts as success. A reply such as "12" succeeds; a text
        ' message gives Val 0 and is shown as the error.
        If Val(strRes) = 0 Then
            MsgBox(strRes, MsgBoxStyle.Critical, Me.Text)
            Return False
        End If
        MsgBox(IIf(OpType = "Delete", "Record Deleted", "Record Saved"), MsgBoxStyle.Information, Me.Text)
        ' After success the form is cleared back to its idle state.
        Init()
        Return True
    End Function

    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        ' F1 opens the buyer search filtered by the current text. A pick sets the name as text and
        ' the id as Tag.
        If e.KeyCode <> Keys.F1 Then Exit Sub
        Dim Ret As clsGblSearch.BuyerType = New clsGblSearch().BuyerHelp(Trim(txtBuyer.Text))
        If Ret.Ret Then txtBuyer.Text = Trim(Ret.Buyer) : txtBuyer.Tag = Ret.BuyerId
    End Sub

    Private Sub txtDivision_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDivision.KeyDown
        If e.KeyCode <> Keys.F1 Then Exit Sub
        Dim Ret As clsGblSearch.DivisionType = New clsGblSearch().DivisionMaster(Trim(txtDivision.Text))
        If Ret.Ret Then txtDivision.Text = Trim(Ret.Division) : txtDivision.Tag = Ret.DivId
    End Sub

    Private Sub txtTemplateName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTemplateName.KeyDown
        ' The lookup is blocked in New mode, so a name being typed for a new template is not
        ' replaced by an existing one.
        If e.KeyCode = Keys.F1 AndAlso OpType <> "New" Then TemplateHelp()
    End Sub

    ''' <summary>
    ''' F1 picks the trim (with its units, rate and currency) or a unit; Delete clears the row.
    ''' </summary>
    Private Sub grdTrims_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles grdTrims.KeyDownEvent
        Dim r As Integer = grdTrims.ActiveRow
        ' Delete blanks all seven cells of the active row, and their tags become "0".
        If e.keyCode = Keys.Delete Then
            For c As Integer = COLITEM To COLSOURCE
                SetCell(r, c, "", "")
            Next
            Exit Sub
        End If
        If e.keyCode <> Keys.F1 Then Exit Sub
        Select Case grdTrims.ActiveCol
            Case COLITEM
                ' Picking a trim fills the description, consumption UOM, rate, rate UOM and
                ' currency, with ids where present. Consumption and Source stay as typed.
                Dim Ret As clsGblSearch.TrimCodeType = New clsGblSearch().TrimITemCodee(Cell(r, COLITEM))
                If Not Ret.Ret Then Exit Sub
                SetCell(r, COLITEM, Ret.TrimDesc, Ret.TrimID)
                SetCell(r, COLCONSUOM, Ret.UOM, Ret.UOMID)
                SetCell(r, COLRATE, CStr(Ret.Rate))
                SetCell(r, COLRATEUOM, Ret.RateUOM, Ret.RateUOMID)
                SetCell(r, COLCURRENCY, Ret.Currency)
                ' Picking on the last row adds a blank row, so a free row always remains below.
                If r = grdTrims.MaxRows Then grdTrims.MaxRows = grdTrims.MaxRows + 1
            Case COLCONSUOM, COLRATEUOM
                ' Fills whichever UOM column is active, using that cell's current text as the
                ' search filter.
                Dim Ret As clsGblSearch.UOMType = New clsGblSearch().UOMMasterHelp("", "UOM Master", Cell(r, grdTrims.ActiveCol))
                If Ret.Ret Then SetCell(r, grdTrims.ActiveCol, Ret.UOMCode, Ret.UOMId)
        End Select
    End Sub

    Private Sub FormBasicTrimsTemplate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F9 and F5 work only while toolbar buttons 4 and 5 are visible, so they follow the
        ' toolbar state. F8 always closes the form.
        If e.KeyCode = Keys.F9 AndAlso tbrGeneral.Buttons(4).Visible Then SaveTemplate()
        If e.KeyCode = Keys.F5 AndAlso tbrGeneral.Buttons(5).Visible Then Init()
        If e.KeyCode = Keys.F8 Then Me.Close()
    End Sub
End Class
