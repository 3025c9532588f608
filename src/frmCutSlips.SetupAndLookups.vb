' Drives a sample cut-slip entry form: it resets and locks or unlocks the controls, fills header
' fields from lookup dialogs, loads pre-costing and assortment data, and routes toolbar commands.
' Each lookup writes a display name to a control's Text and the matching id to its Tag. Later
' lookups and saves read those Tags, so a Text/Tag pair must always be changed together. The
' module-level OpType records whether the form is idle, adding, editing or deleting. Load chooses
' between a read-only view, flagged by gblBlnSampView, and a fresh Init.
Imports System.Xml
Partial Public Class frmCutSlips
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears Tag as well as Text because the Tag holds the id chosen through a lookup, and a stale
    ''' id would survive behind an empty box. The date and time fields are reset to the current
    ''' moment rather than blanked.
    ''' </summary>
    Private Sub ClearText()
        txtCompany.Text = "" : txtCompany.Tag = ""
        lblUser.Text = "" : lblUser.Tag = ""
        txtBuyer.Text = "" : txtBuyer.Tag = ""
        txtSampleType.Text = "" : txtSampleType.Tag = ""
        txtGarDesc.Text = "" : txtGarDesc.Tag = ""
        txtCountry.Text = "" : txtCountry.Tag = ""
        txtStyle.Text = "" : txtStyle.Tag = ""
        txtCutSlipNo.Text = "" : txtCutSlipNo.Tag = ""
        txtCutSlipDt.Text = Today
        txtSampTime.Text = Format(Now, "HH:mm:ss")
        txtWarp.Text = ""
        txtFabType.Text = ""
        txtGSM.Text = ""
        txtWgt.Text = ""
        txtJobNo.Text = ""
        txtImporter.Text = "" : txtImporter.Tag = ""
        txtAgent.Text = ""
        txtLabel.Text = ""
        txtBoxNo.Text = ""
        OptKnitted.Checked = False
        ' Dropping the row count to zero before setting it back empties the grids instead of
        ' keeping old rows; the fabric grid gets 9 columns, which is the block FabricHelp fills.
        GrdAssort.MaxRows = 0 : GrdAssort.MaxRows = 5
        grdFabDetails.MaxRows = 0 : grdFabDetails.MaxRows = 50 : grdFabDetails.MaxCols = 9
    End Sub

    ''' <summary>
    ''' The flag sets ReadOnly, so True locks the company, country and importer boxes; this is the
    ''' reverse sense of Ena_Det, where True enables.
    ''' </summary>
    Private Sub Ena_Head(ByVal Ena As Boolean)
        txtCompany.ReadOnly = Ena
        txtCountry.ReadOnly = Ena
        txtImporter.ReadOnly = Ena
    End Sub

    ''' <summary>
    ''' True enables the fabric tab, the knitted/woven options and the cut slip number box; False
    ''' disables them all.
    ''' </summary>
    Private Sub Ena_Det(ByVal Ena As Boolean)
        TabFabric.Enabled = Ena
        KnittedFrame.Enabled = Ena
        OptKnitted.Enabled = Ena
        OptWoven.Enabled = Ena
        txtLabel.Enabled = Ena
        Label2.Enabled = Ena
        Label20.Enabled = Ena
        lblcountry.Enabled = Ena
        txtCutSlipNo.Enabled = Ena

    End Sub

    ''' <summary>
    ''' Returns the form to its idle state. ClearText runs before the company defaults are written,
    ''' so those defaults are not wiped.
    ''' </summary>
    Private Sub Init()
        OpType = ""
        LabelTrackChanges.Tag = ""
        ClearText()
        Ena_Head(True)
        Ena_Det(False)
        ' Ena_Det(False) just disabled the cut slip number, so it is turned back on here to let
        ' the user look up an existing slip.
        txtCutSlipNo.ReadOnly = False
        txtCutSlipNo.Enabled = True
        txtSampTime.Enabled = False
        txtCompany.Text = gblCompDet.Company
        txtCompany.Tag = gblCompDet.CompanyId
        ToolbarWhenLoad(tbrGeneral)
        If Me.Tag = "Approved" Then ToolBarButton1.Visible = False
        ' Knitted stays unavailable after the reset, and woven is the default choice.
        OptKnitted.Enabled = False
        OptWoven.Checked = True
        tbrGeneral.Buttons(8).Visible = False
        tbrGeneral.Buttons(9).Visible = False
    End Sub

#Region "Retrieve"
    ''' <summary>
    ''' PreCostingRet returns tables in pairs: an even-numbered data table followed by a table whose
    ''' first cell holds that data table's name. Only data tables that have rows and a following
    ''' name table are renamed and copied. Without a "tblPreCostHdr" table the function leaves the
    ''' form unchanged; otherwise it fills buyer, style and garment from the first header row. The
    ''' function declares no return type and returns nothing.
    ''' </summary>
    Private Function EditRetrive(ByVal intCostNo As Integer)
        Dim oServ As New WovenServ.WovenService
        Dim xmlSource As XmlDocument = New XmlDocument
        Dim dsHead As New DataSet
        Dim ds As New DataSet
        Try
            ds = New DataSet
            dsHead = oServ.PreCostingRet(intCostNo, False)
            With dsHead
                If .Tables(0).Rows.Count = 0 Then Exit Function
                Try
                    Dim Tblno As Integer
                    ' For 4 tables, Tblno takes 0 and 2: table 0 is renamed from the first cell of
                    ' table 1, and table 2 from the first cell of table 3.
                    For Tblno = 0 To .Tables.Count - 1 Step 2
                        If .Tables(Tblno).Rows.Count > 0 Then
                            If .Tables.Count >= Tblno + 2 Then
                                .Tables(Tblno).TableName = Trim(.Tables(Tblno + 1).Rows(0).Item(0))
                                ' A copy is added because a DataTable that already belongs to
                                ' dsHead cannot be added to a second DataSet.
                                ds.Tables.Add(dsHead.Tables(Tblno).Copy)
                            End If
                        End If
                    Next
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
                End Try

                If ds.Tables.Contains("tblPreCostHdr") = False Then
                    Exit Function
                End If

                With ds.Tables("tblPreCostHdr").Rows(0)
                    txtBuyer.Text = Trim(.Item("Buyer"))
                    txtBuyer.Tag = Val(.Item("BuyerId"))
                    txtStyle.Text = Trim(.Item("Style"))
                    txtGarDesc.Tag = Val(.Item("GarmentId"))
                    txtGarDesc.Text = Trim(.Item("Garment"))
                End With
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Function

    ''' <summary>
    ''' Fetches the order's assortment sizes into StrSizeCap, then requests the "Record" assortment
    ''' for the same order. Nothing happens if the first result has no tables, and a message appears
    ''' if its first table is empty.
    ''' </summary>
    Private Sub ReterivalIPo(ByVal lngOrderid As Long)
        Dim dsAssort As New DataSet
        Dim dt As New DataTable
        Dim i As Integer
        Dim oServ As New WovenServ.WovenService
        Dim xmlSource As XmlDocument = New XmlDocument

        xmlSource.LoadXml(oServ.AssortRet(lngOrderid, "Size").OuterXml)
        dsAssort = New DataSet
        dt = New DataTable("Test")
        dsAssort = cnvtToDs(xmlSource)
        If dsAssort.Tables.Count <> 0 Then
            If dsAssort.Tables(0).Rows.Count = 0 Then
                MsgBox("Records not Found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            ' StrSizeCap is used from index 1, so ReDim to the row count leaves slot 0 unused.
            ' With 3 size rows, slots 1 to 3 receive ASize.
            ReDim StrSizeCap(dsAssort.Tables(0).Rows.Count)
            With dsAssort.Tables(0)
                For i = 0 To dsAssort.Tables(0).Rows.Count - 1
                    With .Rows(i)
                        StrSizeCap(i + 1) = .Item("ASize")
                    End With
                Next
            End With
            xmlSource = New XmlDocument
            xmlSource.LoadXml(oServ.AssortRet(lngOrderid, "Record").OuterXml)
            dsAssort = New DataSet
            dsAssort = cnvtToDs(xmlSource)
        End If
    End Sub


#End Region

    ''' <summary>
    ''' When gblBlnSampView is set, the form opens read-only on the record in gblCommonno and hides
    ''' toolbar buttons 0 and 5. The flag is then cleared so that the next opening starts normally
    ''' through Init.
    ''' </summary>
    Private Sub frmSample_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GuIdentity = "T"

        If gblBlnSampView = True Then
            ' The form is shown before data is loaded, so it is visible while the retrieval runs.
            Me.Show()
            GenRetrieve(Val(gblCommonno), False)
            GroupBox1.Enabled = False
            Ena_Det(False)
            ToolbarWhenLoad(tbrGeneral)
            tbrGeneral.Buttons(0).Visible = False
            tbrGeneral.Buttons(5).Visible = False
            gblBlnSampView = False
        Else
            Me.Show()
            Init()
        End If
        Panel1.Visible = False
    End Sub

    ''' <summary>
    ''' Company lookup seeded with the typed text. Focus moves to the buyer box only when that box
    ''' is editable.
    ''' </summary>
    Private Sub Supplier()
        Dim objsea As New clsGblSearch
        Dim objret As New clsGblSearch.CompanyType
        objret = objsea.CompanyHelp(Trim(txtCompany.Text))
        If objret.Ret Then
            txtCompany.Text = Trim(objret.Company)
            txtCompany.Tag = Val(objret.CompanyId)
            If Not txtBuyer.ReadOnly Then txtBuyer.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter or F2 in the company box opens the company lookup.
    ''' </summary>
    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.F2) Then
            Supplier()
        End If
    End Sub

    ''' <summary>
    ''' The buyer lookup also fills the agent box from the chosen buyer.
    ''' </summary>
    Private Sub BuyerHelp()
        Dim objsea As New clsGblSearch
        Dim objret As New clsGblSearch.BuyerType
        objret = objsea.BuyerHelp(Trim(txtBuyer.Text), True, 0)
        If objret.Ret Then
            txtBuyer.Text = Trim(objret.Buyer)
            txtBuyer.Tag = Val(objret.BuyerId)
            txtAgent.Text = Trim(objret.Agent)
            txtSampleType.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Lists cut slips, filtered to the current company when its Tag holds a non-zero id. An empty
    ''' Tag gives Val 0, which means no filter. With Tag 3 the condition becomes " And
    ''' SC.Company_id=3". The chosen slip then overwrites buyer, sample type, style, garment and
    ''' company.
    ''' </summary>
    Private Sub CutSlipNoHelp()
        Dim ObjSearch As New clsGblSearch
        Dim StrCondition As String
        Dim ObjRet As New clsGblSearch.SampleCutSlipType
        StrCondition = ""
        If Val(txtCompany.Tag) <> 0 Then
            StrCondition = StrCondition + " And SC.Company_id=" & Val(txtCompany.Tag)
        End If

        ObjRet = ObjSearch.SampleCutSlipHelp(Trim(txtCutSlipNo.Text), StrCondition)
        If ObjRet.Ret Then
            txtCutSlipNo.Tag = ObjRet.SCutSlipId
            txtCutSlipNo.Text = ObjRet.SCutSlipNo
            txtBuyer.Tag = ObjRet.BuyerId
            txtBuyer.Text = ObjRet.Buyer
            txtSampleType.Tag = ObjRet.STypeId
            txtSampleType.Text = ObjRet.SampleType
            txtStyle.Tag = ObjRet.StylishId
            txtStyle.Text = ObjRet.Style
            txtGarDesc.Text = ObjRet.Garment
            txtGarDesc.Tag = ObjRet.GarmentId
            txtCompany.Tag = ObjRet.Company_id
            txtCompany.Text = ObjRet.Company
            txtStyle.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Uses the buyer lookup, but the result goes to the importer pair and focus moves on to
    ''' country.
    ''' </summary>
    Private Sub ImporterHelp()
        Dim objsea As New clsGblSearch
        Dim objret As New clsGblSearch.BuyerType
        objret = objsea.BuyerHelp(Trim(txtImporter.Text), True, 0)
        If objret.Ret Then
            txtImporter.Text = Trim(objret.Buyer)
            txtImporter.Tag = Val(objret.BuyerId)
            txtCountry.Focus()
        End If
    End Sub

    Private Sub txtCountry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCountry.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.F2) Then
            Countryhelp()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other lookups, the country Tag stores the trimmed id string rather than its Val.
    ''' </summary>
    Private Sub Countryhelp()
        Dim objsea As New clsGblSearch
        Dim objret As New clsGblSearch.CountryType
        objret = objsea.CountryMaster(Trim(txtCountry.Text), "Country Master", "", 0)
        If objret.Ret Then
            txtCountry.Text = Trim(objret.Country)
            txtCountry.Tag = Trim(objret.CountryId)
        End If
    End Sub

    Private Sub GarmentHelp()
        Dim objsea As New clsGblSearch
        Dim objret As New clsGblSearch.GarmentType
        objret = objsea.GarmentMaster(Trim(txtGarDesc.Text), False, "", "")
        If objret.Ret Then
            txtGarDesc.Text = Trim(objret.Garment)
            txtGarDesc.Tag = Val(objret.GarmentId)
        End If
    End Sub

    ''' <summary>
    ''' The style list is narrowed by company and buyer ids when those Tags are non-zero.
    ''' StrCondition starts as Nothing, which VB concatenates as an empty string. The style Tag
    ''' receives FabRecDtlid.
    ''' </summary>
    Private Sub StyleHelp()
        Dim objsea As New clsGblSearch
        Dim objret As New clsGblSearch.FabRecStyleType
        Dim StrCondition As String
        If Val(txtCompany.Tag) <> 0 Then
            StrCondition = StrCondition + " And H.Company_id=" & Val(txtCompany.Tag)
        End If
        If Val(txtBuyer.Tag) <> 0 Then
            StrCondition = StrCondition + " And D.BuyerId=" & Val(txtBuyer.Tag)
        End If
        objret = objsea.FabRecStyle(Trim(txtStyle.Text), StrCondition)
        If objret.Ret Then
            txtStyle.Tag = Val(objret.FabRecDtlid)
            txtStyle.Text = Trim(objret.Style)
            txtGarDesc.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Sample type lookup; the chosen id goes to the Tag and focus moves to style.
    ''' </summary>
    Private Sub SampleTypeHelp()
        Dim objsea As New clsGblSearch
        Dim objret As New clsGblSearch.SType
        objret = objsea.SampleTypeMaster(Trim(txtSampleType.Text))
        If objret.Ret Then
            txtSampleType.Text = Trim(objret.SampleType)
            txtSampleType.Tag = Val(objret.STypeId)
            txtStyle.Focus()
        End If
    End Sub

#Region "Fabric"
    ''' <summary>
    ''' Key codes 113 and 13 are F2 and Enter. The key is always passed on to frmSample_KeyDown, so
    ''' form-level shortcuts keep working while the grid has focus.
    ''' </summary>
    Private Sub grdFabDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdFabDetails.KeyDownEvent
        Dim KeyCode As New System.Windows.Forms.KeyEventArgs(e.keyCode)
        If (e.keyCode = 113) Or (e.keyCode = 13) Then
            grdFabDetails.Row = grdFabDetails.ActiveRow
            GetFabricDetails(Val(grdFabDetails.ActiveRow), Val(grdFabDetails.ActiveCol))
        End If
        frmSample_KeyDown(sender, KeyCode)
    End Sub
    ''' <summary>
    ''' Only column 2, the barcode column, opens a lookup. Afterwards the cursor moves to the next
    ''' row in the same column, whatever key was handled.
    ''' </summary>
    Private Function GetFabricDetails(ByVal Actrow As Integer, ByVal ActCol As Integer)
        Dim i As Integer
        Dim Condition As String
        Try
            Condition = ""
            i = 0
            With grdFabDetails
                .Row = Actrow
                .Col = ActCol
                Select Case ActCol
                    Case 2
                        FabricHelp(Trim(.Text), Actrow, ActCol)
                End Select
                grdFabDetails.Row = .ActiveRow + 1
                grdFabDetails.Col = .ActiveCol
                grdFabDetails.Focus()
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Function

    ''' <summary>
    ''' Fills a run of cells relative to ActCol. With ActCol 2, column 1 gets 1, column 2 gets the
    ''' barcode with FabricIssue_id in its CellTag, and columns 3 to 9 get type, quality,
    ''' composition, GSM, width, colour and HOD. The fabric's buyer also replaces the header buyer.
    ''' </summary>
    Private Sub FabricHelp(Optional ByVal StrDefText As String = "", Optional ByVal Actrow As Integer = 1, Optional ByVal ActCol As Integer = 1)
        Dim objsea As New clsGblSearch
        Dim Strcolor As String
        Dim objret As New clsGblSearch.FBarCodeType
        Strcolor = ""
        objret = objsea.FBarCodeRet(Trim(StrDefText), Strcolor, True, 1, "O")

        With grdFabDetails
            If objret.Ret Then
                txtBuyer.Text = Trim(objret.Buyer)
                txtBuyer.Tag = Val(objret.BuyerId)
                .Row = Actrow : .Col = ActCol - 1 : .Text = 1
                .Col = ActCol : .Text = Trim(objret.Barcode) : .CellTag = Val(objret.FabricIssue_id)
                .Col = ActCol + 1 : .Text = Trim(objret.Fabric_Type)
                .Col = ActCol + 2 : .Text = Trim(objret.Fabric_Quality)
                .Col = ActCol + 3 : .Text = Trim(objret.Fabric_composition)
                .Col = ActCol + 4 : .Text = Trim(objret.GSM)
                .Col = ActCol + 5 : .Text = Trim(objret.Width)
                .Col = ActCol + 6 : .Text = Trim(objret.Color)
                .Col = ActCol + 7 : .Text = Trim(objret.HOD)
                .Col = ActCol + 8
                .Row = Actrow + 1
                .Col = ActCol
                .Focus()
            End If
        End With

    End Sub

    ''' <summary>
    ''' Takes the grid as a parameter so it can serve any spread. The chosen colour's description
    ''' goes into the target cell and its id into CellTag.
    ''' </summary>
    Private Sub ColorHelp(ByVal GridName As AxFPSpread.AxvaSpread, _
    Optional ByVal StrDefText As String = "", _
    Optional ByVal Actrow As Integer = 1, Optional ByVal ActCol As Integer = 1)
        Dim objsea As New clsGblSearch
        Dim strcondition As String
        Dim objret As New clsGblSearch.ColorType
        strcondition = " And ColorId in (0"
        strcondition = strcondition + ")"
        objret = objsea.ColorMaster(strcondition, "Color Master", "", 0)
        If objret.Ret Then
            With GridName
                .Row = Actrow : .Col = ActCol
                .Text = Trim(objret.ColorDesc)
                .CellTag = Val(objret.ColorId)
            End With
        End If
        objret = Nothing
        objsea = Nothing
    End Sub

    ''' <summary>
    ''' Same cell-filling pattern as ColorHelp, using the garment master seeded with the cell's
    ''' text.
    ''' </summary>
    Private Sub GarmentMstHelp(ByVal GridName As AxFPSpread.AxvaSpread, _
    Optional ByVal StrDefText As String = "", _
    Optional ByVal Actrow As Integer = 1, Optional ByVal ActCol As Integer = 1)
        Dim objret As New clsGblSearch.GarmentType
        Dim objsea As New clsGblSearch
        objret = objsea.GarmentMaster(Trim(StrDefText), False, "", "")
        If objret.Ret Then
            With GridName
                .Row = Actrow : .Col = ActCol
                .Text = Trim(objret.Garment)
                .CellTag = Val(objret.GarmentId)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the stylish master: the description goes into the cell and the id into
    ''' CellTag.
    ''' </summary>
    Private Sub StylishHelp(ByVal GridName As AxFPSpread.AxvaSpread, _
    Optional ByVal StrDefText As String = "", _
    Optional ByVal Actrow As Integer = 1, Optional ByVal ActCol As Integer = 1)
        Dim ObjRet As New clsGblSearch.StylishType
        Dim ObjSearch As New clsGblSearch
        ObjRet = ObjSearch.StylishMaster(Trim(StrDefText))
        With GridName
            If ObjRet.Ret Then
                .Row = Actrow : .Col = ActCol
                .Text = Trim(ObjRet.StylishDesc)
                .CellTag = Val(ObjRet.StylishId)
            End If
        End With
        ObjRet = Nothing
    End Sub

