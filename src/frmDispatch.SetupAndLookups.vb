' Sets up and drives the sample dispatch form. It clears and enables the header and detail
' controls, runs lookup dialogs that fill text boxes, fills garment grid rows from barcode
' lookups, builds an audit header row, and routes toolbar buttons. Each lookup puts the display
' value in a control's Text and the record id in its Tag. Later lookups read those Tags: the
' company Tag filters the cut-slip and style searches, and the cut-slip Tag filters the grid's
' barcode help. On load the form either opens an existing record read-only or calls Init. Toolbar
' buttons then set OpType before the shared save routine runs.
Option Strict Off
Option Explicit On

Partial Public Class frmDispatch
    Inherits System.Windows.Forms.Form
#Region "Constant Declaration "
#End Region

#Region "Initialization Of Combo Box,Clearing Text ,Enabling/Disabling "

    ''' <summary>
    ''' Blanks each header field's Text and, where lookups use it, its Tag. Clearing only the Text
    ''' would leave an old id paired with an empty box. Date and time are reset to the current
    ''' moment rather than blanked.
    ''' </summary>
    Private Sub ClearText()
        txtCompany.Text = ""
        txtCompany.Tag = ""
        lblUser.Text = ""
        lblUser.Tag = ""
        txtBuyer.Text = ""
        txtBuyer.Tag = ""
        txtSampleType.Text = ""
        txtSampleType.Tag = ""
        txtGarDesc.Text = ""
        txtGarDesc.Tag = ""
        txtCountry.Text = ""
        txtCountry.Tag = ""
        txtStyle.Text = ""
        txtStyle.Tag = ""
        txtDispatchNo.Text = ""
        txtDispatchNo.Tag = ""
        txtDispatchDt.Text = Today
        ' Uses a 24-hour pattern, so 2:05:09 PM shows as 14:05:09.
        txtSampTime.Text = Format(Now, "HH:mm:ss")
        txtWarp.Text = ""
        txtDispatchTo.Text = ""
        txtDispatchTo.Tag = ""
        txtCutNo.Tag = ""
        txtCutNo.Text = ""
        txtSeason.Text = ""
        txtFabType.Text = ""
        txtGSM.Text = ""
        txtWgt.Text = ""
        txtJobNo.Text = ""
        txtImporter.Text = ""
        txtImporter.Tag = ""
        txtAgent.Text = ""
        txtLabel.Text = ""
        OptKnitted.Checked = False
        ' Setting MaxRows to 0 drops every existing row and its contents, and setting it to 50
        ' recreates empty rows, so the grid is emptied without looping over cells.
        grdGarmentDetails.MaxRows = 0
        grdGarmentDetails.MaxRows = 50
    End Sub
    ''' <summary>
    ''' The flag goes straight to ReadOnly, so True locks these four header boxes and False unlocks
    ''' them, the opposite sense of Ena_Det.
    ''' </summary>
    Private Sub Ena_Head(ByVal Ena As Boolean)
        txtCompany.ReadOnly = Ena
        txtCountry.ReadOnly = Ena
        txtImporter.ReadOnly = Ena
        txtSeason.ReadOnly = Ena
    End Sub
    ''' <summary>
    ''' True enables the garment tab, fabric options, labels and dispatch number box; False disables
    ''' them.
    ''' </summary>
    Private Sub Ena_Det(ByVal Ena As Boolean)
        TabGarment.Enabled = Ena
        KnittedFrame.Enabled = Ena
        OptKnitted.Enabled = Ena
        OptWoven.Enabled = Ena
        txtLabel.Enabled = Ena
        Label2.Enabled = Ena
        Label20.Enabled = Ena
        lblcountry.Enabled = Ena
        txtDispatchNo.Enabled = Ena
    End Sub
    ''' <summary>
    ''' Returns the form to its idle state: no operation, change tracker cleared, header locked,
    ''' details disabled, and only the dispatch number box open so an existing record can be looked
    ''' up.
    ''' </summary>
    Private Sub Init()
        OpType = ""
        LabelTrackChanges.Tag = ""
        ClearText()
        Ena_Head(True)
        Ena_Det(False)
        ' These two lines must follow Ena_Det(False), which has just disabled txtDispatchNo.
        txtDispatchNo.ReadOnly = False
        txtDispatchNo.Enabled = True
        txtSampTime.Enabled = False
        ' Must come after ClearText, which blanked the company; it is reloaded from gblCompDet
        ' with its id in Tag.
        txtCompany.Text = gblCompDet.Company
        txtCompany.Tag = gblCompDet.CompanyId
        ToolbarWhenLoad(tbrGeneral)
        ' Forms opened with Tag "Approved" hide ToolBarButton1.
        If Me.Tag = "Approved" Then
            ToolBarButton1.Visible = False
        End If
        ' Woven is the default and the knitted option stays disabled until a toolbar action
        ' changes it.
        OptKnitted.Enabled = False
        OptWoven.Checked = True
        tbrGeneral.Buttons(8).Visible = False
    End Sub
