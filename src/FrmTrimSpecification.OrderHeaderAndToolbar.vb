' Drives the order header of the trim specification form. It lets the user pick a buyer and an IPO
' through search popups, fills the header boxes and the order, size and color lists from the
' WovenService web service, and routes toolbar buttons and function keys. Each chosen value keeps
' its display text in Text and its numeric id in Tag; later searches read those Tags, so KeyUp
' handlers and ClearFrm blank them together with the text. Optype is set by the toolbar handler.
' It decides whether the IPO search looks for orders flagged S_TrimSpec 'N' (New) or 'Y', and
' whether details open empty or load existing rows.
Option Strict Off
Option Explicit On
Imports System.Xml
Imports System.Data
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic
Imports System.Text.StringBuilder
Imports System.Math
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel


Partial Public Class FrmTrimSpecification
    Inherits System.Windows.Forms.Form
    Private Sub TxtBuyer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBuyer.TextChanged

    End Sub

    ''' <summary>
    ''' Enter or F2 opens the buyer search. A nonzero Tag means a buyer is already chosen, so the
    ''' key is ignored until TxtBuyer_KeyUp blanks the Tag. On success the name goes to Text, the
    ''' numeric id to Tag, and focus moves on to the IPO box.
    ''' </summary>
    Private Sub TxtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyDown
        If Val(TxtBuyer.Tag) Then Exit Sub
        Dim aBuyer As New clsGblSearch()
        Dim ReturnValue As clsGblSearch.BuyerType
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            ReturnValue = aBuyer.BuyerHelp(Trim(TxtBuyer.Text), True, 0)
            If ReturnValue.Ret Then
                TxtBuyer.Text = Trim(ReturnValue.Buyer)
                TxtBuyer.Tag = Val(ReturnValue.BuyerId)
                If txtIpono.Enabled Then txtIpono.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking the label fakes an F2 press so the same buyer search runs.
    ''' </summary>
    Private Sub lblBuyer_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyer.DoubleClick
        Dim KeyEvents As KeyEventArgs
        KeyEvents = New KeyEventArgs(Keys.F2)
        TxtBuyer_KeyDown(sender, KeyEvents)
    End Sub
    ''' <summary>
    ''' Looks up the division for the cost number id held in txtCostNo.Tag. When a row comes back,
    ''' the name goes into TextBoxDepartment.Text and the id into its Tag. With no row, the
    ''' department values already set from the IPO result stay.
    ''' </summary>
    Private Sub DepartmentFromCostNo()
        Dim wovenService As New Target.WovenServ.WovenService
        Dim dsDept As DataSet
        wovenService = New Target.WovenServ.WovenService
        dsDept = New DataSet
        ' Column 0 is DivId and column 1 is Division, which the Item(0) and Item(1) reads below
        ' depend on.
        dsDept = ExecuteQuery(" select CH.DivId,Division from  tblPreCostHdr as CH, tblDivMst as D where " & _
                                    " D.DivId = CH.DivId And CostNo = " & Val(txtCostNo.Tag))
        If Not dsDept Is Nothing Then
            If dsDept.Tables.Count > 0 AndAlso dsDept.Tables(0).Rows.Count > 0 Then
                TextBoxDepartment.Text = dsDept.Tables(0).Rows(0).Item(1)
                TextBoxDepartment.Tag = Val(dsDept.Tables(0).Rows(0).Item(0))
            End If
        End If
    End Sub
    ''' <summary>
    ''' IPO search. A positive Tag means an IPO is already loaded, so the key is ignored until
    ''' txtIpono_KeyUp or ClearFrm blanks it. The wait cursor is set for any key and reset at the
    ''' end.
    ''' </summary>
    Private Sub txtIpono_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIpono.KeyDown
        Dim SearchStr As String
        If Val(txtIpono.Tag) > 0 Then Exit Sub
        Dim aIpono As New clsGblSearch()
        Dim RetVal As clsGblSearch.IPOsOnly
        Cursor.Current = Cursors.WaitCursor
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            ' The filter starts from "1=1" so each condition can begin with " and ". For example,
            ' company 3, buyer 7 and Optype "New" end up as " and 1=1 and C.CompanyId=3 and
            ' B.Buyerid=7 and  Assorted='Y' and M.S_TrimSpec='N' and O.Closed='N'".
            SearchStr = "1=1"
            If Val(lblCompany.Tag) > 0 Then
                SearchStr = SearchStr & " and C.CompanyId=" & Val(lblCompany.Tag)
            End If
            If Val(TxtBuyer.Tag) > 0 Then
                SearchStr = SearchStr & " and B.Buyerid=" & Val(TxtBuyer.Tag)
            End If

            ' Only "New" looks for orders without a trim specification. Edit, Delete or an empty
            ' Optype all search orders flagged 'Y'.
            If Optype = "New" Then
                If Len(SearchStr) > 0 Then SearchStr = SearchStr & " and "
                SearchStr = SearchStr & " Assorted='Y' and M.S_TrimSpec='N'"
            Else
                If Len(SearchStr) > 0 Then SearchStr = SearchStr & " and "
                SearchStr = SearchStr & " Assorted='Y' and M.S_TrimSpec='Y'"
            End If
            SearchStr = SearchStr & " and O.Closed='N'"
            If Len(SearchStr) > 0 Then SearchStr = " and " & SearchStr
            RetVal = aIpono.IPONOHelpOnly(Trim(txtIpono.Text), SearchStr, True, True, True, 0)
            System.Windows.Forms.Application.DoEvents()
            Cursor.Current = Cursors.WaitCursor

            ' A successful pick overwrites every header field with the order's values. Each Tag
            ' gets the id that later searches and the save path read.
            If RetVal.Ret Then
                lblCompany.Text = RetVal.Company
                lblCompany.Tag = RetVal.CompanyID
                TxtBuyer.Text = RetVal.Buyer
                TxtBuyer.Tag = RetVal.BuyerId
                txtGarment.Text = RetVal.Garment
                txtGarment.Tag = RetVal.GarmentID
                txtIpono.Text = RetVal.IPONO
                ' The IPO number is stored in Tag as well. Its positive value is what blocks a
                ' second search at the top of this handler.
                txtIpono.Tag = RetVal.IPONO
                TxtOrderno.Text = ""
                txtStyle.Text = RetVal.StyleNo
                txtseason.Text = Trim(RetVal.Season)
                txtseason.Tag = Val(RetVal.SeasonID)
                txtfabric.Text = Trim(RetVal.Fabric)
                TxtRepeatno.Text = Trim(RetVal.JWPNo)
                TextBoxDepartment.Text = Trim(RetVal.Department)
                TextBoxDepartment.Tag = Val(RetVal.DeptId)
                ' The work order quantity and RdoCost tag are reset before the lists are reloaded
                ' for the new order.
                dblWoQty = 0
                RdoCost.Tag = 0
                ' RetColorSize fills LstOrderNo, LstSize and LstDesign. The New branch below tests
                ' LstDesign, so this call must come first.
                RetColorSize(Val(RetVal.IPONO))

                ' In New mode the detail groups open only when at least one color came back, and
                ' the running number lngMaxno starts at 0. In other modes the saved trim rows for
                ' the IPO are fetched and loaded into grdTrimDetails. If that load succeeds, the
                ' header is locked and the toolbar switches to its edit/delete state.
                If Optype = "New" Then
                    If LstDesign.Items.Count > 0 Then
                        Ena_DisDtl(True)
                        If TxtItCode.Enabled Then TxtItCode.Focus()
                        lngMaxno = 0
                    End If
                Else
                    Dim WovenService As New Target.WovenServ.WovenService
                    Dim Mdocument As XmlDocument = New XmlDocument()
                    Mdocument.LoadXml(WovenService.bTrimSpecRet(Val(txtIpono.Text)).OuterXml)
                    Dim dsTrimDetls As New DataSet
                    dsTrimDetls = cnvtToDs(Mdocument)
                    If LoadGrid(dsTrimDetls, grdTrimDetails, "") Then
                        Ena_DisHdr(False)
                        ToolbarWhenEditOrDelete(tbrGeneral)
                        ' The CellTag of the last row's remarks cell holds the highest running
                        ' number. It is read back into lngMaxno so new rows continue from it.
                        grdTrimDetails.Row = grdTrimDetails.MaxRows
                        grdTrimDetails.Col = COLREMARKS
                        lngMaxno = Val(grdTrimDetails.CellTag)
                        ' Each saved SPNO is checked with Check4Del. If any one returns True,
                        ' toolbar button index 2 is hidden, the button F6 also triggers.
                        For I As Integer = 0 To dsTrimDetls.Tables(0).Rows.Count - 1
                            Dim lngsmhdid As Integer
                            lngsmhdid = dsTrimDetls.Tables(0).Rows(I).Item("SPNO")
                            If Check4Del("TransactionVTrimSpec", lngsmhdid) = True Then tbrGeneral.Buttons(2).Visible = False
                        Next
                    End If
                End If
                ' After a successful pick, buyer and IPO are read-only. ClearFrm makes them
                ' editable again.
                TxtBuyer.ReadOnly = True
                txtIpono.ReadOnly = True
                ' The box shows CostSno while the Tag holds CostNo. DepartmentFromCostNo reads
                ' that Tag, so it must be set before the call. A matching division then replaces
                ' the department taken from the IPO result.
                txtCostNo.Text = Val(RetVal.CostSno)
                txtCostNo.Tag = Val(RetVal.CostNo)
                Call DepartmentFromCostNo()
                ' The same display/id split is used for the sample: SamplesNo is shown and
                ' SampleNo goes into the Tag.
                txtSampleNo.Text = Val(RetVal.SamplesNo)
                txtSampleNo.Tag = Val(RetVal.SampleNo)
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Clicking the IPO label fakes F2 to open the IPO search.
    ''' </summary>
    Private Sub lblIpono_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblIpono.Click
        Dim KeyEvents As KeyEventArgs
        KeyEvents = New KeyEventArgs(Keys.F2)
        txtIpono_KeyDown(sender, KeyEvents)
    End Sub
    ''' <summary>
    ''' The grid's current column at call time is used as the check column, so the caller must set
    ''' Col first. Every row with a positive value there becomes static text on a GhostWhite
    ''' background, and column 1 of that row gets "A". Setting .Row and .Col moves the active cell,
    ''' so afterwards it sits on the last cell visited.
    ''' </summary>
    Sub LockOrdered()
        Dim Row As Integer
        Dim Col As Integer
        Dim ChkCol As Integer = grdTrimDetails.Col
        Call BlockGrid(grdTrimDetails, False)
        With grdTrimDetails
            For Row = 1 To .MaxRows
            .Row = Row : .Col = ChkCol
            If Val(.Text) > 0 Then
                For Col = 1 To .MaxCols
                    If Col = 1 Then
                        .Row = Row : .Col = Col : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                        .Text = "A" : .BackColor = Color.GhostWhite
                    Else
                        .Row = Row : .Col = Col : .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                        .BackColor = Color.GhostWhite
                    End If
                Next
            End If
            Next
        End With
        Call BlockGrid(grdTrimDetails, True)
    End Sub
    ''' <summary>
    ''' Returns the form to its empty state: header and item boxes with their Tags, the three lists,
    ''' grid rows, radio and check defaults, and shared state such as Optype, ColSizeDs, DelStr,
    ''' dblWoQty, BlnMstAuto and gblSearhby.
    ''' </summary>
    Sub ClearFrm()
        RdoCost.Tag = 0
        RdoMaster.Checked = True
        TxtBuyer.Clear()
        TxtBuyer.Tag = ""
        txtAllow.Text = ""
        txtCons.Text = ""
        TextBoxConsUom.Text = ""
        TextBoxConsUom.Tag = ""
        txtUOMQTY.Text = ""
        txtUOMQTY.Tag = ""
        txtGarment.Text = ""
        txtGarment.Tag = ""
        txtIpono.Text = ""
        txtIpono.Tag = ""

        txtfabric.Text = ""
        txtseason.Text = ""
        TxtItCode.Text = ""
        TxtItCode.Tag = ""
        txtItStyle.Text = ""
        txtItStyle.Tag = ""
        txtItem.Text = ""
        txtItem.Tag = ""
        TxtItColor.Text = ""
        TxtItSize.Text = ""
        TxtItSize.Tag = ""
        txtrate.Text = ""
        txtrate.Tag = ""
        txtcurrency.Text = ""
        txtcurrency.Tag = ""
        TxtOrderno.Text = ""
        TxtOrderno.Tag = ""
        TxtRepeatno.Text = ""
        TxtRepeatno.Tag = ""
        txtStyle.Text = ""
        txtStyle.Tag = ""
        txtSupplier.Text = ""
        txtSupplier.Tag = ""
        TxtTotqty.Text = ""
        TextBoxDepartment.Text = ""
        TextBoxDepartment.Tag = ""
        LstDesign.Items.Clear()
        ChkInsert.Checked = False
        TxtRepeatno.Text = ""
        ' Cost and sample Tags are reset to 0 rather than an empty string. Val reads both as 0, so
        ' checks on these Tags behave the same either way.
        txtCostNo.Text = "" : txtCostNo.Tag = 0
        txtSampleNo.Text = "" : txtSampleNo.Tag = 0
        LstSize.Items.Clear()
        LstOrderNo.Items.Clear()
        RdoNoOpt.Checked = True
        CboSource.SelectedIndex = 0
        grdTrimDetails.MaxRows = 0
        grdTrimDetails.LeftCol = 1
        TxtBuyer.ReadOnly = False
        txtIpono.ReadOnly = False
        ' With Optype empty, an IPO search now filters on S_TrimSpec 'Y' until Add sets "New".
        Optype = ""
        ColSizeDs = New DataSet
        DelStr = ""
        dblWoQty = 0
        ChkSameColor.Checked = False
        ChkSameColor.Enabled = False
        DtReqDt.Text = Today
        BlnMstAuto = False
        ' gblSearhby is emptied here, and that empty value is what SearchBysel receives a few
        ' lines below.
        gblSearhby = ""
        ChkClear.Checked = True
        PanelConsCalc.Visible = False
        cmbsuppliedby.SelectedIndex = 0
        rdoStylewise.Checked = True
        SearchBysel(gblSearhby)
        TextBoxTrimCategory.Text = ""
        TextBoxTrimCategory.Tag = ""

    End Sub

    ''' <summary>
    ''' On load, Init runs and the toolbar is put in its initial state. GuIdentity is set to "T" and
    ''' SelectType is emptied.
    ''' </summary>
    Private Sub FrmTrimSpec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Init()
        ToolbarWhenLoad(tbrGeneral)
        GuIdentity = "T"
        SelectType = ""
    End Sub

    ''' <summary>
    ''' The button's Tag string picks the action. Add sets Optype to "New" after Init and opens the
    ''' header. Edit locks the header and opens the detail groups. Delete and Mode ask for
    ''' confirmation first and stop on No. Save calls Save.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add" : ToolbarWhenAdd(tbrGeneral) : Call Init() : Optype = "New"
                Call Ena_DisHdr(True)
            Case "Edit" : Optype = "Edit"
                GenrForTblr(e, tbrGeneral, Me)
                Call Ena_DisHdr(False)
                Call Ena_DisDtl(True)
                If TxtItCode.Enabled Then TxtItCode.Focus()
            Case "Delete" : If MsgBox("Do You want to Delete?", MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then Exit Sub
                Optype = "Delete" : Call Delete()
            Case "Exit" : Me.Close()
            Case "Mode" : If MsgBox("Do You want to Cancel?", MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then Exit Sub
                GenrForTblr(e, tbrGeneral, Me) : Call Init()
            Case "Save" : Call Save()
        End Select
    End Sub
    ''' <summary>
    ''' The header group's Enabled state switches every header control at once.
    ''' </summary>
    Private Sub Ena_DisHdr(ByVal ena As Boolean)
        GrpHeader.Enabled = ena
    End Sub
    ''' <summary>
    ''' Opens or closes all detail groups and the insert checkbox together. BlockGrid receives the
    ''' opposite flag. When enabling, BlockMode is also turned off on the grid.
    ''' </summary>
    Private Sub Ena_DisDtl(ByVal ena As Boolean)
        GrpItem.Enabled = ena
        GrpOrder.Enabled = ena
        GrpCons.Enabled = ena
        GrpSize.Enabled = ena
        ChkInsert.Enabled = ena
        Call BlockGrid(grdTrimDetails, Not ena)
        If ena Then grdTrimDetails.BlockMode = False
    End Sub
    ''' <summary>
    ''' Loads the order, size and color lists for one IPO. The service returns tables in pairs,
    ''' where the first cell of each even table names the table after it. For example, "OrderList"
    ''' in table 0 renames table 1 so it can be read by name. If the table count differs from
    ''' COLCONSUOM, a message is shown and the lists keep their old items.
    ''' </summary>
    Private Sub RetColorSize(ByVal lngIpono As Long)
        Dim WovenService As New Target.WovenServ.WovenService
        Dim Mdocument As XmlDocument = New XmlDocument()
        Mdocument.LoadXml(WovenService.bSpecOrderColorSizeRet(lngIpono, "").OuterXml)
        Ds = New DataSet
        Ds = cnvtToDs(Mdocument)
        If Ds.Tables.Count <> COLCONSUOM Then
            MsgBox("Records not Found", MsgBoxStyle.Information, Text)
            Exit Sub
        End If
        For I As Integer = 0 To Ds.Tables.Count - 1 Step 2
            Ds.Tables(I + 1).TableName = Ds.Tables(I).Rows(0).Item(0).ToString()
        Next
        Dim r As Integer
        Dim dr As DataRow
        LstOrderNo.Items.Clear()
        Dim dblTotqty As Double = 0
        ' Each order number is added upper-cased with OrderId as item data, its OrdQty is summed,
        ' and it is appended to TxtOrderno with a comma. Orders A1 (100) and B2 (50) give "A1,B2,"
        ' and a total of 150, which goes to both Text and Tag.
        For r = 0 To Ds.Tables("OrderList").Rows.Count - 1
            dr = Ds.Tables("OrderList").Rows(r)
            LstOrderNo.Items.Add(UCase(Trim(dr.Item("OrderNo"))))
            VB6.SetItemData(LstOrderNo, LstOrderNo.Items.Count - 1, dr.Item("OrderId"))
            dblTotqty = dblTotqty + Val(dr.Item("OrdQty"))
            TxtOrderno.Text = TxtOrderno.Text & UCase(Trim(dr.Item("OrderNo"))) & ","
        Next

        TxtTotqty.Text = dblTotqty : TxtTotqty.Tag = dblTotqty
        LstSize.Items.Clear()
        For r = 0 To Ds.Tables("StyleSize").Rows.Count - 1
            dr = Ds.Tables("StyleSize").Rows(r)
            LstSize.Items.Add(UCase(Trim(dr.Item("Sizes"))))
            VB6.SetItemData(LstSize, LstSize.Items.Count - 1, dr.Item("SizeId"))
        Next
        LstDesign.Items.Clear()
        ' Colors are listed as "CODE-NAME" in upper case, with ColorId as item data for each
        ' entry.
        For r = 0 To Ds.Tables("StyleColor").Rows.Count - 1
            dr = Ds.Tables("StyleColor").Rows(r)
            LstDesign.Items.Add((UCase(Trim(dr.Item("ColorCode"))) & "-" & UCase(Trim(dr.Item("Color")))))
            VB6.SetItemData(LstDesign, LstDesign.Items.Count - 1, dr.Item("ColorId"))
        Next
    End Sub
    ''' <summary>
    ''' Clicking Label10 fakes F2 to open the item code search.
    ''' </summary>
    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click
        Dim KeyEvents As KeyEventArgs
        KeyEvents = New KeyEventArgs(Keys.F2)
        TxtItCode_KeyDown(sender, KeyEvents)
    End Sub

    ''' <summary>
    ''' Enter or F2 picks the search by radio button: the basic trim template search, or TrimHelp
    ''' otherwise.
    ''' </summary>
    Private Sub TxtItCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtItCode.KeyDown
        Dim Mq As String
        Dim Mds As New DataSet
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            If RadioButtonBasicTrimTemplate.Checked Then
                TrimsHelpWithBasicTemplate()
            Else
                TrimHelp()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Template search for trims. A buyer and a department must be chosen, and focus returns to the
    ''' missing one. The trim category is optional. Buyer 7, department 4 and no category give " And
    ''' TH.BuyerId = 7 And TH.DeptId = 4".
    ''' </summary>
    Private Sub TrimsHelpWithBasicTemplate()
        Dim strsearch As String
        Dim aTrimCode As New clsGblSearch()
        Dim RetValue As clsGblSearch.TrimCodeType
        Dim ErrStr As String, ex As Exception
        RetValue = New clsGblSearch.TrimCodeType
        ErrStr = ""
        If Val(TxtBuyer.Tag) <> 0 Then
            strsearch = strsearch & " And TH.BuyerId = " & Val(TxtBuyer.Tag)
        Else
            MsgBox("Select the Buyer", MsgBoxStyle.Information, Text) : TxtBuyer.Focus() : Exit Sub
        End If

        If Val(TextBoxDepartment.Tag) <> 0 Then
            strsearch = strsearch & " And TH.DeptId = " & Val(TextBoxDepartment.Tag)
        Else
            MsgBox("Select the Department", MsgBoxStyle.Information, Text) : TextBoxDepartment.Focus() : Exit Sub
        End If
        If Val(TextBoxTrimCategory.Tag) > 0 Then
            strsearch = strsearch & " And TM.TypeId =" & Val(TextBoxTrimCategory.Tag)
        End If
        Try
            RetValue = aTrimCode.TrimITemCodeewithBasicTrims(Trim(TxtItCode.Text), strsearch, 1, True, "M")
            ' On success the item boxes, UOMs and remarks are filled. The rate is shown with two
            ' decimals, so 1.5 becomes "1.50". Any exception from the search only shows its
            ' message.
            If RetValue.Ret Then
                TextBoxTrimCategory.Text = Trim(RetValue.Itemtype)
                TextBoxTrimCategory.Tag = Trim(RetValue.TypeID)
                txtItem.Text = Trim(RetValue.TrimDesc)
                TxtItCode.Text = Trim(RetValue.ItemCode) : TxtItCode.Tag = Val(RetValue.TrimID)
                TxtItColor.Text = Trim(RetValue.TrimColor)
                TxtItSize.Text = Trim(RetValue.TrimSize)
                txtItStyle.Text = Trim(RetValue.TrimStyle)
                txtrate.Text = Format(Val(RetValue.Rate), "#0.00")
                txtcurrency.Text = Trim(RetValue.Currency)
                txtUOMRate.Text = Trim(RetValue.RateUOM)
                txtUOMRate.Tag = Val(RetValue.RateUOMID)
                txtUOMQTY.Text = Trim(RetValue.UOM)
                txtUOMQTY.Tag = Val(RetValue.UOMID)
                txtRemarks.Text = Trim(RetValue.Remarks)
            End If
        Catch ex

            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub
    ''' <summary>
    ''' Function keys press toolbar buttons by index, each only when that button is visible: F1 is
    ''' 0, F3 is 1, F5 is 5, F6 is 2, F8 is 7, F9 is 4 and F2 is 8. Ctrl+Z reruns SearchBysel, Enter
    ''' moves on with a Tab, and Escape hides the consumption panel.
    ''' </summary>
    Private Sub FrmTrimSpec_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control And e.KeyCode = Keys.Z Then SearchBysel(gblSearhby)
        If e.KeyCode = Keys.F1 Then
            Dim KeyEvents As ToolBarButtonClickEventArgs
            KeyEvents = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible Then tbrGeneral_ButtonClick(sender, KeyEvents)
        End If
        If e.KeyCode = Keys.F3 Then
            Dim KeyEvents As ToolBarButtonClickEventArgs
            KeyEvents = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible Then tbrGeneral_ButtonClick(sender, KeyEvents)
        End If
        If e.KeyCode = Keys.F5 Then
            Dim KeyEvents As ToolBarButtonClickEventArgs
            KeyEvents = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible Then tbrGeneral_ButtonClick(sender, KeyEvents)
        End If
        If e.KeyCode = Keys.F6 Then
            Dim KeyEvents As ToolBarButtonClickEventArgs
            KeyEvents = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible Then tbrGeneral_ButtonClick(sender, KeyEvents)
        End If
        If e.KeyCode = Keys.F8 Then
            Dim KeyEvents As ToolBarButtonClickEventArgs
            KeyEvents = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible Then tbrGeneral_ButtonClick(sender, KeyEvents)
        End If
        If e.KeyCode = Keys.F9 Then
            Dim KeyEvents As ToolBarButtonClickEventArgs
            KeyEvents = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible Then tbrGeneral_ButtonClick(sender, KeyEvents)
        End If
        If e.KeyCode = Keys.F2 Then
            Dim KeyEvents As ToolBarButtonClickEventArgs
            KeyEvents = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible Then tbrGeneral_ButtonClick(sender, KeyEvents)
        End If
        If (e.KeyCode = Keys.Enter) Then
            SendKeys.Send("{tab}")
        End If
        If e.KeyCode = Keys.Escape Then PanelConsCalc.Visible = False
    End Sub

    ''' <summary>
    ''' Blanking the item code also clears the dependent item fields and their Tags, so no stale
    ''' item id remains.
    ''' </summary>
    Private Sub TxtItCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtItCode.KeyUp
        If Len(Trim(TxtItCode.Text)) = 0 Then
            Me.TxtItCode.Tag = "" : Me.txtItem.Text = "" : Me.txtItem.Tag = ""
            Me.TxtItSize.Text = "" : Me.TxtItSize.Tag = "" : Me.TxtItColor.Text = ""
            Me.TxtItColor.Tag = "" : Me.txtItStyle.Text = "" : Me.txtItStyle.Tag = ""
            Me.txtrate.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' An empty buyer box clears the Tag, so TxtBuyer_KeyDown will open the search again.
    ''' </summary>
    Private Sub TxtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyUp
        If Len(Trim(Me.TxtBuyer.Text)) = 0 Then Me.TxtBuyer.Tag = ""
    End Sub

    ''' <summary>
    ''' Only a truly empty IPO box clears the Tag; spaces alone keep it. Once cleared, the IPO
    ''' search is allowed again.
    ''' </summary>
    Private Sub txtIpono_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIpono.KeyUp
        If Len(Me.txtIpono.Text) = 0 Then Me.txtIpono.Tag = ""
    End Sub
End Class
