' Searches fabric goods-received records against the filters on this form, then either lists them
' in a spreadsheet grid or opens them as a printable report. View and FabricReceiptPrint each
' build the same SQL condition text from the filter boxes and pass it as the one @Strcond
' parameter to the uspFabricGRNREport procedure through WovenService. The lookup helpers fill the
' filter boxes, keeping the display text in Text and, for most boxes, a numeric id in Tag. View
' also stores hidden ids in two grid cells of each row, and the image-button handler later reads
' them back to fetch and show a swatch picture.
Imports Target.WovenServ
Imports Microsoft.Reporting.WinForms

Public Class FabricGRNReport
    ''' <summary>
    ''' One-based column positions in GridDetails; View writes each row through these, and the
    ''' ButtonClicked handler relies on ColIPO_Style and colfabComp holding the row's hidden ids.
    ''' </summary>
    Public Const ColGRNNo_Date As Integer = 1
    Public Const ColChallanRef As Integer = 2
    Public Const ColChallanDate As Integer = 3
    Public Const ColGatePassNo As Integer = 4
    Public Const ColSupplier As Integer = 5
    Public Const colBuyerGrp As Integer = 6
    Public Const colBuyer As Integer = 7
    Public Const colDivision As Integer = 8
    Public Const ColSampleType As Integer = 9
    Public Const ColIPO_Style As Integer = 10
    Public Const colSeason As Integer = 11
    Public Const ColHOD As Integer = 12
    Public Const colFabricType As Integer = 13
    Public Const colFabricQuality As Integer = 14
    Public Const colfabComp As Integer = 15
    Public Const colGSM As Integer = 16
    Public Const colWidth As Integer = 17
    Public Const colcolor As Integer = 18
    Public Const colReceivedQty As Integer = 19
    Public Const colUnit As Integer = 20
    Public Const ColStoreNo As Integer = 21
    Public Const colPreparedBy As Integer = 22
    ''' <summary>
    ''' View writes no text to this column; clicking its button is what loads the swatch image in
    ''' GridDetails_ButtonClicked.
    ''' </summary>
    Public Const colImage As Integer = 23
    Public Const colRemarks As Integer = 24
    ''' <summary>
    ''' The current swatch image and the stream it was decoded from, kept together so the stream
    ''' stays open as long as the image is in use and both can be disposed before the next swatch
    ''' replaces them.
    ''' </summary>
    Private TempImg As System.Drawing.Image
    Private TempImgStream As IO.MemoryStream

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        View()
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Clear()
    End Sub
    ''' <summary>
    ''' Resets every filter to its empty state, so View and FabricReceiptPrint add no conditions
    ''' except the open/closed flag and the date range; it is also called from the form's Load
    ''' handler.
    ''' </summary>
    Private Sub Clear()
        txtChellanRef.Text = ""
        txtChellanRef.Tag = ""
        rbYet.Checked = True
        txtBuyer.Tag = ""
        txtBuyer.Text = ""
        txtReceivedFrom.Text = ""
        txtReceivedFrom.Tag = ""
        txtSampleType.Text = ""
        txtSampleType.Tag = ""
        txtStyle.Text = ""
        txtStyle.Tag = ""
        txtGDNNo.Text = ""
        txtGDNNo.Tag = ""
        txtFabricType.Text = ""
        txtFabricType.Tag = ""
        txtfabCompo.Text = ""
        txtfabCompo.Tag = ""
        txtGsm.Text = ""
        txtGsm.Tag = ""
        txtWidth.Text = ""
        txtColor.Text = ""
        txtDivision.Text = ""
        txtDivision.Tag = ""
        txtSeason.Text = ""
        txtSeason.Tag = ""
        pnlImage.Visible = False
        ' Default range is the month up to gDate, e.g. gDate 15 March gives 15 February to 15
        ' March.
        dtpFromDate.Text = CDate(gDate).AddMonths(-1)
        dtpToDate.Text = CDate(gDate)
        ' Dropping MaxRows to zero discards the rows already in the grid, and setting it back to
        ' 16 leaves an empty grid of the usual size; the same pair of steps is used wherever a
        ' search finds nothing.
        GridDetails.MaxRows = 0
        GridDetails.MaxRows = 16
        ' Index 0 is the entry that View and FabricReceiptPrint treat as no fabric-type filter.
        CmbFabricType.SelectedIndex = 0
        txtReceivedQty.Text = ""
    End Sub
    ''' <summary>
    ''' Builds the condition text from the filters, runs the report procedure and fills one grid row
    ''' per returned record, then shows the summed received quantity.
    ''' </summary>
    Private Sub View()
        Dim PSqlParameters(0) As SqlParameter
        Dim PSqlParameter As SqlParameter
        Dim PStrCond As String
        Dim Rowcount As Integer
        Dim xmlstr As String
        Dim TotalReceivedQty As Double
        Try
            Dim WovenService As New WovenService

            PSqlParameter = New SqlParameter

            ' When the company tag is zero PStrCond is still unset, but VB concatenation treats an
            ' unset string as empty, so the later appends still produce a valid condition starting
            ' with " and".
            If Val(txtCompany.Tag) <> 0 Then PStrCond = " and fh.Company_id= " & Val(txtCompany.Tag)
            ' Single quotes in typed text are doubled so the value stays one SQL string literal.
            If Trim(txtChellanRef.Text) <> "" Then PStrCond = PStrCond + " and fh.ChallanRef= '" & Replace(Trim(txtChellanRef.Text), "'", "''") & "'"
            ' Exactly one of the closed conditions is always added; with rbYet checked, as Clear
            ' sets it, only records with Closed = 'N' are returned.
            If rbClosed.Checked = True Then PStrCond = PStrCond + " and fh.Closed= 'Y' " Else PStrCond = PStrCond + " and fh.Closed= 'N' "
            If Val(txtBuyer.Tag) <> 0 Then PStrCond = PStrCond + " and fd.BuyerId= " & Val(txtBuyer.Tag)
            If Val(txtReceivedFrom.Tag) <> 0 Then PStrCond = PStrCond + " and fh.SupplierId = " & Val(txtReceivedFrom.Tag)

            If Trim(txtSampleType.Text) <> "" Then PStrCond = PStrCond + " and fd.Sample_Type= '" & Replace(Trim(txtSampleType.Text), "'", "''") & "'"
            If Trim(txtStyle.Text) <> "" Then PStrCond = PStrCond + " and fd.Style = '" & Replace(Trim(txtStyle.Text), "'", "''") & "'"
            If Val(txtFabricType.Tag) <> 0 Then PStrCond = PStrCond + " and fd.Fabric_Type= " & Val(txtFabricType.Tag)

            ' The GSM and Width filters below use Val of the typed text, so an entry of 0 or a
            ' non-numeric entry adds no condition.
            If Val(txtfabCompo.Tag) <> 0 Then PStrCond = PStrCond + "  and FabComp= " & Val(txtfabCompo.Tag)
            If Val(txtGsm.Text) <> 0 Then PStrCond = PStrCond + "  and GSM=" & Val(txtGsm.Text)
            If Val(txtWidth.Text) <> 0 Then PStrCond = PStrCond + "  and Width=" & Val(txtWidth.Text)
            If Trim(txtColor.Text) <> "" Then PStrCond = PStrCond + " and Color = '" & Replace(Trim(txtColor.Text), "'", "''") & "'"

            If Val(txtDivision.Tag) <> 0 Then PStrCond = PStrCond + " and fd.DivisionId= " & Val(txtDivision.Tag)
            ' Unlike the other id filters, the season tag text is appended as it stands rather
            ' than through Val.
            If Val(txtSeason.Tag) <> 0 Then PStrCond = PStrCond + " and fd.Seasonid= " + Trim(txtSeason.Tag)
            ' Any selection other than index 0 filters on the selected item's text.
            If CmbFabricType.SelectedIndex <> 0 Then PStrCond = PStrCond + " and fd.FabricTypeNew= '" & Trim(CmbFabricType.SelectedItem).ToString & "'"

            ' SQL Server style 112 renders the receipt date as yyyymmdd text, so this BETWEEN
            ' compares strings and gives correct ranges only when DtToYMD returns that same
            ' eight-digit form.
            PStrCond = PStrCond + " and convert(varchar(10),fh.Receiveddate,112) between '" & DtToYMD(dtpFromDate.Text) & "' and '" & DtToYMD(dtpToDate.Text) & "'"

            ' The whole filter travels as one string parameter; the procedure is expected to
            ' append it to its own WHERE clause.
            PSqlParameter.ParameterName = "@Strcond"
            PSqlParameter.DbType = WovenServ.DbType.String
            PSqlParameter.Value = PStrCond
            PSqlParameters(0) = PSqlParameter
            ' The service returns the dataset as XML, which GetDataSet turns back into a DataSet
            ' held in the form's DS variable.
            xmlstr = WovenService.FillDatasetFromProcedure("uspFabricGRNREport", PSqlParameters).OuterXml
            DS = GetDataSet(xmlstr)
            ' A missing dataset, no tables, or an empty first table each give the same message and
            ' an emptied 16-row grid before leaving.
            If DS Is Nothing Then
                MsgBox("Record not found", MsgBoxStyle.Critical, Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16
                Exit Sub
            End If
            If DS.Tables.Count <= 0 Then
                MsgBox("Record not found", MsgBoxStyle.Critical, Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16
                Exit Sub
            End If
            If DS.Tables(0).Rows.Count = 0 Then
                MsgBox("Record not found", MsgBoxStyle.Critical, Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16
                Exit Sub
            End If
            ' The grid is resized to the exact record count; spread rows are one-based, so dataset
            ' row Rowcount goes to grid row Rowcount + 1, and Row is set again before each Col
            ' because every .Text and .CellTag write targets the current Row/Col pair.
            With GridDetails
                .MaxRows = DS.Tables(0).Rows.Count
                For Rowcount = 0 To DS.Tables(0).Rows.Count - 1
                    .Row = Rowcount + 1
                    .Col = 1
                    ' Column 1 is ColGRNNo_Date; the GRN number and date are joined as "number -
                    ' date".
                    .Text = Trim(DS.Tables(0).Rows(Rowcount).Item("Grn_No")) + " - " + Trim(DS.Tables(0).Rows(Rowcount).Item("Grn_Date"))
                    .Row = Rowcount + 1
                    .Col = ColChallanRef
                    .Text = Trim(DS.Tables(0).Rows(Rowcount).Item("ChallanRef"))
                    .Row = Rowcount + 1
                    .Col = ColChallanDate
                    .Text = Trim(DS.Tables(0).Rows(Rowcount).Item("Receiveddate"))
                    .Row = Rowcount + 1
                    .Col = ColGatePassNo
                    .Text = Trim(DS.Tables(0).Rows(Rowcount).Item("GatePass"))
                    .Row = Rowcount + 1
                    .Col = ColSupplier
                    .Text = Trim(DS.Tables(0).Rows(Rowcount).Item("AccName"))
                    .Row = Rowcount + 1
                    .Col = colBuyerGrp
                    .Text = Trim(DS.Tables(0).Rows(Rowcount).Item("BuyerGroup"))
                    .Row = Rowcount + 1
                    .Col = colBuyer
                    .Text = Trim(DS.Tables(0).Rows(Rowcount).Item("Buyer"))
                    .Row = Rowcount + 1
                    .Col = colDivision
                    .Text = Trim(DS.Tables(0).Rows(Rowcount).Item("Division"))
                    .Row = Rowcount + 1
                    .Col = ColSampleType
                    .Text = Trim(DS.Tables(0).Rows(Rowcount).Item("SampleType"))
                    .Row = Rowcount + 1
                    .Col = ColIPO_Style
                    .Text = Trim(DS.Tables(0).Rows(Rowcount).Item("Ipo_No")) + " / " + Trim(DS.Tables(0).Rows(Rowcount).Item("Style"))
                    ' Hidden id on the IPO/Style cell; GridDetails_ButtonClicked reads it back as
                    ' the first key for the swatch image lookup.
                    .CellTag = Val(Trim(DS.Tables(0).Rows(Rowcount).Item("FabRecDtlid")))
                    .Row = Rowcount + 1
                    .Col = colSeason
                    .Text = Trim(DS.Tables(0).Rows(Rowcount).Item("Season"))
                    .Row = Rowcount + 1
                    .Col = ColHOD
                    .Text = Trim(DS.Tables(0).Rows(Rowcount).Item("HOD"))
                    .Row = Rowcount + 1
                    .Col = colFabricType
                    .Text = Trim(DS.Tables(0).Rows(Rowcount).Item("FabricTypeNew"))

                    .Row = Rowcount + 1
                    .Col = colFabricQuality
                    .Text = Trim(DS.Tables(0).Rows(Rowcount).Item("FabricType"))
                    .Row = Rowcount + 1
                    .Col = colfabComp
                    .Text = Trim(DS.Tables(0).Rows(Rowcount).Item("FabComp"))
                    ' Hidden Sno on the composition cell, the second key passed to
                    ' SwatchImageRetrive.
                    .CellTag = Val(DS.Tables(0).Rows(Rowcount).Item("Sno"))
                    .Row = Rowcount + 1
                    .Col = colGSM
                    ' GSM and Width go through Val, so a null or non-numeric value shows as 0
                    ' instead of text.
                    .Text = Val(DS.Tables(0).Rows(Rowcount).Item("GSM"))

                    .Row = Rowcount + 1
                    .Col = colWidth
                    .Text = Val(DS.Tables(0).Rows(Rowcount).Item("Width"))

                    .Row = Rowcount + 1
                    .Col = colcolor
                    .Text = Trim(DS.Tables(0).Rows(Rowcount).Item("Color"))

                    .Row = Rowcount + 1
                    .Col = colReceivedQty
                    ' Each row shows three decimals, while the running total below keeps the
                    ' unrounded values.
                    .Text = Format(Val(DS.Tables(0).Rows(Rowcount).Item("Qty_Received")), "#0.000")
                    TotalReceivedQty = TotalReceivedQty + Val(DS.Tables(0).Rows(Rowcount).Item("Qty_Received"))

                    .Row = Rowcount + 1
                    .Col = colUnit
                    .Text = Trim(DS.Tables(0).Rows(Rowcount).Item("UOMDesc"))

                    .Row = Rowcount + 1
                    .Col = ColStoreNo
                    .Text = Trim(DS.Tables(0).Rows(Rowcount).Item("Store_No"))

                    .Row = Rowcount + 1
                    .Col = colPreparedBy
                    .Text = Trim(DS.Tables(0).Rows(Rowcount).Item("UserName"))

                    .Row = Rowcount + 1
                    .Col = colRemarks
                    .Text = Trim(DS.Tables(0).Rows(Rowcount).Item("Remarks"))

                Next
            End With
            ' The total is shown with two decimals, e.g. rows of 1.2345 and 2 display as 1.235 and
            ' 2.000 but total 3.23.
            txtReceivedQty.Text = Format(TotalReceivedQty, "#0.00")
        Catch Ex As Exception
            ' Any failure, including a null in a column passed to Trim, ends the fill with the
            ' exception message, leaving the grid partly filled.
            MsgBox(Ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub lblChallanRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblChallanRef.Click
        challanhelp()
    End Sub
    ''' <summary>
    ''' Opens the supplier challan lookup limited to the current company; only the challan text is
    ''' taken back, because View filters on the text rather than the tag.
    ''' </summary>
    Private Sub challanhelp()
        Dim Ft As clsGblSearch.FabricReceiptType
        Dim aStrcond As String
        If Val(txtCompany.Tag) <> 0 Then aStrcond = aStrcond + " And company_id = " & Val(txtCompany.Tag)
        Dim Asearch As New clsGblSearch
        Ft = New clsGblSearch.FabricReceiptType

        Ft = Asearch.FabricReceiptHelp(Trim(txtChellanRef.Text), aStrcond, True, "")
        If Ft.Ret = True Then
            txtChellanRef.Text = Ft.ChallanRef
        End If
    End Sub

    Private Sub lblBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        BuyerHelp()
    End Sub
    ''' <summary>
    ''' On a cancelled lookup (Ret False) the buyer box keeps its previous text and id.
    ''' </summary>
    Private Sub BuyerHelp()
        Dim Bl As clsGblSearch.BuyerType
        Dim Asearch As New clsGblSearch
        Bl = Asearch.BuyerHelp(Trim(txtBuyer.Text), True, 0)
        If Bl.Ret = False Then
            Exit Sub
        End If
        txtBuyer.Text = Bl.Buyer
        txtBuyer.Tag = Bl.BuyerId
    End Sub

    Private Sub lblReceived_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblReceived.Click
        ReceivedHelp()
    End Sub
    ''' <summary>
    ''' Supplier lookup restricted to accounts of type F or U; the result is written without a Ret
    ''' check, so the box takes whatever name and id the returned structure holds.
    ''' </summary>
    Private Sub ReceivedHelp()
        Dim Gm As clsGblSearch.GenMasterType
        Dim Asearch As New clsGblSearch
        Gm = New clsGblSearch.GenMasterType
        Dim Astrcond As String
        Astrcond += " And AccType in ('F','U')"
        Gm = Asearch.GeneralMaster(Astrcond, "Suppliers", Trim(txtReceivedFrom.Text))
        txtReceivedFrom.Text = Trim(Gm.AccName)
        txtReceivedFrom.Tag = Val(Gm.AccId)
    End Sub

    Private Sub lblsampleType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblsampleType.Click
        sampleHelp()
    End Sub
    ''' <summary>
    ''' Sample type is filtered by its text only; an exception while reading the lookup result is
    ''' swallowed and leaves the box as it was.
    ''' </summary>
    Private Sub sampleHelp()
        Dim Ar As clsGblSearch
        Dim St As New clsGblSearch.SType
        St = New clsGblSearch.SType
        Ar = New clsGblSearch
        GridDetails.Row = GridDetails.ActiveRow
        GridDetails.Col = 9
        St = Ar.SampleTypeMaster(Trim(txtSampleType.Text))
        Try
            txtSampleType.Text = St.SampleType
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblIpoNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblIpoNo.Click
        IpoHelp()
    End Sub
    ''' <summary>
    ''' IPO/style lookup limited to open IPOs of the logged-in company and, when one is chosen, the
    ''' selected buyer; View filters by the style text, while the IPO number goes to Tag.
    ''' </summary>
    Private Sub IpoHelp()
        Dim Bl As clsGblSearch
        Dim Astrcond As String
        Dim Ds As New clsGblSearch.IPONO
        Bl = New clsGblSearch
        Astrcond = ""
        If Val(gblCompDet.CompanyId) > 0 Then
            Astrcond = Astrcond & " and CompanyId=" & Val(gblCompDet.CompanyId)
        End If
        If Val(txtBuyer.Tag) > 0 Then
            Astrcond = Astrcond & " and BuyerID=" & Val(txtBuyer.Tag)
        End If

        Astrcond = Astrcond & " and Closed='N'"


        Ds = Bl.IPOHelp(Trim(txtStyle.Text), Astrcond, False, True, True, 3)
        ' Lets pending window messages be processed after the lookup dialog before the boxes are
        ' updated.
        System.Windows.Forms.Application.DoEvents()
        If Ds.Ret = True Then
            txtStyle.Text = Ds.Style
            txtStyle.Tag = Ds.Ipono
        End If


    End Sub

    Private Sub lblFabComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFabComp.Click
        FabCompHelp()
    End Sub
    ''' <summary>
    ''' Fabric composition lookup; the id placed in Tag is what View sends as the FabComp filter,
    ''' and the result is written without a Ret check.
    ''' </summary>
    Private Sub FabCompHelp()
        Dim Ar As clsGblSearch
        Dim Cs As New clsGblSearch.ContentType
        Cs = New clsGblSearch.ContentType
        Ar = New clsGblSearch
        Cs = Ar.ContentMaster(Trim(txtfabCompo.Text), True, "F", True)
        txtfabCompo.Text = Cs.Content
        txtfabCompo.Tag = Cs.ContentId
    End Sub

    Private Sub lblGDNNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGDNNo.Click
        GDNHelp()
    End Sub
    ''' <summary>
    ''' Gate delivery note lookup for the current company, writing the note number to Text and its
    ''' issue id to Tag only when a row is chosen.
    ''' </summary>
    Private Sub GDNHelp()
        Dim Fi As clsGblSearch.FabricIssueType
        Dim aStrcond As String
        If Val(txtCompany.Tag) <> 0 Then aStrcond = aStrcond + " And company_id = " & Val(txtCompany.Tag)
        Dim Asearch As New clsGblSearch
        Fi = New clsGblSearch.FabricIssueType

        Fi = Asearch.FabricIssueHelp(Trim(txtGDNNo.Text), aStrcond, True)
        If Fi.Ret = True Then
            txtGDNNo.Text = Trim(Fi.Gdn_no)
            txtGDNNo.Tag = Val(Fi.FabricIssue_id)
        End If
    End Sub
    ''' <summary>
    ''' Company name and id come from the global company details before Clear, so every search
    ''' starts filtered to the logged-in company.
    ''' </summary>
    Private Sub FabricGRNReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        txtCompany.Text = Trim(gblCompDet.Company)
        txtCompany.Tag = Val(gblCompDet.CompanyId)
        pnlImage.Visible = False
        Call Clear()
    End Sub

    Private Sub lblFabricType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFabricQuality.Click
        FabricType()
    End Sub
    ''' <summary>
    ''' Fabric quality lookup; its TypeId in Tag becomes the fd.Fabric_Type filter, and the result
    ''' is written without a Ret check.
    ''' </summary>
    Private Sub FabricType()
        Dim Ar As clsGblSearch
        Dim It As New clsGblSearch.ItemType
        It = New clsGblSearch.ItemType
        Ar = New clsGblSearch
        It = Ar.ItemTypeMaster(Trim(txtFabricType.Text), True, "F", True)
        txtFabricType.Text = It.ItemType
        txtFabricType.Tag = It.TypeId
    End Sub

    Private Sub lblGSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGSM.Click
        GSMHelp()
    End Sub
    ''' <summary>
    ''' GSM lookup opened with an empty search text; only the GSM value is copied into the box, and
    ''' View filters on its numeric value.
    ''' </summary>
    Private Sub GSMHelp()
        Dim Comp As New clsGblSearch
        Dim Astrcond As String
        Dim Ds As New clsGblSearch.ItemCodeType
        Ds = New clsGblSearch.ItemCodeType
        Ds = Comp.GSMFabMasterHelp(Trim(""), Astrcond, True, 5, "O")
        If Ds.Ret Then
            txtGsm.Text = Ds.GSM
        End If
    End Sub

    Private Sub lblWidth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWidth.Click
        WidthHelp()
    End Sub
    ''' <summary>
    ''' Reuses the fabric-receipt width/colour lookup with its third argument True and reads back
    ''' Width; color() passes False and reads Color.
    ''' </summary>
    Private Sub WidthHelp()
        Dim Comp As New clsGblSearch
        Dim Bl As New clsGblSearch.FabricReceiptType
        Bl = New clsGblSearch.FabricReceiptType
        Bl = Comp.FabRecWidthcolorHelp(Trim(txtWidth.Text), True, True, 0)
        If Bl.Ret Then
            txtWidth.Text = Bl.Width
        End If
    End Sub

    Private Sub lblColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblColor.Click
        color()
    End Sub
    ''' <summary>
    ''' Same lookup as WidthHelp with the third argument False, copying back only the colour text,
    ''' which View matches as a string.
    ''' </summary>
    Private Sub color()
        Dim Comp As New clsGblSearch
        Dim Bl As New clsGblSearch.FabricReceiptType
        Bl = New clsGblSearch.FabricReceiptType
        Bl = Comp.FabRecWidthcolorHelp(Trim(txtColor.Text), True, False, 0)
        If Bl.Ret Then
            txtColor.Text = Bl.Color
        End If
    End Sub

    Private Sub lblDivision_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDivision.Click
        DivisionHelp()
    End Sub
    ''' <summary>
    ''' Division lookup; DivId in Tag becomes the fd.DivisionId filter, written without a Ret check.
    ''' </summary>
    Private Sub DivisionHelp()
        Dim Comp As New clsGblSearch
        Dim Ds As New clsGblSearch.DivisionType
        Ds = New clsGblSearch.DivisionType
        Ds = Comp.DivisionMaster(Trim(txtDivision.Text))
        txtDivision.Text = Ds.Division
        txtDivision.Tag = Ds.DivId
    End Sub

    Private Sub lblSeason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSeason.Click
        SeasonHelp()
    End Sub
    ''' <summary>
    ''' Season lookup; SeasonId in Tag is appended as text to the fd.Seasonid filter.
    ''' </summary>
    Private Sub SeasonHelp()
        Dim Ar As clsGblSearch
        Dim Sea As New clsGblSearch.SeasonType
        Sea = New clsGblSearch.SeasonType
        Ar = New clsGblSearch
        Sea = Ar.SeasonMaster(Trim(txtSeason.Text))
        txtSeason.Text = Sea.Season
        txtSeason.Tag = Sea.SeasonId
    End Sub
#Region "KeyDown Event"
    ''' <summary>
    ''' Each handler here clears its box's Tag once the text is empty, so a stale id stops
    ''' filtering, and opens the matching lookup on F2 or Enter.
    ''' </summary>
    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        If Len(txtBuyer.Text) = 0 Then txtBuyer.Tag = ""
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then BuyerHelp()
    End Sub

    Private Sub txtReceivedFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtReceivedFrom.KeyDown
        If Len(txtReceivedFrom.Text) = 0 Then txtReceivedFrom.Tag = ""
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then ReceivedHelp()
    End Sub

    Private Sub txtSampleType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSampleType.KeyDown
        If Len(txtSampleType.Text) = 0 Then txtSampleType.Tag = ""
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then sampleHelp()
    End Sub

    Private Sub txtStyle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyDown
        If Len(txtStyle.Text) = 0 Then txtStyle.Tag = ""
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then IpoHelp()
    End Sub
    Private Sub txtSeason_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyDown
        If Len(txtSeason.Text) = 0 Then txtSeason.Tag = ""
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then SeasonHelp()
    End Sub

    Private Sub txtChellanRef_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtChellanRef.KeyDown
        If Len(txtChellanRef.Text) = 0 Then txtChellanRef.Tag = ""
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then challanhelp()
    End Sub

    Private Sub txtGDNNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGDNNo.KeyDown
        If Len(txtGDNNo.Text) = 0 Then txtGDNNo.Tag = ""
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then GDNHelp()
    End Sub

    Private Sub txtFabricType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFabricType.KeyDown
        If Len(txtFabricType.Text) = 0 Then txtFabricType.Tag = ""
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then FabricType()
    End Sub

    Private Sub txtfabCompo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtfabCompo.KeyDown
        If Len(txtfabCompo.Text) = 0 Then txtfabCompo.Tag = ""
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then FabCompHelp()
    End Sub

    Private Sub txtGsm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGsm.KeyDown
        If Len(txtGsm.Text) = 0 Then txtGsm.Tag = ""
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then GSMHelp()
    End Sub

    Private Sub txtWidth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWidth.KeyDown
        If Len(txtWidth.Text) = 0 Then txtWidth.Tag = ""
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then WidthHelp()
    End Sub
    Private Sub txtColor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtColor.KeyDown
        If Len(txtColor.Text) = 0 Then txtColor.Tag = ""
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then color()
    End Sub

    Private Sub txtDivision_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDivision.KeyDown
        If Len(txtDivision.Text) = 0 Then txtDivision.Tag = ""
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then DivisionHelp()
    End Sub


#End Region

    ''' <summary>
    ''' Closes the swatch panel; Escape in the grid does the same.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        pnlImage.Visible = False
    End Sub
    Private Sub GridDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetails.KeyDownEvent
        If e.keyCode = Keys.Escape Then
            pnlImage.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Handles only the image-button column: reads the row's two hidden ids, fetches the swatch
    ''' bytes and shows a scaled copy in the image panel; any other button is ignored.
    ''' </summary>
    Private Sub GridDetails_ButtonClicked(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_ButtonClickedEvent) Handles GridDetails.ButtonClicked
        With GridDetails

            Select Case .ActiveCol
                Case colImage
                    .Row = .ActiveRow
                    .Col = ColIPO_Style
                    ' The Row/Col pair must point at the IPO/Style cell and then the composition
                    ' cell to read the CellTag values View stored there.
                    Dim lngDtlId As Long = Val(.CellTag)
                    .Col = colfabComp
                    Dim lngSGMFabDtlId As Integer = Val(.CellTag)
                    Dim DS As New DataSet
                    Dim WovenService As New WovenService
                    DS = WovenService.SwatchImageRetrive(lngDtlId, lngSGMFabDtlId)
                    Try
                        If DS.Tables.Count > 0 Then
                            ' A value of ten bytes or fewer is treated as no image and nothing is
                            ' shown.
                            If Val(DS.Tables(0).Rows(0).Item("SwatImage").length) > 10 Then
                                Dim byteImg As Byte()
                                byteImg = DS.Tables(0).Rows(0).Item("SwatImage")
                                ' The previous image and its stream are released before the new
                                ' ones are created so each click does not leak a decoded bitmap.
                                If TempImg IsNot Nothing Then TempImg.Dispose()
                                If TempImgStream IsNot Nothing Then TempImgStream.Dispose()
                                TempImg = Nothing
                                TempImgStream = Nothing
                                Dim memStream As New IO.MemoryStream(byteImg)
                                TempImgStream = memStream
                                ' GDI+ needs the source stream open for the image's lifetime,
                                ' which is why memStream is kept in TempImgStream rather than
                                ' disposed here.
                                TempImg = Image.FromStream(memStream)
                                Try
                                    ' A copy is written to disk on a best-effort basis; any
                                    ' failure to save is ignored and display continues.
                                    TempImg.Save("C:\TempPhoto.jpeg")
                                Catch
                                End Try
                                Compress(TempImg)
                                With pbImage
                                    .SizeMode = PictureBoxSizeMode.CenterImage
                                    .BorderStyle = BorderStyle.Fixed3D
                                End With
                            End If
                        End If
                    Catch ex As Exception

                    End Try
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Scales the image to fit pbImage, keeping its aspect ratio: the longer side is set to the
    ''' box's matching side. E.g. 800x400 in a 300-wide box gives ratio 2 and a 300x150 thumbnail;
    ''' 400x800 in a 200-high box gives ratio 0.5 and 100x200.
    ''' </summary>
    Private Sub Compress(ByVal img As Image)
        Dim cHeight As Integer
        Dim Ratio As Double
        Dim cWidth As Integer

        ' A square image takes the Else branch and is sized by the box height.
        If img.Width > img.Height Then
            cWidth = pbImage.Width
            Ratio = img.Width / img.Height
            cHeight = cWidth / Ratio
        Else
            cHeight = pbImage.Height
            Ratio = img.Width / img.Height
            cWidth = cHeight * Ratio
        End If
        pnlImage.Visible = True

        Dim oldThumb As Image = pbImage.Image
        ' No abort callback is needed, so Nothing and a zero pointer are passed.
        pbImage.Image = img.GetThumbnailImage(cWidth, cHeight, Nothing, New System.IntPtr)
        ' The old thumbnail is disposed only after the new one is assigned, so the PictureBox
        ' never holds a disposed image.
        If oldThumb IsNot Nothing Then oldThumb.Dispose()
        Exit Sub

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        FabricReceiptPrint()
    End Sub
    ''' <summary>
    ''' Runs the same query as View, adding a readable summary of each filter used, and opens the
    ''' records in an RDLC report viewer instead of the grid.
    ''' </summary>
    Private Function FabricReceiptPrint()
        Dim PSqlParameters(0) As SqlParameter
        Dim PSqlParameter As SqlParameter
        Dim PStrCond As String
        Dim PStrfilter As String
        Dim RetoStr As String
        Try
            Dim WovenService As New WovenService
            PSqlParameter = New SqlParameter
            PStrCond = ""
            PStrfilter = ""
            If Val(txtCompany.Tag) <> 0 Then PStrCond = " and fh.Company_id= " & Val(txtCompany.Tag)
            If Trim(txtChellanRef.Text) <> "" Then
                ' Each active filter adds both its SQL condition and a "Label : value ; " piece to
                ' the summary shown on the report.
                PStrCond = PStrCond + " and fh.ChallanRef= '" & Replace(Trim(txtChellanRef.Text), "'", "''") & "'" : PStrfilter = PStrfilter + "Supplier Challan No : " + Trim(txtChellanRef.Text) + " ; "
            End If
            If rbClosed.Checked = True Then PStrCond = PStrCond + " and fh.Closed= 'Y' " Else PStrCond = PStrCond + " and fh.Closed= 'N' "
            If Val(txtBuyer.Tag) <> 0 Then
                PStrCond = PStrCond + " and fd.BuyerId= " & Val(txtBuyer.Tag) : PStrfilter = PStrfilter + "Buyer : " + Trim(txtBuyer.Text) + " ; "
            End If
            If Val(txtReceivedFrom.Tag) <> 0 Then
                PStrCond = PStrCond + " and fh.SupplierId = " & Val(txtReceivedFrom.Tag) : PStrfilter = PStrfilter + "Supplier : " + Trim(txtReceivedFrom.Text) + " ; "
            End If
            If Trim(txtSampleType.Text) <> "" Then
                PStrCond = PStrCond + " and fd.Sample_Type= '" & Replace(Trim(txtSampleType.Text), "'", "''") & "'" : PStrfilter = PStrfilter + "Sample Type : " + Trim(txtSampleType.Text) + " ; "
            End If
            If Trim(txtStyle.Text) <> "" Then
                PStrCond = PStrCond + " and fd.Style = '" & Replace(Trim(txtStyle.Text), "'", "''") & "'" : PStrfilter = PStrfilter + "Style : " + Trim(txtStyle.Text) + " ; "
            End If
            If Val(txtFabricType.Tag) <> 0 Then
                PStrCond = PStrCond + " and fd.Fabric_Type= " & Val(txtFabricType.Tag) : PStrfilter = PStrfilter + "Fabric Quality: " + Trim(txtFabricType.Text) + " ; "
            End If

            If Val(txtfabCompo.Tag) <> 0 Then
                PStrCond = PStrCond + "  and FabComp= " & Val(txtfabCompo.Tag) : PStrfilter = PStrfilter + "Fabric Composition : " + Trim(txtfabCompo.Text) + " ; "
            End If
            If Val(txtGsm.Text) <> 0 Then
                PStrCond = PStrCond + "  and GSM=" & Val(txtGsm.Text) : PStrfilter = PStrfilter + "GSM : " + Trim(txtGsm.Text) + " ; "
            End If
            If Val(txtWidth.Text) <> 0 Then
                PStrCond = PStrCond + "  and Width=" & Val(txtWidth.Text) : PStrfilter = PStrfilter + "Width : " + Trim(txtWidth.Text) + " ; "
            End If
            If Trim(txtColor.Text) <> "" Then
                PStrCond = PStrCond + " and Color = '" & Replace(Trim(txtColor.Text), "'", "''") & "'" : PStrfilter = PStrfilter + "Color  : " + Trim(txtColor.Text) + " ; "
            End If
            If Val(txtDivision.Tag) <> 0 Then
                PStrCond = PStrCond + " and fd.DivisionId= " & Val(txtDivision.Tag) : PStrfilter = PStrfilter + "Division : " + Trim(txtDivision.Text) + " ; "
            End If
            If Val(txtSeason.Tag) <> 0 Then
                PStrCond = PStrCond + " and fd.Seasonid= " + Trim(txtSeason.Tag) : PStrfilter = PStrfilter + "Season : " + Trim(txtSeason.Text) + " ; "
            End If
            If CmbFabricType.SelectedIndex <> 0 Then
                PStrCond = PStrCond + " and fd.FabricTypeNew= '" & Trim(CmbFabricType.SelectedItem).ToString & "'" : PStrfilter = PStrfilter + "Fabric Type : " + Trim(CmbFabricType.SelectedItem.ToString) + " ; "
            End If
            ' Drops only the final character, e.g. "Buyer : X ; " becomes "Buyer : X ;".
            If PStrfilter.Length <> 0 Then PStrfilter = Microsoft.VisualBasic.Left(PStrfilter, PStrfilter.Length - 1)
            ' The date range goes into the SQL only; the report shows it separately through the
            ' DateBw parameter.
            PStrCond = PStrCond + " and convert(varchar(10),fh.Receiveddate,112) between '" & DtToYMD(dtpFromDate.Text) & "' and '" & DtToYMD(dtpToDate.Text) & "'"

            PSqlParameter.ParameterName = "@Strcond"
            PSqlParameter.DbType = WovenServ.DbType.String
            PSqlParameter.Value = PStrCond
            PSqlParameters(0) = PSqlParameter
            RetoStr = WovenService.FillDatasetFromProcedure("uspFabricGRNREport", PSqlParameters).OuterXml
            DS = GetDataSet(RetoStr)
            ' Same empty-result handling as View, so a failed print also clears the grid.
            If DS Is Nothing Then
                MsgBox("Record not found", MsgBoxStyle.Critical, Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16
                Exit Function
            End If
            If DS.Tables.Count <= 0 Then
                MsgBox("Record not found", MsgBoxStyle.Critical, Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16
                Exit Function
            End If
            If DS.Tables(0).Rows.Count = 0 Then
                MsgBox("Record not found", MsgBoxStyle.Critical, Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16
                Exit Function
            End If
            ' The report definition is loaded from the RDLC folder under the application's startup
            ' path, and the viewer is opened modeless so several reports can stay open.
            Dim objViewer As New frmRDLCReportViewer
            Dim ReportPath As String = Application.StartupPath + "\RDLC\GRNReport.rdlc"
            objViewer.ReportViewer1.LocalReport.ReportPath = ReportPath
            Dim RpCompanyName As New ReportParameter
            RpCompanyName.Name = "CompanyName"
            RpCompanyName.Values.Add(Trim(gblCompDet.Company))
            Dim rpFilter As ReportParameter
            rpFilter = New ReportParameter
            rpFilter.Name = "Filter"
            rpFilter.Values.Add(PStrfilter)
            Dim RpBetween As New ReportParameter
            RpBetween.Name = "DateBw"
            RpBetween.Values.Add("Supplier Challan Date From " & dtpFromDate.Text & " to " & dtpToDate.Text)
            Dim parameters As New List(Of ReportParameter)
            parameters.Add(RpCompanyName)
            parameters.Add(rpFilter)
            parameters.Add(RpBetween)
            ' The data source name must match the dataset name defined in GRNReport.rdlc, or the
            ' report finds no data.
            objViewer.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("GRNReportDS_uspFabricGRNREport", DS.Tables(0)))
            ' CompanyName, Filter and DateBw must all be declared as parameters in the report
            ' definition, or SetParameters throws and the catch below shows the message.
            objViewer.ReportViewer1.LocalReport.SetParameters(parameters)
            objViewer.ShowInTaskbar = True
            objViewer.ReportViewer1.RefreshReport()
            objViewer.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
End Class