#End Region

#Region "Retrieve Record "
    ''' <summary>
    ''' Treats the PreCostingRet dataset as pairs: table i holds data and the first cell of table
    ''' i+1 holds its name. With four tables, table 0 is named from table 1 and table 2 from table
    ''' 3. Non-empty data tables are copied into Dset under those names, and only "tblPreCostHdr" is
    ''' read. Its first row fills buyer, style and garment with text and numeric ids. The function
    ''' returns no value.
    ''' </summary>
    Private Function EditRetrive(ByVal intCostNo As Integer)
        Dim ClsWovenService As New WovenServ.WovenService
        Dim ReceivedXMLDoc As New Xml.XmlDocument, DataSetClaim As DataSet, Dset As DataSet
        Dim i As Integer
        DataSetClaim = New DataSet
        Dset = New DataSet
        Try
            Dset = New DataSet
            DataSetClaim = ClsWovenService.PreCostingRet(intCostNo, False)
            If DataSetClaim.Tables(0).Rows.Count = 0 Then Exit Function
            Try
                For i = 0 To DataSetClaim.Tables.Count - 1 Step 2
                    If DataSetClaim.Tables(i).Rows.Count > 0 Then
                        ' Skips a trailing unpaired table: with three tables, i = 2 needs Count >=
                        ' 4, so it is ignored instead of indexing past the end.
                        If DataSetClaim.Tables.Count >= i + 2 Then
                            DataSetClaim.Tables(i).TableName = Trim(DataSetClaim.Tables(i + 1).Rows(0)(0))
                            ' A DataTable can belong to only one DataSet, so adding the original
                            ' instead of a copy would throw while it still belongs to
                            ' DataSetClaim.
                            Dset.Tables.Add(DataSetClaim.Tables(i).Copy)
                        End If
                    End If
                Next
            Catch ex As Exception
            End Try

            ' If no header table came back, the buyer, style and garment fields keep their current
            ' values.
            If Not Dset.Tables.Contains("tblPreCostHdr") Then Exit Function
            With Dset.Tables("tblPreCostHdr").Rows(0)
                txtBuyer.Text = Trim(.Item("Buyer"))
                txtBuyer.Tag = Val(.Item("BuyerId"))
                txtStyle.Text = Trim(.Item("Style"))
                txtGarDesc.Tag = Val(.Item("GarmentId"))
                txtGarDesc.Text = Trim(.Item("Garment"))
            End With
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Function

    ''' <summary>
    ''' Loads the size assortment for an order as XML, converts it with cnvtToDs and fills
    ''' StrSizeCap from the ASize column. The array is sized to the row count and filled from index
    ''' 1, so index 0 stays empty. For example, rows S, M, L give StrSizeCap(1) = "S" through
    ''' StrSizeCap(3) = "L". It then loads the "Record" assortment into PODs.
    ''' </summary>
    Private Sub ReterivalIPo(ByVal lngOrderid As Long)
        Dim PODs As New DataSet, Dtb1 As New DataTable, i As Integer
        Dim ClsWovenService As New WovenServ.WovenService, ReceivedXMLDoc As New Xml.XmlDocument
        ReceivedXMLDoc.LoadXml(ClsWovenService.AssortRet(lngOrderid, "Size").OuterXml)
        PODs = New DataSet : Dtb1 = New DataTable("Test")
        PODs = cnvtToDs(ReceivedXMLDoc)
        If PODs.Tables.Count <> 0 Then
            ' With no size rows, a message is shown and StrSizeCap keeps its previous contents.
            If PODs.Tables(0).Rows.Count = 0 Then MsgBox("Records not Found", MsgBoxStyle.Information, Me.Text) : Exit Sub
            ReDim StrSizeCap(PODs.Tables(0).Rows.Count)
            For i = 0 To PODs.Tables(0).Rows.Count - 1
                With PODs.Tables(0).Rows(i)
                    StrSizeCap(i + 1) = .Item("ASize")
                End With
            Next
            ReceivedXMLDoc = New Xml.XmlDocument
            ReceivedXMLDoc.LoadXml(ClsWovenService.AssortRet(lngOrderid, "Record").OuterXml)
            PODs = New DataSet
            PODs = cnvtToDs(ReceivedXMLDoc)
        End If
    End Sub
#End Region

#Region "Tex Box Got Focus Events"
    ''' <summary>
    ''' gblBlnSampView chooses between two modes. View mode retrieves record gblCommonno, disables
    ''' editing and hides toolbar buttons 0 and 5. Otherwise Init prepares a blank form. The flag is
    ''' reset to False after use so the next opening starts in normal mode. Me.Show runs first so
    ''' the form is visible during retrieval.
    ''' </summary>
    Private Sub frmSample_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GuIdentity = "T"
        If gblBlnSampView Then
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

    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        ' Enter or F2 opens the company search.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Supplier()
        End If
    End Sub

    ''' <summary>
    ''' Opens the company search seeded with the typed text. Only a confirmed pick (Ret True)
    ''' updates the name and id, and focus moves on only if the buyer box is editable.
    ''' </summary>
    Private Sub Supplier()
        Dim objCompanyType As clsGblSearch.CompanyType, ObjSearch As clsGblSearch
        ObjSearch = New clsGblSearch : objCompanyType = New clsGblSearch.CompanyType
        objCompanyType = ObjSearch.CompanyHelp(Trim(txtCompany.Text))
        If objCompanyType.Ret = True Then
            txtCompany.Text = Trim(objCompanyType.Company)
            txtCompany.Tag = Val(objCompanyType.CompanyId)
            If txtBuyer.ReadOnly = False Then txtBuyer.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Searches buyers by the text in txtBuyer and writes the chosen buyer and id into the
    ''' dispatch-to box, plus the buyer's agent, then moves to the cut number.
    ''' </summary>
    Private Sub BuyerHelp()
        Dim objSearch As New clsGblSearch, objBuyer As New clsGblSearch.BuyerType
        objBuyer = objSearch.BuyerHelp(Trim(txtBuyer.Text), True, 0)
        If objBuyer.Ret = True Then
            txtDispatchTo.Text = Trim(objBuyer.Buyer)
            txtDispatchTo.Tag = Val(objBuyer.BuyerId)
            txtAgent.Text = Trim(objBuyer.Agent)
            txtCutNo.Focus()
        End If
    End Sub

    Private Sub SeasonHelp()
        Dim ObjSearch As New clsGblSearch
        Dim objSeasonType As New clsGblSearch.SeasonType

        objSeasonType = ObjSearch.SeasonMaster(Trim(txtSeason.Text))
        If objSeasonType.Ret = True Then
            txtSeason.Text = Trim(objSeasonType.Season)
            txtSeason.Tag = Val(objSeasonType.SeasonId)
        End If
    End Sub

    ''' <summary>
    ''' Restricts the search to the current company when its Tag is non-zero; Tag 3 gives " And
    ''' SC.Company_id=3". Val keeps only the numeric id in the string. A pick fills cut slip, buyer,
    ''' sample type, style, garment and company, so the company can be replaced by the cut slip's
    ''' own.
    ''' </summary>
    Private Sub CutSlipNoHelp()
        Dim ObjSearch As New clsGblSearch
        Dim SCond As String
        Dim objSample As New clsGblSearch.SampleCutSlipType

        SCond = ""
        If Val(txtCompany.Tag) <> 0 Then
            SCond = SCond & " And SC.Company_id=" & Val(txtCompany.Tag)
        End If

        objSample = ObjSearch.SampleCutSlipHelp(Trim(txtDispatchNo.Text), SCond)
        If objSample.Ret = True Then
            txtCutNo.Tag = objSample.SCutSlipId
            txtCutNo.Text = objSample.SCutSlipNo
            txtBuyer.Tag = objSample.BuyerId
            txtBuyer.Text = objSample.Buyer
            txtSampleType.Tag = objSample.STypeId
            txtSampleType.Text = objSample.SampleType
            txtStyle.Tag = objSample.StylishId
            txtStyle.Text = objSample.Style
            txtGarDesc.Text = objSample.Garment
            txtGarDesc.Tag = objSample.GarmentId
            txtCompany.Tag = objSample.Company_id
            txtCompany.Text = objSample.Company
            txtStyle.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same buyer search as BuyerHelp but fills the importer box and moves to country.
    ''' </summary>
    Private Sub ImporterHelp()
        Dim objBuyer As clsGblSearch.BuyerType, objsearch As New clsGblSearch
        objBuyer = New clsGblSearch.BuyerType
        objBuyer = objsearch.BuyerHelp(Trim(txtImporter.Text), True, 0)
        If objBuyer.Ret = True Then
            txtImporter.Text = Trim(objBuyer.Buyer)
            txtImporter.Tag = Val(objBuyer.BuyerId)
            txtCountry.Focus()
        End If
    End Sub

    Private Sub txtCountry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCountry.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Countryhelp()
        End If
    End Sub

    Private Sub Countryhelp()
        Dim ObjSearch As New clsGblSearch
        Dim ObjCountry As New clsGblSearch.CountryType

        ObjCountry = ObjSearch.CountryMaster(Trim(txtCountry.Text), "Country Master", "", 0L)
        If ObjCountry.Ret = True Then
            txtCountry.Text = Trim(ObjCountry.Country)
            ' The country id is kept as trimmed text, while most other lookups store a Val number.
            txtCountry.Tag = Trim(ObjCountry.CountryId)
        End If
    End Sub

    Private Sub GarmentHelp()
        Dim ObjSearch As New clsGblSearch
        Dim objGarmentType As New clsGblSearch.GarmentType

        objGarmentType = ObjSearch.GarmentMaster(Trim(txtGarDesc.Text), False, "", "")
        If objGarmentType.Ret = True Then
            txtGarDesc.Text = Trim(objGarmentType.Garment)
            txtGarDesc.Tag = Val(objGarmentType.GarmentId)
        End If
    End Sub

    ''' <summary>
    ''' SStr starts as Nothing, and concatenating onto Nothing gives just the added text. Company 2
    ''' and buyer 15 give " And H.Company_id=2 And D.BuyerId=15". With neither Tag set, Nothing is
    ''' passed. The style Tag receives FabRecDtlid.
    ''' </summary>
    Private Sub StyleHelp()
        Dim ObjGblSearch As New clsGblSearch
        Dim ObjOption As clsGblSearch.FabRecStyleType, SStr As String

        ObjOption = New clsGblSearch.FabRecStyleType
        If Val(txtCompany.Tag) <> 0 Then
            SStr = SStr & " And H.Company_id=" & Val(txtCompany.Tag)
        End If
        If Val(txtBuyer.Tag) <> 0 Then
            SStr = SStr & " And D.BuyerId=" & Val(txtBuyer.Tag)
        End If
        ObjOption = ObjGblSearch.FabRecStyle(Trim(txtStyle.Text), SStr)

        If ObjOption.Ret = True Then
            txtStyle.Tag = Val(ObjOption.FabRecDtlid)
            txtStyle.Text = Trim(ObjOption.Style)
        End If
    End Sub

    ''' <summary>
    ''' A pick replaces the sample type text and stores its numeric id in Tag.
    ''' </summary>
    Private Sub SampleTypeHelp()
        Dim ObjSearch As New clsGblSearch
        Dim objSampleType As New clsGblSearch.SType

        objSampleType = ObjSearch.SampleTypeMaster(Trim(txtSampleType.Text))
        If objSampleType.Ret = True Then
            txtSampleType.Text = Trim(objSampleType.SampleType)
            txtSampleType.Tag = Val(objSampleType.STypeId)
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Key codes 113 and 13 are F2 and Enter, matching the text box handlers. Every key, these
    ''' included, is also passed to frmSample_KeyDown so form-level key handling still works inside
    ''' the grid.
    ''' </summary>
    Private Sub grdGarmentDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdGarmentDetails.KeyDownEvent
        If e.keyCode = 113 Or e.keyCode = 13 Then
            grdGarmentDetails.Row = grdGarmentDetails.ActiveRow
            GetGarmentDetails(Val(grdGarmentDetails.ActiveRow), Val(grdGarmentDetails.ActiveCol))
        End If
        Dim KeyAsc As New KeyEventArgs(e.keyCode)
        frmSample_KeyDown(sender, KeyAsc)
    End Sub

    ''' <summary>
    ''' Positions the grid on the given cell; only column 2 starts a lookup, and other columns do
    ''' nothing. Errors appear as a critical message, and no value is returned.
    ''' </summary>
    Private Function GetGarmentDetails(ByVal Actrow As Integer, ByVal ActCol As Integer)
        Dim LinCnt As Integer, StrDefaultText As String
        Dim Strsubgrid1 As String
        Try
            StrDefaultText = ""
            LinCnt = 0
            With grdGarmentDetails

                .Row = Actrow
                .Col = ActCol
                Select Case ActCol
                    Case 2
                        GarmentDetailHelp(Trim(.Text), Actrow, ActCol)
                End Select
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Function

    Private Sub GarmentDetailHelp(Optional ByVal StrDefText As String = "", Optional ByVal Actrow As Integer = 1, Optional ByVal ActCol As Integer = 1)
        Dim ObjSearch As New clsGblSearch
        Dim objBarcode As New clsGblSearch.GBarCodeType
        Dim LstrCond As String
        Dim Assortxml As String, AssortIdxml As String
        Dim spName As String
        Dim xmlParameter As WovenServ.SqlParameter
        Dim xmlParameters() As WovenServ.SqlParameter
        Dim ClsWovenService As New WovenServ.WovenService
        xmlParameter = New WovenServ.SqlParameter
        LstrCond = ""
        If Val(txtCutNo.Tag) <> 0 Then
            LstrCond = LstrCond & " and CD.SCutSlipId=" & Val(txtCutNo.Tag)
        End If
        xmlParameter.ParameterName = "@Strcond"
        xmlParameter.DbType = WovenServ.DbType.String
        xmlParameter.Value = LstrCond
        xmlParameters = New WovenServ.SqlParameter() {xmlParameter}
        Assortxml = ClsWovenService.FillDatasetFromProcedure("USPSampleCutSlipHelp", xmlParameters).OuterXml
        ' Reset to empty, so the barcode search runs without the cut slip filter built above.
        LstrCond = ""
        objBarcode = ObjSearch.GBarCoseRet(Trim(StrDefText), LstrCond, True, 1, "O")

        With grdGarmentDetails
            If objBarcode.Ret = True Then
                .Row = Actrow : .Col = ActCol - 1 : .Text = 1
                .Col = ActCol : .Text = Trim(objBarcode.Abarcode) : .CellTag = Val(objBarcode.SAssortDtlId)
                .Col = ActCol + 1 : .Text = Trim(objBarcode.Colour)
                .Col = ActCol + 2 : .Text = Trim(objBarcode.Size)
                .Col = ActCol + 3 : .Text = Trim(objBarcode.Qty)
                .Col = ActCol + 4 : .Text = Trim(objBarcode.BalQty)
                .Col = ActCol + 5
            End If
        End With

    End Sub
    ''' <summary>
    ''' Passes the condition " And ColorId in (0)" to ColorMaster; a pick writes the colour
    ''' description and id into the given cell of whichever grid is passed.
    ''' </summary>
    Private Sub ColorHelp(ByVal GridName As AxFPSpread.AxvaSpread, Optional ByVal StrDefText As String = "", Optional ByVal Actrow As Integer = 1, Optional ByVal ActCol As Integer = 1)
        Dim ObjSearch As New clsGblSearch
        Dim objColorType As New clsGblSearch.ColorType
        Dim LstrCond As String
        LstrCond = " And ColorId in (0"
        LstrCond = LstrCond & ")"
        objColorType = ObjSearch.ColorMaster(LstrCond, "Color Master", "", 0L)
        If objColorType.Ret = True Then
            With GridName
                .Row = Actrow : .Col = ActCol
                .Text = Trim(objColorType.ColorDesc) : .CellTag = Val(objColorType.ColorId)
            End With
        End If
        objColorType = New clsGblSearch.ColorType
        ObjSearch = Nothing
    End Sub
    ''' <summary>
    ''' A pick writes the garment name and id into the chosen cell of the passed grid.
    ''' </summary>
    Private Sub GarmentMstHelp(ByVal GridName As AxFPSpread.AxvaSpread, Optional ByVal StrDefText As String = "", Optional ByVal Actrow As Integer = 1, Optional ByVal ActCol As Integer = 1)
        Dim ObjSearch As clsGblSearch
        Dim objGarmentType As clsGblSearch.GarmentType
        objGarmentType = New clsGblSearch.GarmentType
        ObjSearch = New clsGblSearch
        objGarmentType = ObjSearch.GarmentMaster(Trim(StrDefText), False, "", "")

        If objGarmentType.Ret = True Then
            With GridName
                .Row = Actrow : .Col = ActCol
                .Text = Trim(objGarmentType.Garment) : .CellTag = Val(objGarmentType.GarmentId)
            End With
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as GarmentMstHelp, for stylish entries.
    ''' </summary>
    Private Sub StylishHelp(ByVal GridName As AxFPSpread.AxvaSpread, Optional ByVal StrDefText As String = "", Optional ByVal Actrow As Integer = 1, Optional ByVal ActCol As Integer = 1)
        Dim ObjSearch As clsGblSearch
        Dim objStylishType As New clsGblSearch.StylishType
        objStylishType = New clsGblSearch.StylishType
        ObjSearch = New clsGblSearch
        objStylishType = ObjSearch.StylishMaster(Trim(StrDefText))

        With GridName
            If objStylishType.Ret = True Then
                .Row = Actrow : .Col = ActCol
                .Text = Trim(objStylishType.StylishDesc) : .CellTag = Val(objStylishType.StylishId)
            End If
        End With
        objStylishType = New clsGblSearch.StylishType
        ObjSearch = Nothing
    End Sub

#Region "Function used to create header values"
    ''' <summary>
    ''' Builds an empty table "tbldellog" with eight string columns. LoadHeadervalues writes to
    ''' these exact names, so this must be called first and the names must match, or the row
    ''' assignments fail.
    ''' </summary>
    Public Function CreateHeaderTable() As DataTable
        Dim objDt As New DataTable("tbldellog")
        With objDt
            .Columns.Add("UserName", Type.GetType("System.String"))
            .Columns.Add("FormName", Type.GetType("System.String"))
            .Columns.Add("TranDesc", Type.GetType("System.String"))
            .Columns.Add("Machine", Type.GetType("System.String"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
            .Columns.Add("ReadFlag", Type.GetType("System.String"))
            .Columns.Add("ReadUser", Type.GetType("System.String"))
            .Columns.Add("Reason", Type.GetType("System.String"))
        End With
        Return objDt
    End Function
#End Region

#Region "Function used to load dataset"
    ''' <summary>
    ''' Appends one row describing the current record: user, fixed form name "Sample", unread flag
    ''' "N", empty read user and StrReason. Dispatch no "D12" with buyer "ABC" gives TranDesc "Samp
    ''' No:D12 Buyer:ABC". The row goes into the caller's table, and no value is returned.
    ''' </summary>
    Public Function LoadHeadervalues(ByRef HeadDt As DataTable)
        Dim dtRow As DataRow
        dtRow = HeadDt.NewRow
        dtRow("UserName") = gblUserDet.strUserName
        dtRow("FormName") = "Sample"
        dtRow("TranDesc") = "Samp No:" & txtDispatchNo.Text & " Buyer:" & txtBuyer.Text
        dtRow("Machine") = System.Environment.MachineName
        dtRow("Remarks") = "Samp Dt:" & txtDispatchDt.Text
        dtRow("ReadFlag") = "N"
        dtRow("ReadUser") = ""
        dtRow("Reason") = StrReason
        HeadDt.Rows.Add(dtRow)
    End Function
#End Region

    ''' <summary>
    ''' Routes by the button's Tag string. Add unlocks the header and details and stamps the current
    ''' user. Edit keeps the header locked and freezes dispatch number and date, but allows style
    ''' changes. Delete and Save call the same SampleDispatchSAve and differ here only in the OpType
    ''' set beforehand. Mode asks before discarding and then calls Init.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                OpType = "New"
                Ena_Head(False)
                Ena_Det(True)
                OptKnitted.Checked = False
                OptKnitted.Enabled = False
                KnittedFrame.Enabled = False
                OptWoven.Checked = True
                If txtFabType.Enabled = True Then txtFabType.Focus()
                txtDispatchDt.Enabled = True
                lblUser.Text = Trim(gblUserName)
                lblUser.Tag = Val(gblUserId)
                ToolbarWhenAdd(tbrGeneral)
                txtDispatchTo.Focus()
            Case "Edit"
                OpType = "Edit"
                Ena_Head(True) : Ena_Det(True)
                txtStyle.ReadOnly = False
                OptKnitted.Enabled = False
                txtDispatchNo.Enabled = False
                txtDispatchDt.Enabled = False
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                OpType = "Delete"
                ' Confirmation comes after OpType is set, so answering No returns without saving
                ' or resetting.
                If MsgBox("Do U Want Delete? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                SampleDispatchSAve()
                Init()
            Case "Exit"
                Me.Close()
            Case "Save"
                SampleDispatchSAve()
            Case "Mode"
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Init()
                txtDispatchNo.Focus()
        End Select
    End Sub

    Private Sub txtCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        ' A blank box must not keep an old id, because StyleHelp and CutSlipNoHelp filter on Val
        ' of this Tag, and Val("") = 0 means no filter.
        If Len(txtCompany.Text) = 0 Then txtCompany.Tag = ""
    End Sub

    Private Sub txtCountry_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCountry.KeyPress
        ' Clears the country id when the box is empty at the moment a key is pressed.
        If Len(txtCountry.Text) = 0 Then txtCountry.Tag = ""
    End Sub

    ''' <summary>
    ''' When the barcode in column 2 of the active row is empty, its CellTag id and columns 3 to 7
    ''' are cleared, so colour, size and quantities never stay behind without a barcode. The flag in
    ''' column 1 is left as it is.
    ''' </summary>
    Private Sub grdGarmentDetails_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyUpEvent) Handles grdGarmentDetails.KeyUpEvent
        With grdGarmentDetails
            .Row = .ActiveRow : .Col = 2
            If .Text = "" Then
                .Row = .ActiveRow : .Col = 2
                .Text = "" : .CellTag = 0
                .Row = .ActiveRow : .Col = 3
                .Text = ""
                .Row = .ActiveRow : .Col = 4
                .Text = ""
                .Row = .ActiveRow : .Col = 5
                .Text = ""
                .Row = .ActiveRow : .Col = 6
                .Text = ""
                .Row = .ActiveRow : .Col = 7
                .Text = ""
            End If
        End With
    End Sub
End Class