#End Region

#Region "Change Tracking"
    ''' <summary>
    ''' Builds the log table schema with string columns only. LoadHeadervalues depends on these
    ''' exact column names.
    ''' </summary>
    Public Function CreateHeaderTable() As DataTable
        Dim tbl As New DataTable("tbldellog")
        With tbl
            .Columns.Add("UserName", Type.GetType("System.String"))
            .Columns.Add("FormName", Type.GetType("System.String"))
            .Columns.Add("TranDesc", Type.GetType("System.String"))
            .Columns.Add("Machine", Type.GetType("System.String"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
            .Columns.Add("ReadFlag", Type.GetType("System.String"))
            .Columns.Add("ReadUser", Type.GetType("System.String"))
            .Columns.Add("Reason", Type.GetType("System.String"))
        End With
        Return tbl
    End Function

    ''' <summary>
    ''' Appends one log row to the caller's table. It is marked unread ("N") with no reader, and its
    ''' reason comes from StrReason.
    ''' </summary>
    Public Function LoadHeadervalues(ByRef HeadDt As DataTable)
        Dim row As DataRow
        row = HeadDt.NewRow
        row.Item("UserName") = gblUserDet.strUserName
        row.Item("FormName") = "Sample"
        row.Item("TranDesc") = "Samp No:" & txtCutSlipNo.Text & " Buyer:" & txtBuyer.Text
        row.Item("Machine") = Environment.MachineName
        row.Item("Remarks") = "Samp Dt:" & txtCutSlipDt.Text
        row.Item("ReadFlag") = "N"
        row.Item("ReadUser") = ""
        row.Item("Reason") = StrReason
        HeadDt.Rows.Add(row)
    End Function

#End Region

    ''' <summary>
    ''' Dispatches on the clicked button's Tag. Add and Edit set OpType and unlock the detail
    ''' controls. Delete and Save share SampleCutSlipSAve, so OpType is set to "Delete" before that
    ''' call. Mode and Print act only after a Yes answer.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        With e.Button
            Select Case .Tag
                Case "Add"
                    OpType = "New"
                    ' Ena_Head(False) makes company, country and importer editable for a new slip,
                    ' and the entering user is recorded in lblUser.
                    Ena_Head(False)
                    Ena_Det(True)
                    OptKnitted.Checked = False
                    OptKnitted.Enabled = False
                    KnittedFrame.Enabled = False
                    OptWoven.Checked = True
                    If txtFabType.Enabled Then txtFabType.Focus()
                    txtCutSlipDt.Enabled = True
                    lblUser.Text = Trim(gblUserName)
                    lblUser.Tag = Val(gblUserId)
                    ToolbarWhenAdd(tbrGeneral)
                    txtBuyer.Focus()

                Case "Edit"
                    OpType = "Edit"
                    ' In edit mode the header stays read-only, and the slip number and date are
                    ' disabled so the slip's key fields cannot change.
                    Ena_Head(True)
                    Ena_Det(True)
                    txtStyle.ReadOnly = False

                    OptKnitted.Enabled = False
                    txtCutSlipNo.Enabled = False
                    txtCutSlipDt.Enabled = False
                    ToolbarWhenAdd(tbrGeneral)

                Case "Delete"
                    OpType = "Delete"
                    If MsgBox("Do U Want Delete? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    SampleCutSlipSAve()
                    ' After a delete the form is returned to its idle state.
                    Init()
                Case "Exit"
                    Close()
                Case "Save"
                    SampleCutSlipSAve()
                Case "Mode"
                    If Not MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                        Init()
                        txtCutSlipNo.Focus()
                    End If
                Case "Print"
                    If Not MsgBox("Do U Want To Print ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                        cutsilpPrintBarcode()
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Once the company box is emptied its Tag is cleared too. CutSlipNoHelp and StyleHelp filter
    ''' on Val(txtCompany.Tag), so a stale id would otherwise keep narrowing their lists.
    ''' </summary>
    Private Sub txtCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        If Len(txtCompany.Text) = 0 Then
            txtCompany.Tag = "" : Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' KeyPress fires before the typed character reaches the box, so the Tag is cleared when a key
    ''' is pressed while the box is still empty.
    ''' </summary>
    Private Sub txtCountry_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCountry.KeyPress
        If Len(txtCountry.Text) = 0 Then
            txtCountry.Tag = "" : Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' When the active row's barcode cell is blank, the dependent fabric cells and the barcode
    ''' CellTag are reset, so the row does not keep details from a previous barcode.
    ''' </summary>
    Private Sub grdFabDetails_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyUpEvent) Handles grdFabDetails.KeyUpEvent
        With grdFabDetails
            .Row = .ActiveRow : .Col = 2
            If .Text = "" Then
                .Row = .ActiveRow : .Col = 2 : .Text = "" : .CellTag = 0
                .Row = .ActiveRow : .Col = 3 : .Text = ""
                .Row = .ActiveRow : .Col = 4 : .Text = ""
                .Row = .ActiveRow : .Col = 5 : .Text = ""
                .Row = .ActiveRow : .Col = 6 : .Text = ""
                .Row = .ActiveRow : .Col = 8 : .Text = ""
                .Row = .ActiveRow : .Col = 7 : .Text = ""
            End If
        End With
    End Sub

End Class
