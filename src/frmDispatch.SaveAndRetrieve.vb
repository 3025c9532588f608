' Saves, deletes and reloads sample dispatch records for the dispatch form through a web service
' that takes and returns XML. A save first validates the header fields and the selected garment
' grid rows. It then packs the header and detail values into a DataSet, sends it as XML and
' reports the returned result. Retrieve runs a search, copies the chosen header into the form and
' hands its id to GenRetrieve, which fills the grid and sets up the toolbar. The remaining
' handlers highlight the focused text box and clear any error marker when focus leaves it.
Imports Microsoft.VisualBasic.Compatibility
Imports System.Math
Imports System.Xml
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Drawing.color
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports System.Web.Mail

Partial Public Class frmDispatch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks header fields in a fixed order and stops at the first failure, focusing that control
    ''' when it is editable and marking it through ShowError. Every early exit leaves the return
    ''' value at its default of False, so only the final assignment yields True. Lookups count as
    ''' chosen when their Tag holds a non-zero id, and the text alone is not checked.
    ''' </summary>
    Private Function Valid_ToSave() As Boolean
        Dim strShow As String
        If Val(txtCompany.Tag) = 0 Then
            MsgBox("Please Select the Company ", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            If Not txtCompany.ReadOnly Then : txtCompany.Focus() : End If
            strShow = "Please Select  the Company"
            ShowError(txtCompany, strShow)
            Exit Function
        ElseIf Val(txtDispatchTo.Tag) = 0 Then
            MsgBox("Please Select the Dispatch ", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            If Not txtDispatchTo.ReadOnly Then : txtDispatchTo.Focus() : End If
            strShow = "Please Select the Dispatch"
            ShowError(txtDispatchTo, strShow)
            Exit Function
        ElseIf Val(txtCutNo.Tag) = 0 Then
            MsgBox("Please Select the CutNo ", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            If Not txtCutNo.ReadOnly Then : txtCutNo.Focus() : End If
            strShow = "Please Select the CutNo"
            ShowError(txtCutNo, strShow)
            Exit Function
        ElseIf OpType = "New" Then
            If CDate(txtDispatchDt.Text) > Today Then
                MsgBox("Future Date not Allowed", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                If txtDispatchDt.Enabled Then txtDispatchDt.Focus()
                strShow = "Future Date not Allowed"
                ShowError(txtDispatchDt, strShow)
                Exit Function
            ElseIf DateDiff(DateInterval.Day, CDate(txtDispatchDt.Text), Today) > 7 Then
                MsgBox("Past Date not Allowed more then 7 days", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                If txtDispatchDt.Enabled Then txtDispatchDt.Focus()
                strShow = "Past Date not Allowed"
                ShowError(txtDispatchDt, strShow)
                Exit Function
            End If
        End If
        Valid_ToSave = True
    End Function
    ''' <summary>
    ''' Walks every grid row and validates only the rows whose column 1 holds 1, which marks them as
    ''' selected. Column 2 must carry a non-zero CellTag, and column 7, the issue quantity, must be
    ''' non-blank and non-zero. The first bad row switches to the first tab, puts the cursor on the
    ''' offending cell and returns False.
    ''' </summary>
    Private Function Detail_ToSave() As Boolean
        Dim dblBCell As Double = 0
        Dim dblEcell As Double = 0
        Dim dblQty As Double = 0
        Dim blnSelect As Boolean = False
        Dim blnIsValue As Boolean = False
        Dim i As Integer
        With grdGarmentDetails
            For i = 1 To .MaxRows Step 1
                .Row = i
                .Col = 1
                If Val(.Text) = 1 Then
                    blnSelect = True
                    .Row = i
                    .Col = 2
                    If Val(.CellTag) = 0 Then
                        MsgBox("Please Select The Garment", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                        tabmain.SelectedIndex = 0
                        .SetActiveCell(2, i)
                        .Focus()
                        Exit Function
                    End If
                    .Row = i
                    .Col = 7
                    If Val(.Text) = 0 Or Trim(.Text) = "" Then
                        MsgBox("Please Enter The Issue Qty", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                        tabmain.SelectedIndex = 0
                        .SetActiveCell(7, i)
                        .Focus()
                        Exit Function
                    End If

                End If
            Next
        End With
        ' Reached only when no row failed, so an empty selection is the one remaining reason to
        ' refuse the save.
        If Not blnSelect Then
            MsgBox("Please Enter Atleast One Garment Details", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            tabmain.SelectedIndex = 0
            grdGarmentDetails.Focus()
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Handles both save and delete through one service call, and the service receives the
    ''' operation in each row's OpType.
    ''' </summary>
    Private Sub SampleDispatchSAve()
        Dim strCmnCmdText As String
        Dim lngCnt As Long
        Dim pgIndex As Integer
        Dim lngIndentHdrId As Long
        Dim lngSampNoHdrId As Long
        Dim lngCutNoHdrId As Long
        Dim lngGarmentHdrId As Long
        Dim lngDispatchHdrId As Long
        Dim lngDSpecCd As Long
        Dim lngDSpecDtlCd As Long
        Dim strHdrCmdTxt As String
        Dim strCmnTranType As String
        Dim strDivision As String

        Dim strColumn As String
        Dim strCode As String
        Dim strSql As String

        Dim xmlDoc As XmlDocument
        Dim dtHdr, dtDtl As DataTable
        Dim dr As DataRow

        Dim pFilename As String

        Dim svc As Target.WovenServ.WovenService
        Dim strErrMsg As String
        Dim lngMaxRow As Long

        ' A delete skips both validations, so it goes ahead with whatever header and grid values
        ' are on the form.
        If OpType <> "Delete" Then
            If Not Valid_ToSave() Then Exit Sub
            If Not Detail_ToSave() Then Exit Sub
        End If

        Dim dsSave As New DataSet("SampleDispatchHdr")
        lngDispatchHdrId = 0
        lngCnt = 0
        lngCutNoHdrId = 0
        lngGarmentHdrId = 0
        Dim lngHCode As Long
        xmlDoc = New XmlDocument

        svc = New Target.WovenServ.WovenService
        Me.Cursor = Cursors.WaitCursor
        If OptKnitted.Checked = True Then
            strDivision = "K"
        ElseIf OptWoven.Checked = True Then
            strDivision = "W"
        End If

        ' The header table has exactly one row, and its column names and types must match what
        ' kSampleDispatchSave reads from the XML.
        dtHdr = New DataTable("tblSample_DispatchHdr")
        With dtHdr

            .Columns.Add("DispatchNo", System.Type.GetType("System.Int32"))
            .Columns.Add("DispatchId", System.Type.GetType("System.Int32"))
            .Columns.Add("DispatchDate", System.Type.GetType("System.String"))
            .Columns.Add("DispatchToId", System.Type.GetType("System.Int32"))
            .Columns.Add("SCutSlipId", System.Type.GetType("System.Int32"))
            .Columns.Add("BuyerId", System.Type.GetType("System.Int32"))
            .Columns.Add("Buyer", System.Type.GetType("System.String"))
            .Columns.Add("STypeId", System.Type.GetType("System.Int32"))
            .Columns.Add("SampleType", System.Type.GetType("System.String"))
            .Columns.Add("SeasonId", System.Type.GetType("System.Int32"))
            .Columns.Add("Season", System.Type.GetType("System.String"))
            .Columns.Add("StyleId", System.Type.GetType("System.Int32"))
            .Columns.Add("Style", System.Type.GetType("System.String"))
            .Columns.Add("GarmentId", System.Type.GetType("System.Int32"))
            .Columns.Add("GarmentDescription", System.Type.GetType("System.String"))
            .Columns.Add("Company_id", System.Type.GetType("System.Int32"))
            .Columns.Add("Fiscal_Year", System.Type.GetType("System.String"))
            .Columns.Add("Optype", System.Type.GetType("System.String"))
        End With
        dr = dtHdr.NewRow
        Dim pDate As String
        dr("DispatchNo") = Val(Me.txtDispatchNo.Text)
        dr("DispatchId") = Val(Me.txtDispatchNo.Tag)
        ' Builds an eight-character yyyymmdd string with zero-padded month and day. The fifth of
        ' March becomes the year followed by 0305, so string order matches date order.
        pDate = Year(CDate(Me.txtDispatchDt.Text)) & IIf(Month(CDate(Me.txtDispatchDt.Text)) < 10, "0" & Month(CDate(Me.txtDispatchDt.Text)), Month(CDate(Me.txtDispatchDt.Text))) & IIf(Day(CDate(Me.txtDispatchDt.Text)) < 10, "0" & Day(CDate(Me.txtDispatchDt.Text)), Day(CDate(Me.txtDispatchDt.Text)))
        dr("DispatchDate") = pDate
        dr("DispatchToId") = Val(Me.txtDispatchTo.Tag)
        dr("SCutSlipId") = Val(Me.txtCutNo.Tag)
        dr("BuyerId") = Val(Me.txtBuyer.Tag)
        dr("Buyer") = Trim(Me.txtBuyer.Text)
        dr("STypeId") = Val(Me.txtSampleType.Tag)
        dr("SampleType") = Trim(Me.txtSampleType.Text)
        dr("SeasonId") = Val(Me.txtSeason.Tag)
        dr("Season") = Trim(Me.txtSeason.Text)
        dr("StyleId") = Val(Me.txtStyle.Tag)
        dr("Style") = Trim(Me.txtStyle.Text)

        dr("GarmentId") = Val(Me.txtGarDesc.Tag)
        dr("GarmentDescription") = Trim(Me.txtGarDesc.Text)
        dr("Company_id") = Val(Me.txtCompany.Tag)
        ' Val turns the fiscal year text into a number, and the value is then stored into a String
        ' column.
        dr("Fiscal_Year") = Val(finyear)
        dr("OpType") = OpType
        dtHdr.Rows.Add(dr)

        dsSave.Tables.Add(dtHdr)

        ' Detail rows reuse the header's DispatchId, so the header and its details share one key
        ' even before the service assigns a number.
        dtDtl = New DataTable("tblSample_DispatchDtl")
        With dtDtl
            .Columns.Add("DispatchId", System.Type.GetType("System.Int32"))
            .Columns.Add("SAssortDtlId", System.Type.GetType("System.Int32"))
            .Columns.Add("GBarCode", System.Type.GetType("System.Int32"))
            .Columns.Add("Colour", System.Type.GetType("System.String"))
            .Columns.Add("Size", System.Type.GetType("System.String"))
            .Columns.Add("TotalQty", System.Type.GetType("System.Double"))
            .Columns.Add("BalanceQty", System.Type.GetType("System.Double"))
            .Columns.Add("IssueQty", System.Type.GetType("System.Double"))
            .Columns.Add("OpType", System.Type.GetType("System.String"))
        End With
        Dim lngDRow As Long
        Dim lngMaxDRow As Long
        lngDRow = 1
        lngMaxDRow = grdGarmentDetails.MaxRows
        With grdGarmentDetails
            For lngDRow = 1 To lngMaxDRow Step 1
                .Row = lngDRow
                .Col = 1
                ' Only selected rows are sent. For a delete the same selection filter applies, so
                ' the grid's current check state decides which lines travel.
                If Val(.Text) = 1 Then
                    dr = dtDtl.NewRow
                    lngHCode += 1
                    .Row = lngDRow
                    dr("DispatchId") = Val(txtDispatchNo.Tag)
                    .Col = 2
                    ' Column 2 holds two values: the assortment detail id in CellTag and the
                    ' garment bar code in Text.
                    dr("SAssortDtlId") = Val(.CellTag)
                    dr("GBarCode") = Val(.Text)
                    .Col = 3
                    dr("Colour") = Trim(.Text)
                    .Col = 4
                    dr("Size") = Trim(.Text)
                    .Col = 5
                    dr("TotalQty") = Val(.Text)
                    .Col = 6
                    dr("BalanceQty") = Val(.Text)
                    .Col = 7
                    dr("IssueQty") = Val(.Text)
                    dr("OpType") = Trim(OpType)
                    dtDtl.Rows.Add(dr)
                End If
            Next
        End With
        dsSave.Tables.Add(dtDtl)
        ' The file name is passed to the service together with the XML.
        pFilename = CreateFileName("SampleDispatchSave")
        svc.Dispose()
        ' A new service instance is made for the call itself. The Finally block disposes it
        ' whether the call succeeds or throws.
        svc = New Target.WovenServ.WovenService
        Dim pStrResult As String
        Try
            pStrResult = svc.kSampleDispatchSave(GetXMLDoc(dsSave), pFilename)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        Finally
            svc.Dispose()
        End Try
        Me.Cursor = Cursors.Default
        ' A positive numeric result is treated as success, and its value is written into the
        ' dispatch number box. For example, "1024" shows 1024 and then logs history. Any
        ' non-numeric text such as an error message gives Val 0 and falls to the else branch.
        If Val(pStrResult) > 0 Then
            Me.Cursor = Cursors.Default
            txtDispatchNo.Text = Val(pStrResult)
            HistorySave()
            If OpType <> "Delete" Then
                txtDispatchNo.Text = Val(pStrResult)
                MsgBox("Record Saved", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            Else
                MsgBox("Record Deleted", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            End If
        Else
            ' A non-empty failure message is shown and the form is left as is. An empty result
            ' shows nothing and falls through to Init.
            If Len(Trim(pStrResult)) <> 0 Then
                MsgBox(pStrResult, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
        End If
        ' Init runs only after success or an empty result.
        Init()
    End Sub
    ''' <summary>
    ''' Reads a single value from the sample header using the dispatch Tag as the key. A missing row
    ''' makes Rows(0) throw, and the empty Catch then leaves the text box unchanged.
    ''' </summary>
    Private Sub DispPO()
        Dim strSqlText As String
        Dim dsDtls As DataSet
        Dim dsView As DataView
        Dim xmlStr As String
        Dim myService As New Target.WovenServ.WovenService
        dsDtls = New DataSet
        Try
            strSqlText = "Select SamplesNo from tblSamplehdr where SampNo=" & Val(Me.txtDispatchNo.Tag)

            xmlStr = myService.ExecuteQuery(Trim(strSqlText)).OuterXml
            dsDtls = GetDataSet(xmlStr, "")
            If dsDtls.Tables.Count > 0 Then
                Me.txtDispatchNo.Text = Trim(dsDtls.Tables(0).Rows(0).Item("SamplesNo"))
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Opens the dispatch search, narrowed by company and buyer when they are chosen. It copies
    ''' the picked header into the form, then loads its rows.
    ''' </summary>
    Public Sub Retrieve()
        Dim xmlDoc As New XmlDocument
        Dim lngSampDispHdrId As Long
        Dim strShow As String
        Dim strStr As String
        Dim myService As New Target.WovenServ.WovenService
        Dim dsView As New DataSet
        Dim clsSearch As New clsGblSearch
        Dim typDispHdr As clsGblSearch.SampleDispatchType

        Dim optValue As Integer
        Dim optString As String
        ' The filter is built as a run of " And ..." clauses on the DH alias and passed unchanged
        ' to SampleDispatchHelp. When neither company nor buyer is chosen, strStr stays empty.
        If Val(txtCompany.Tag) <> 0 Then strStr = strStr & " And DH.Company_id=" & Val(txtCompany.Tag)
        If Val(txtBuyer.Tag) <> 0 Then strStr = strStr & " And DH.BuyerId=" & Val(txtBuyer.Tag)
        typDispHdr = clsSearch.SampleDispatchHelp(Trim(txtDispatchNo.Text), strStr)
        ' The header id is taken only when the search reports a pick. Otherwise lngSampDispHdrId
        ' stays 0 and the method exits below without touching the grid.
        If typDispHdr.Ret = True Then
            txtDispatchNo.Tag = Val(typDispHdr.DispatchId)
            lngSampDispHdrId = Val(txtDispatchNo.Tag)
            txtDispatchNo.Text = typDispHdr.DispatchNo
            ' CDate parses the returned date string, so a value that cannot be read as a date
            ' throws here.
            txtDispatchDt.Value = CDate(typDispHdr.DispatchDate)
            txtDispatchTo.Tag = Val(typDispHdr.DispatchToId)
            txtDispatchTo.Text = typDispHdr.DispatchTo
            txtCutNo.Tag = Val(typDispHdr.SCutSlipId)
            txtCutNo.Text = typDispHdr.SCutSlipNo
            txtBuyer.Tag = Val(typDispHdr.BuyerId)
            txtBuyer.Text = typDispHdr.Buyer
            txtSampleType.Tag = Val(typDispHdr.STypeId)
            txtSampleType.Text = typDispHdr.SampleType
            txtSeason.Tag = Val(typDispHdr.SeasonId)
            txtSeason.Text = typDispHdr.Season
            txtStyle.Tag = Val(typDispHdr.StyleId)
            txtStyle.Text = typDispHdr.Style
            txtGarDesc.Tag = Val(typDispHdr.GarmentId)
            txtGarDesc.Text = typDispHdr.Garment
            txtCompany.Tag = Val(typDispHdr.Company_id)
            txtCompany.Text = typDispHdr.Company
        End If
        clsSearch = Nothing
        typDispHdr = Nothing
        If Val(lngSampDispHdrId) = 0 Then
            Exit Sub
        Else
            ' Grid rows and toolbar state are loaded only after the header fields are filled, and
            ' Ena_Head(False) and Ena_Det(True) then run in that order.
            GenRetrieve(Val(lngSampDispHdrId))
            Ena_Head(False)
            Ena_Det(True)
        End If
    End Sub
    ''' <summary>
    ''' Runs two independent lookups, each inside its own Try, so a failed importer lookup does not
    ''' stop the agent lookup. A missing row leaves the matching text box as it was.
    ''' </summary>
    Private Sub RetAgent()
        Dim xmlStr As String
        Dim xmlDoc As XmlDocument
        Dim strSqlText As String
        Dim dsDtls As DataSet
        Dim dsView As DataView
        Dim myService As New Target.WovenServ.WovenService
        dsDtls = New DataSet

        Try
            ' The importer comes from the sample header keyed by the dispatch Tag, joined to the
            ' buyer master on ImporterID.
            strSqlText = "Select Buyer as Importer,B.BuyerID as ImporterID from tblBuyerMst B,tblSamplehdr H where H.SampNo=" & Val(Me.txtDispatchNo.Tag) & " And B.BuyerID=H.ImporterID "
            xmlStr = myService.ExecuteQuery(Trim(strSqlText)).OuterXml
            dsDtls = GetDataSet(xmlStr, "")
            Try
                Me.txtImporter.Text = Trim(dsDtls.Tables(0).Rows(0).Item("Importer"))
                Me.txtImporter.Tag = Val(dsDtls.Tables(0).Rows(0).Item("ImporterId"))
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try

        Try
            Dim strAgent As String
            Dim dsAgent As DataSet
            ' The agent name is found through the buyer's AgentID in tblGenMst. It depends on
            ' txtBuyer.Tag, so the buyer must be loaded first.
            strSqlText = "Select AccName as Agent from tblBuyerMst B,tblGenMst G Where B.AgentID = g.AccID And B.BuyerID = " & Val(Me.txtBuyer.Tag)
            xmlStr = myService.ExecuteQuery(Trim(strSqlText)).OuterXml
            dsDtls = GetDataSet(xmlStr, "")
            Try
                Me.txtAgent.Text = Trim(dsDtls.Tables(0).Rows(0).Item("Agent"))
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fetches one dispatch as XML and writes its garment lines into the grid starting at grid row
    ''' 1. blnView chooses between a read-only toolbar and the edit or delete toolbar.
    ''' </summary>
    Private Sub GenRetrieve(ByVal lngSampDispatchId As Long, Optional ByVal blnView As Boolean = False)
        Dim xmlDoc As New XmlDocument
        Dim rowCnt As Long
        Dim strShow As String
        Dim myService As New Target.WovenServ.WovenService
        Dim dsView As New DataSet
        Dim clsSearch As New clsGblSearch
        Dim typDispHdr As clsGblSearch.SampleDispatchType

        Dim optValue As Integer
        Dim optString As String

        Me.Cursor = Cursors.WaitCursor
        Dim xmlStr As String
        Dim xmlDoc1 As XmlDocument
        Try
            ' Only the service call and XML parsing are guarded here. Any failure shows the
            ' message and returns before the grid or toolbar is touched.
            xmlStr = myService.SampleDispatchTranRetrieve(Val(lngSampDispatchId)).OuterXml
            xmlDoc1 = New XmlDocument
            xmlDoc1.LoadXml(xmlStr)
            dsView = CnvtToDs(xmlDoc1)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        Dim pStrHead As String
        pStrHead = CreateFileName("SampleDispatchRet")
        ' The dataset from CnvtToDs is replaced by this GetDataSet result, which is the one the
        ' rest of the method uses.
        dsView = GetDataSet(xmlStr, pStrHead)
        Me.Cursor = Cursors.Default
        If Not (dsView.Tables.Count = 0) Then
            Dim intTabLpCnt As Integer
            With dsView
                intTabLpCnt = 0
                ' The tables come in pairs, where each even-indexed table is data and the next one
                ' holds its name in its first cell. With four tables, table 0 takes its name from
                ' table 1 and table 2 from table 3. An odd table count would index past the end.
                For intTabLpCnt = 0 To .Tables.Count - 1 Step 2
                    .Tables(intTabLpCnt).TableName = .Tables(intTabLpCnt + 1).Rows(0).Item(0).ToString
                Next intTabLpCnt
            End With
            Try
                If dsView.Tables.Contains("SampleDispatchGarment") Then
                    With dsView.Tables("SampleDispatchGarment")
                        Dim dr As DataRow
                        Dim k As Long
                        For k = 0 To .Rows.Count - 1 Step 1
                            dr = .Rows(k)
                            ' Grid rows line up one-to-one with data rows (k = 0 goes to grid row
                            ' 1), and the grid must already have enough rows to hold them.
                            grdGarmentDetails.Row = k + 1
                            grdGarmentDetails.Col = 1
                            ' Marking column 1 as selected makes every loaded line pass
                            ' Detail_ToSave's filter and be sent again on the next save or delete.
                            grdGarmentDetails.Text = 1
                            grdGarmentDetails.Col = 2
                            grdGarmentDetails.Text = Val(dr("GBarCode"))
                            grdGarmentDetails.CellTag = Val(dr("SAssortDtlId"))
                            grdGarmentDetails.Col = 3
                            grdGarmentDetails.Text = Trim(dr("Colour"))
                            grdGarmentDetails.Col = 4
                            grdGarmentDetails.Text = Trim(dr("Size"))
                            grdGarmentDetails.Col = 5
                            grdGarmentDetails.Text = Trim(dr("TotalQty"))
                            grdGarmentDetails.Col = 6
                            grdGarmentDetails.Text = Trim(dr("BalanceQty"))
                            grdGarmentDetails.Col = 7
                            grdGarmentDetails.Text = Val(dr("IssueQty"))
                        Next
                    End With
                End If
            Catch ex As NullReferenceException
            End Try
        End If
        ' In view mode only the Edit button is hidden. Otherwise the edit or delete toolbar layout
        ' is applied and Save is hidden.
        If blnView = True Then
            tbrGeneral.Buttons(ToolBarButtons.Edit).Visible = False
        Else
            ToolbarWhenEditOrDelete(tbrGeneral)
            tbrGeneral.Buttons(ToolBarButtons.Save).Visible = False
        End If
    End Sub

    Private Sub txtSampNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDispatchNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then

        End If
    End Sub

    ''' <summary>
    ''' Focused text boxes get a pale highlight through an OLE colour. The matching LostFocus
    ''' handler restores white.
    ''' </summary>
    Private Sub txtCompany_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompany.GotFocus
        txtCompany.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtCompany_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompany.LostFocus
        ' The ShowError marker is cleared before the colour is restored, so a validation hint
        ' disappears once the user leaves the field.
        DisposeError()
        txtCompany.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub txtCountry_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCountry.GotFocus
        txtCountry.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtCountry_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCountry.LostFocus
        ' Follows the same pattern as the company box: clear any error marker, then return to
        ' white.
        DisposeError()
        txtCountry.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    ''' <summary>
    ''' Uses the same highlight colour as the other focus handlers, so focused fields look the same
    ''' across the form.
    ''' </summary>
    Private Sub txtGarDesc_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGarDesc.GotFocus
        txtGarDesc.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

End Class
