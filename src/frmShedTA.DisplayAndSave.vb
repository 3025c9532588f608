' Loads, shows, saves and deletes a schedule record for frmShedTA, made of a header, task rows and
' per-task user assignments, and handles the lookup keys and grid double-clicks that fill its
' fields. Display runs sgetSheduleTA through obj, turns the returned XML into a DataSet and
' spreads the header over text boxes and the task and user rows over grdUser. Save goes the other
' way: it builds three DataTables into a "Root" DataSet and sends its XML to obj.SheduleTA with
' CurrenMode. Each task's assigned users live in grdUser column 6 as display text plus a
' comma-separated ID list in its CellTag, with matching days in the hidden coldays column. gac and
' gar carry the double-clicked cell to TaskHelp and userAssigned.
#Region " Imports "
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Drawing
Imports Target.ClsMain.Main
Imports Target.Brands
Imports System.Xml
Imports Microsoft.Office.Interop
Imports System.Web.HttpUtility
#End Region

Partial Public Class frmShedTA
    Inherits System.Windows.Forms.Form

    Public Sub Display()

        ' The form is emptied first, so a failed or empty lookup leaves blank fields rather than
        ' the previous record.
        ClearControls()

        Dim xmldoc As New XmlDocument
        Dim Xmlds As DataSet
        Dim strin As String
        Dim Param As WovenServ.SqlParameter
        Dim objParams() As WovenServ.SqlParameter

        Try
            Param = New WovenServ.SqlParameter
            Param.ParameterName = "@TANO"
            ' Val turns non-numeric text into 0, so a bad entry is sent as TA number 0 instead of
            ' raising an error.
            Param.Value = Val(txtSampNo.Text)
            Param.DbType = WovenServ.DbType.Int32
            objParams = New WovenServ.SqlParameter() {Param}
            strin = obj.FillDatasetFromProcedure("sgetSheduleTA", objParams).OuterXml
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
            txtSampNo.Focus()
            Exit Sub
        End Try

        xmldoc.XmlResolver = Nothing
        xmldoc.LoadXml(strin)
        Xmlds = cnvtToDs(xmldoc)
        ' The header is read from "Table" and the task rows from "Table1"; if "Table1" is missing,
        ' the number is reported as not found.
        If (Xmlds.Tables.Count < 2) Or (Not Xmlds.Tables.Contains("Table1")) Then
            MsgBox("No Such Record  Found !", MsgBoxStyle.Exclamation, Text)
            txtSampNo.Focus()
            Exit Sub
        End If
        ' An optional fourth result table supplies the order's id; only the first column of its
        ' first row is used.
        If Xmlds.Tables.Count > 3 Then
            If Xmlds.Tables(3).Rows.Count <> 0 Then
                txtOrderNo.Tag = Xmlds.Tables(3).Rows(0).Item(0)
            End If
        End If
        Dim dr As DataRow
        dr = Xmlds.Tables("Table").Rows(0)

        ' Only "Y" and "N" change the checkbox; any other value leaves it as it is, and
        ' ClearControls does not reset it.
        If dr("ExcludeSun") = "Y" Then
            cbexcludesun.Checked = True
        ElseIf dr("ExcludeSun") = "N" Then
            cbexcludesun.Checked = False
        End If
        txtSampNo.Text = dr("TANo")
        txtSampDt.Text = dr("TADt")
        txtCompany.Tag = dr("CompanyId")
        txtCompany.Text = dr("Company")
        txtCountry.Tag = dr("CountryId")
        txtCountry.Text = dr("Country")
        txtBuyer.Tag = dr("BuyerId")
        txtBuyer.Text = dr("Buyer")
        txtOrderNo.Text = dr("OrderNo")
        txtStyle.Text = dr("Style")
        txtref.Text = dr("Reference")
        txtrefid.Text = dr("RefId")
        DTPPackage.Value = dr("RefDt")
        txtGarDesc.Tag = dr("GarmentId")
        txtGarDesc.Text = dr("Garment")
        txtSeason.Tag = dr("SeasonId")
        txtSeason.Text = dr("Season")
        ' A type code outside E, S, O and R leaves the option buttons unchanged.
        Select Case dr("Type")
            Case "E"
                optEnquiry.Checked = True
            Case "S"
                optSample.Checked = True
            Case "O"
                OptOthers.Checked = True
            Case "R"
                OptRegular.Checked = True
        End Select
        If Trim(dr("Closed")) = "Y" Then
            cbClosed.Checked = True
        Else
            cbClosed.Checked = False
        End If
        txtTemplate.Text = dr("templatedays")
        dr = Nothing
        ' The grid gets one row per task, but never fewer than colActDays rows.
        grdUser.MaxRows = Xmlds.Tables(1).Rows.Count
        If grdUser.MaxRows < colActDays Then grdUser.MaxRows = colActDays
        Dim drdetail As DataRow
        ' Each task row fills a fixed column layout: 1 mark flag (1/0), 2 track name with TrackId
        ' in its CellTag, 3 planned date, 4 days, 5 dependency with DependID in its CellTag, 7
        ' remarks, 8 description and 9 purpose.
        For cnt As Integer = 0 To Xmlds.Tables(1).Rows.Count - 1
            drdetail = Xmlds.Tables("Table1").Rows(cnt)
            grdUser.Row = cnt + 1
            grdUser.Col = 1
            If Trim(drdetail("MarkRow")) = "Y" Then
                grdUser.Text = 1
            Else
                grdUser.Text = 0
            End If
            grdUser.Col = 2
            grdUser.Text = drdetail("TrackName")
            grdUser.CellTag = drdetail("TrackId")
            grdUser.Col = 3
            grdUser.Text = ReturnDate(drdetail("PlannedDt"))
            grdUser.Col = 9
            grdUser.Text = drdetail("Purpose")
            grdUser.Col = 5
            grdUser.Text = Trim(drdetail("Depend"))
            grdUser.CellTag = Val(drdetail("DependID"))
            grdUser.Col = 4
            grdUser.Text = Val(drdetail("Days"))
            grdUser.Col = 8
            grdUser.Text = drdetail("Description")
            grdUser.Col = 7
            grdUser.Text = drdetail("Remarks")
            drdetail = Nothing
        Next
        If Xmlds.Tables.Contains("Table2") Then
            ' Each assignment row targets the grid row given by TASlNo and appends to what is
            ' already there. For example, two rows for task 3, user A (id 5, 2 days) and user B
            ' (id 7, 4 days), leave column 6 as "A | B | ", its CellTag as "5,7," and coldays as
            ' "2,4,". CancelAll, Snoozeallowed and Completed are overwritten, so the last row for
            ' a task wins.
            For cnt As Integer = 0 To Xmlds.Tables(2).Rows.Count - 1
                drdetail = Xmlds.Tables("Table2").Rows(cnt)
                grdUser.Col = 6
                grdUser.Row = drdetail("TASlNo")
                grdUser.Text = grdUser.Text + drdetail("UserName") + " | "
                grdUser.CellTag = grdUser.CellTag + drdetail("UserID") + ","
                grdUser.Col = coldays
                grdUser.Text = grdUser.Text + drdetail("Days") + ","
                grdUser.Col = ColCancelAll
                grdUser.Value = drdetail("CancelAll")
                grdUser.Col = ColSnoozeall
                grdUser.Value = drdetail("Snoozeallowed")
                grdUser.Col = Colcompleted
                grdUser.Value = drdetail("Completed")
                drdetail = Nothing
            Next
        End If

        If Xmlds.Tables.Contains("Table2") Then
            For cnt As Integer = 0 To Xmlds.Tables(2).Rows.Count - 1
                drdetail = Xmlds.Tables("Table2").Rows(cnt)
                grdUser.Col = coldays
                grdUser.Row = drdetail("TASlNo")
                drdetail = Nothing
            Next
        End If
        ' LoadTempTable and Evaluate run only after the grid is fully populated.
        Call LoadTempTable()
        Call Evaluate()

        Call ToolbarWhenEditOrDelete(tbrGeneral)

        ' Every cell of any row whose Completed value is 1 is locked and shaded, so finished tasks
        ' cannot be edited.
        Dim cntrow, cntcol As Integer
        For cntrow = 1 To grdUser.MaxRows
            With grdUser
                .Row = cntrow
                .Col = Colcompleted
                If .Value = 1 Then
                    For cntcol = 1 To grdUser.MaxCols
                        .Col = cntcol
                        .Lock = True
                        .BackColor = Color.Chocolate
                    Next
                End If
            End With
        Next

        ' The loaded record is shown read-only; only the number box is re-enabled, so another
        ' record can be looked up.
        Call Disable()
        txtSampNo.Enabled = True
        txtSampNo.Focus()
    End Sub
    ''' <summary>
    ''' Builds a "yyyy/MM/dd" string from the input's year, month and day, padding single digits
    ''' with a zero, and returns it converted to Date. A value longer than colActDays characters is
    ''' cut to its first 10 characters first.
    ''' </summary>
    Private Function ReturnDate(ByVal inputDate) As Date
        If Len(inputDate) > colActDays Then inputDate = Microsoft.VisualBasic.Left(inputDate, 10)
        Return Year(inputDate) & "/" & IIf(Month(inputDate) < 10, "0" & Month(inputDate), Month(inputDate)) & "/" & _
                                IIf(Day(inputDate) < 10, "0" & Day(inputDate), Day(inputDate))
    End Function

    Sub _Update()

    End Sub
    Sub Delete()
        Dim strIntResult As String
        Try

            ' Deletion sends a blank XML argument with mode "Delete"; any reply containing "Error"
            ' is treated as a failure.
            strIntResult = obj.SheduleTA(" ", Val(txtSampNo.Text), "Delete")

            If strIntResult.IndexOf("Error") >= 0 Then
                MsgBox(strIntResult, MsgBoxStyle.Critical, Text)
            Else
                MsgBox("Record Deleted !", MsgBoxStyle.Exclamation, Text)
            End If

        Catch ex As Exception
            strIntResult = ex.Message
            MsgBox(strIntResult, MsgBoxStyle.Critical, Text)
        End Try

    End Sub
    Sub Save()
        ' The DataSet name "Root" becomes the root element of the XML from GetXml, and the header,
        ' detail and user-detail tables are added in that order.
        Dim ds As New DataSet("Root")
        Dim dtMaster As DataTable = CreateHeaderTable()

        LoadHeaderValues(dtMaster)

        ds.Tables.Add(dtMaster)

        dtMaster = CreateDetailTable()
        LoadDetailValues(dtMaster)

        ds.Tables.Add(dtMaster)
        dtMaster = CreateUserDetailTable()
        LoadUserDetailValues(dtMaster)
        ds.Tables.Add(dtMaster)
        Try
            ds.WriteXml("c:\tbltahdr.xml")
        Catch ex As Exception
        End Try

        Dim strIntResult As String

        Try

            ' CurrenMode is passed as the mode, and frmShedTA_Load sets it to an empty string.
            strIntResult = obj.SheduleTA(ds.GetXml, Val(txtSampNo.Text).ToString, CurrenMode)

        Catch ex As Exception
            strIntResult = ex.Message
        End Try

        ' A reply that Val reads as a nonzero number counts as success and is taken as the
        ' record's number. For example, "125" shows "Record Saved!" and puts 125 in txtSampNo,
        ' while an error message gives Val 0 and is shown instead.
        If Val(strIntResult) Then

            MsgBox("Record Saved!", MsgBoxStyle.Information, Text)
            txtSampNo.Text = strIntResult

        Else
            MsgBox(strIntResult, MsgBoxStyle.Critical, Text)
        End If

    End Sub
    Sub ClearControls()

        txtCompany.Text = ""
        txtCompany.Tag = ""
        txtBuyer.Text = ""
        txtBuyer.Tag = 0

        txtSeason.Text = ""
        txtSeason.Tag = 0
        txtCountry.Tag = 0
        txtCountry.Text = ""
        txtGarDesc.Text = ""
        txtGarDesc.Tag = 0
        txtOrderNo.Tag = 0
        txtOrderNo.Text = ""
        txtrefid.Text = ""
        txtref.Text = ""
        txtStyle.Text = ""
        txtTemplate.Text = ""
        txtSampDt.Value = Now
        ClearGrid(grdUser)
        DTPShift.Value = Now
        DTPPackage.Value = Now
        cbClosed.Checked = False
        ' MaxRows is set to 0 after the grid is cleared; Display sets the row count again when it
        ' loads a record.
        grdUser.MaxRows = 0
        RBtnShipDt.Checked = True

    End Sub
    Sub Enable()
        txtCompany.Enabled = True
        txtBuyer.Enabled = True
        txtSeason.Enabled = True
        txtCountry.Enabled = True
        txtGarDesc.Enabled = True
        txtOrderNo.Enabled = True
        txtrefid.Enabled = True
        txtref.Enabled = True
        txtTemplate.Enabled = True
        txtSampDt.Enabled = True
        grdUser.Enabled = True
        txtSampNo.Enabled = True
        DTPShift.Enabled = True
        DTPPackage.Enabled = True
        txtStyle.Enabled = True
        GroupBox2.Enabled = True
        cbexcludesun.Enabled = True
        btColorSub.Enabled = True
        btnColorAdd.Enabled = True
        Panel3.Enabled = True
    End Sub
    Sub Disable()
        txtCompany.Enabled = False
        txtBuyer.Enabled = False
        txtSeason.Enabled = False
        txtCountry.Enabled = False
        txtGarDesc.Enabled = False
        txtOrderNo.Enabled = False
        txtrefid.Enabled = False
        txtref.Enabled = False
        txtTemplate.Enabled = False
        txtSampDt.Enabled = False
        grdUser.Enabled = False
        txtSampNo.Enabled = False
        DTPPackage.Enabled = False
        DTPShift.Enabled = False
        txtStyle.Enabled = False
        GroupBox2.Enabled = False
        cbexcludesun.Enabled = False
        btColorSub.Enabled = False
        btnColorAdd.Enabled = False
        Panel3.Enabled = False
    End Sub
    ''' <summary>
    ''' Reopens the assignment panel for the task cell chosen in grdUser. Every Grddetails row is
    ''' unticked and its days set to 0, and then each row whose column 2 CellTag matches an ID in
    ''' the task's CellTag list is ticked.
    ''' </summary>
    Public Sub userAssigned()
        Dim str() As String
        Dim r As Integer

        Dim sp_Arr() As String

        Dim cntuser As Integer = 0
        grdUser.Col = gac
        grdUser.Row = gar
        grdUser.Col = coldays
        ' The days list is read from the hidden coldays column of the same row, before the column
        ' is switched back to gac.
        str = Split(grdUser.Text, ",")
        grdUser.Col = gac


        With Grddetails

            For r = 1 To Grddetails.MaxRows
                .Row = r
                .Col = 1
                .Value = 0
                .Col = 6
                .Text = 0
                grdUser.Col = gac
                If Not grdUser.CellTag Is Nothing Then
                    Dim value As String = grdUser.CellTag
                    Dim delimiters As Char() = {","c}
                    sp_Arr = value.Split(delimiters)
                    For Each sp_Str In sp_Arr
                        .Col = 2
                        If .CellTag = Val(sp_Str) Then
                            .Col = 1
                            .Value = 1
                            .Col = 6
                            ' Days are handed out in the order matches are found while walking
                            ' down Grddetails, one entry per match. Once the list runs out, any
                            ' further match gets 0.
                            If cntuser >= str.Length Then
                                .Text = 0
                            Else
                                .Text = Val(str(cntuser))
                                cntuser += 1
                            End If


                        End If
                    Next
                Else
                    .Col = 1
                    .Value = 0
                    .Col = 6
                    .Text = 0
                End If
            Next
        End With
        ' The panel is shown at a fixed position, with the cursor on its first cell.
        PnlnewUser.Left = 100
        PnlnewUser.Top = 200
        PnlnewUser.Visible = True
        Grddetails.SetActiveCell(1, 1)
        Grddetails.Focus()
    End Sub

    Private Sub grdUser_DblClick(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_DblClickEvent) Handles grdUser.DblClick
        ' Column 2 opens the task lookup and column 6 opens user assignment; both first store the
        ' clicked cell in gac and gar for those routines.
        If grdUser.ActiveCol = 2 Then
            gac = grdUser.ActiveCol
            gar = grdUser.ActiveRow
            Call TaskHelp()
        ElseIf grdUser.ActiveCol = 6 Then
            gac = grdUser.ActiveCol
            gar = grdUser.ActiveRow
            Call userAssigned()
        End If
    End Sub

    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        ' Enter or F2 opens the lookup with the trimmed text and then tabs on. Backspace or Delete
        ' clears the whole field and resets its Tag id to 0, so a partial edit cannot leave a
        ' stale id behind.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Call BuyerHelp(Trim(txtBuyer.Text))
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            sender.text = ""
            sender.Tag = 0
        End If
    End Sub

    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Call CompanyHelp(Trim(txtCompany.Text))
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            sender.text = ""
            sender.Tag = 0
        End If
    End Sub

    Private Sub txtCountry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCountry.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Call CountryHelp(Trim(txtCountry.Text), "")
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            sender.text = ""
            sender.Tag = 0
        End If
    End Sub

    Private Sub txtGarDesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarDesc.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Call GarmentHelp(Trim(txtGarDesc.Text))
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            sender.text = ""
            sender.Tag = 0
        End If
    End Sub

    Private Sub txtSeason_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            ' Unlike the other lookups, the season text is passed untrimmed.
            Call SeasonHelp(txtSeason.Text)
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            sender.text = ""
            sender.Tag = 0
        End If
    End Sub

    Private Sub txtrefid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtrefid.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            ' The lookup is chosen by the record type option and searches on txtref's text. The
            ' Others type runs no lookup but still tabs on.
            If optSample.Checked = True Then
                Call SampleHelp(txtref.Text)
            ElseIf OptRegular.Checked = True Then
                Call IPOHelp(Trim(txtref.Text))
            ElseIf optEnquiry.Checked = True Then
                Call EnquiryHelp(Trim(txtref.Text))
            ElseIf OptOthers.Checked = True Then

            End If
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub txtSampNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSampNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            ' pc is cleared while the lookup or load runs and set again afterwards. A number of 0,
            ' including empty or non-numeric text, opens the record lookup instead of loading.
            pc = False
            If Val(txtSampNo.Text) = 0 Then
                Call TAHelp()
            Else
                Call Display()
            End If
            pc = True
        End If
    End Sub

    Private Sub frmShedTA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sets obj's Timeout to -1 before any other call on obj from this form.
        obj.Timeout = -1
        ' A width of 0 hides the coldays column, which holds the per-user days read by
        ' userAssigned.
        grdUser.ColWidth(coldays) = 0
        Call GetUserTable()
        ' Starting with an empty CurrenMode, which Save passes to obj.SheduleTA as its mode.
        CurrenMode = ""
        Call ToolbarWhenLoad(tbrGeneral)
        If OptRegular.Checked = True Then
            BtnImage.Visible = True
        Else
            BtnImage.Visible = False
        End If
        Call createTempTable()
        RBtnShipDt.Checked = True
        CreateXMlFile()
        pnlPhotofront.Visible = False
        ClearPhoto()
    End Sub

End Class
