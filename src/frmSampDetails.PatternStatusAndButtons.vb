' Builds an HTML pattern-status report and handles the search form's buttons, link labels and
' radio buttons. PatternStatusPrint sends a query through WovenService. The query joins the
' pattern header to the company, buyer, garment, country and user masters, with the BuildCondition
' fragment appended to its WHERE clause. It writes the rows to Report.html in the common
' application data folder and opens that file in frmReports. cmdPrint_Click picks the sample or
' pattern report from the form's Tag. Clear resets the filters, and StrCond and StrCompCond turn
' the filter controls' Tag ids and date pickers into SQL fragments.
Imports System.IO
Partial Public Class frmSampDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each non-blank filter argument is printed once in a heading table, and its column is dropped
    ''' from the detail grid because every row would repeat it. Blank arguments leave the column in
    ''' the grid.
    ''' </summary>
    Private Function PatternStatusPrint(Optional ByVal StrCond As String = "", Optional ByVal StrCompany As String = "", Optional ByVal StrBuyer As String = "", Optional ByVal StrGarment As String = "", Optional ByVal StrCountry As String = "", Optional ByVal StrMerchandiser As String = "")

        Dim StrHtmlFile As String
        Dim Str As String
        Dim DsPrint As New DataSet
        Dim Choice As Double
        Dim StrQuery As String
        Dim RetData As String

        Dim ObjWoven As New WovenServ.WovenService
        Dim FS As FileStream
        Dim Fob As frmReports
        Dim SW As StreamWriter

        Try
            Dim I As Integer
            Dim DtRow As DataRow

            If Trim(StrCompany) = "" Then Str &= " ,C.Company as Company"
            If Trim(StrBuyer) = "" Then Str &= " ,B.Buyer as Buyer"
            If Trim(StrGarment) = "" Then Str &= " ,G.Garment as Garment"
            If Trim(StrCountry) = "" Then Str &= " ,Co.Country as Country"
            If Trim(StrMerchandiser) = "" Then Str &= " ,U.UserName as UserName"

            ' The comma joins are inner joins, so a pattern with no matching master row in any of
            ' the five tables is left out. Dates use style 103 (dd/mm/yyyy), and the SQL Server
            ' default date shows as blank. For example, a JtobeCompDate of 1900-01-01 gives an
            ' empty CommitedDt. BuildCondition's text follows a condition directly, so it must be
            ' empty or begin with a conjunction.
            StrQuery = "select P.PatternNo as PatternNo," & _
                                    "U.UserName ," & _
                                    "B.Buyer," & _
                                    "P.Style as StyleNo,  " & _
                                    "G.Garment as Garment," & _
                                    "P.SSizeSet  as Sizes,  " & _
                                    "P.SPurpose as Purpose,  " & _
                                    "Case When  Convert(Varchar(10),P.IDeliveryOn,103) = '01/01/1900' then  '' else  Convert(Varchar(10),P.IDeliveryOn,103) End as ReqDt,  " & _
                                    "Case when  convert(Varchar(10),P.JtobeCompDate,103) = '01/01/1900'  then '' else  convert(Varchar(10),P.JtobeCompDate,103) End   as CommitedDt,  " & _
                                    "JRemarks as  Remarks " & _
                                    " from  tblPatternHdr P,tblCompanyMst C, " & _
                                    " tblBuyerMst B,tblGarmentMst G, " & _
                                    " tblCountryMst Co,tblUserMst U" & _
                                    " Where  C.CompanyId  =  P.CompId and " & _
                                    "  P.UserId = U.UserId " & _
                                    " and B.BuyerId = P.BuyerId and " & _
                                    " Co.CountryId  = P.CountryId and G.GarmentId = p.GarmentId " & BuildCondition() & _
                                    " Order by P.PatternNo"

            ' The service returns XML, which modCommon.GetDataSet turns back into a DataSet. Any
            ' failure here falls through to the Catch below.
            RetData = ObjWoven.ExecuteQuery(StrQuery).OuterXml
            DsPrint = modCommon.GetDataSet(RetData, "")
            StrHtmlFile = "<HTML> <Boby>"
            StrHtmlFile &= "<center><Font face ='Courier New' size=4><b>PATTERN  STATUS </b></font></center>"

            ' The heading table is written only when at least one filter was supplied.
            If Trim(StrCompany) <> "" Or Trim(StrBuyer) <> "" Or Trim(StrGarment) <> "" Or Trim(StrCountry) <> "" Or Trim(StrMerchandiser) <> "" Then
                StrHtmlFile &= "<Table Border = 1 cellspacing=0 width=350 bordercolorlight  = Gray bordercolordark  = White>"
                If Trim(StrCompany) <> "" Then StrHtmlFile &= "<TR><TD><Font size=2> Company</TD><TD><Font size=2>" & Trim(StrCompany) & "&nbsp;</font></TD>"
                If Trim(StrBuyer) <> "" Then StrHtmlFile &= "<TR><TD><Font size=2> Buyer</font></TD><TD><Font size=2>" & Trim(StrBuyer) & "&nbsp;</font></TD>"
                If Trim(StrGarment) <> "" Then StrHtmlFile &= "<TR><TD><Font size=2> Description.</font></TD><TD><Font size=2>" & Trim(StrGarment) & "&nbsp;</font></TD>"
                If Trim(StrCountry) <> "" Then StrHtmlFile &= "<TR><TD><Font size=2> Country</font></TD><TD><Font size=2>" & Trim(StrCountry) & "&nbsp;</font></TD>"
                If Trim(StrMerchandiser) <> "" Then StrHtmlFile &= "<TR><TD><Font size=2> Merchandiser </font></TD><TD><Font size=2>" & Trim(StrMerchandiser) & "&nbsp;</font></TD>"

                StrHtmlFile &= "</Table>"
            End If
            ' The presence of a table is what decides between the report and the "No Records
            ' Found" message.
            If DsPrint.Tables.Count > 0 Then

                StrHtmlFile &= "<BR><table Border = 1 cellspacing=0 bordercolorlight  = Gray bordercolordark  = White>"
                StrHtmlFile &= "<tr>"
                ' The header cells and the row cells below use the same conditions in the same
                ' order. Any column added or hidden must change both places, or the cells will
                ' shift under the wrong headings.
                If Trim(StrMerchandiser) = "" Then StrHtmlFile &= "<td  width=160 NoWrap><Font size = 1>Merchandiser</Font></td>"
                If Trim(StrBuyer) = "" Then StrHtmlFile &= "<td width=160 NoWrap><Font size = 1>Buyer</Font> </td>"
                StrHtmlFile &= "<td width=100 NoWrap><Font size = 1>Style No</Font> </td>"
                If Trim(StrGarment) = "" Then StrHtmlFile &= "<td width=200 NoWrap><Font size = 1>Description</Font></td>"
                StrHtmlFile &= "<td width=75 NoWrap><Font size = 1>Size Reqd</Font> </td>"
                StrHtmlFile &= "<td width=75 NoWrap><Font size = 1>Purpose</Font> </td>"
                StrHtmlFile &= "<td width=85 NoWrap><Font size = 1>Req Date</Font> </td>"
                StrHtmlFile &= "<td width=90 NoWrap><Font size = 1>Commited Dt</Font> </td>"
                StrHtmlFile &= "<td width=350 NoWrap><Font size = 1>Remarks</Font> </td>"

                StrHtmlFile &= "</tr>"
                Choice = DsPrint.Tables(0).Rows(0).Item("PatternNo")

                For I = 0 To DsPrint.Tables(0).Rows.Count - 1
                    DtRow = DsPrint.Tables(0).Rows(I)
                    StrHtmlFile &= "<tr>"
                    ' Each value is trimmed and followed by a non-breaking space, so empty cells
                    ' still draw their borders.
                    If Trim(StrMerchandiser) = "" Then StrHtmlFile &= "<td  Nowrap><Font size = 1>" & Trim(DtRow("UserName").ToString) & "&nbsp;</font></td>"
                    If Trim(StrBuyer) = "" Then StrHtmlFile &= "<td Nowrap><Font size = 1>" & Trim(DtRow("Buyer").ToString) & "&nbsp;</font></td>"
                    StrHtmlFile &= "<td Nowrap><Font size = 1>" & Trim(DtRow("StyleNo").ToString) & "&nbsp;</font></td>"
                    If Trim(StrGarment) = "" Then StrHtmlFile &= "<td Nowrap><Font size = 1>" & Trim(DtRow("Garment").ToString) & "&nbsp;</font></td>"
                    StrHtmlFile &= "<td Nowrap><Font size = 1>" & Trim(DtRow("Sizes").ToString) & "&nbsp;</font></td>"
                    StrHtmlFile &= "<td Nowrap><Font size = 1 >" & Trim(DtRow("Purpose").ToString) & "&nbsp;</font></td>"
                    StrHtmlFile &= "<td ><Font size = 1>" & Trim(DtRow("ReqDt").ToString) & "&nbsp;</font></td>"
                    StrHtmlFile &= "<td ><Font size = 1>" & Trim(DtRow("CommitedDt").ToString) & "&nbsp;</font></td>"
                    StrHtmlFile &= "<td Nowrap><Font size = 1>" & Trim(DtRow("Remarks").ToString) & "&nbsp;</font></td>"
                    StrHtmlFile &= "</tr>"
                    DtRow = Nothing
                Next
                StrHtmlFile &= " </Table> "

                ' FileMode.Create overwrites the report from any earlier run. The writer and
                ' stream are closed before navigation, so the browser control reads a complete
                ' file.
                FS = New IO.FileStream(Application.CommonAppDataPath & "\Report.html", System.IO.FileMode.Create)
                SW = New StreamWriter(FS)
                ' The closing tags are added only in this branch, just before the file is written.
                StrHtmlFile &= "</Body></Html>"
                SW.Write(StrHtmlFile)
                SW.Close()
                FS.Close()

                Fob = New frmReports
                Fob.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
                Fob.Show()
                Fob.BringToFront()
            Else
                MsgBox("No Records Found ", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            End If
        Catch ex As Exception
            ' The full exception text, including the stack trace, is shown to the user.
            MsgBox(ex.ToString, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
        End Try

    End Function

    ''' <summary>
    ''' A Tag of "S" runs the sample report and then HistorySave. A Tag of "P" runs the pattern
    ''' report with the current company, buyer, garment and merchandiser text. Any other Tag does
    ''' nothing.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Select Case Me.Tag
            Case "S"
                SampleStatusReport()
                '16-Nov-07
                HistorySave()
            Case "P"
                PatternStatusPrint("", txtCompany.Text, txtBuyer.Text, txtGarment.Text, "", txtMerchandiser.Text)
        End Select
    End Sub

    ''' <summary>
    ''' Val gives 0 for an empty or non-numeric Tag, so help opens only when no buyer id has been
    ''' picked yet. Once an id is set, clicks are ignored until Clear empties the Tag.
    ''' </summary>
    Private Sub lilblBuyer_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lilblBuyer.LinkClicked
        If Val(txtBuyer.Tag) = 0 Then BuyerHelp()
    End Sub
    Private Sub lilblcompany_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If Val(txtCompany.Tag) = 0 Then CompanyHelp()
    End Sub
    Private Sub lilblGarment_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lilblGarment.LinkClicked
        If Val(txtGarment.Tag) = 0 Then GarmentHelp()
    End Sub
    Private Sub lilblMerchandiser_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lilblMerchandiser.LinkClicked
        If Val(txtMerchandiser.Tag) = 0 Then UsersHelp()
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Clear()
    End Sub

    ''' <summary>
    ''' The job-completed options are disabled when job-assigned is No and enabled for Yes or None.
    ''' If none of the three is checked, nothing changes.
    ''' </summary>
    Private Sub Panena()
        If radJobAssignNo.Checked = True Then
            RadJobCompletedNo.Enabled = False
            RadJobCompletedNone.Enabled = False
            RadJobCompletedYes.Enabled = False
        ElseIf RadJobassignYes.Checked = True Then
            RadJobCompletedNo.Enabled = True
            RadJobCompletedNone.Enabled = True
            RadJobCompletedYes.Enabled = True
        ElseIf RadJobAssignNone.Checked = True Then
            RadJobCompletedNo.Enabled = True
            RadJobCompletedNone.Enabled = True
            RadJobCompletedYes.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The company is reset to the global company rather than cleared, so StrCond keeps filtering
    ''' by it. RadNo is checked and both date pickers are disabled, which matches StrCond skipping
    ''' the date range while RadNo is checked. SelectedIndex 0 requires the approval combo to hold
    ''' at least one item.
    ''' </summary>
    Private Sub Clear()
        LabelTrackChanges.Tag = "" '15-Apr-06
        txtCompany.Text = gblCompDet.Company
        txtCompany.Tag = gblCompDet.CompanyId
        txtBuyer.Text = ""
        txtBuyer.Tag = ""
        txtProgramRef.Text = ""
        txtProgramRef.Tag = ""
        txtGarment.Text = ""
        txtGarment.Tag = ""
        txtStyle.Text = ""
        txtStyle.Tag = ""
        txtSeason.Text = ""
        txtSeason.Tag = ""
        txtMerchandiser.Text = ""
        txtMerchandiser.Tag = ""
        txtBGroup.Text = ""
        txtBGroup.Tag = ""
        txtDivision.Text = ""
        txtDivision.Tag = ""
        RadNo.Checked = True
        RadApprovedNone.Checked = True
        RadJobAssignNone.Checked = True
        RadJobCompletedNone.Checked = True
        DtpFromDt.Value = Today
        dtptoDate.Value = Today
        DtpFromDt.Enabled = False
        dtptoDate.Enabled = False
        txtProgramRef.Text = ""
        CheckBoxWithImage.Checked = False
        txtCompany.Focus()
        ComboBoxApprovalStatus.SelectedIndex = 0
        TextBoxSampleType.Text = ""
        TextBoxSampleType.Tag = ""
        ' Setting MaxRows to 0 removes every row from the details grid.
        grdDetails.MaxRows = 0
    End Sub

    ''' <summary>
    ''' Animates the header collapse one pixel per step. Each step shrinks the header height L and
    ''' the grid height K and moves the grid up. An empty 600,000-pass loop sets the delay, so the
    ''' speed depends on the CPU. Starting from 117, the loop stops when the header reaches 22,
    ''' after 95 steps. The grid then ends at 496 − 95 = 401 pixels high and 95 pixels higher up. If
    ''' the header is already below 23, nothing moves, but the Show button still appears.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Dim I As Integer
        Dim L As Integer
        Dim K As Integer
        L = 117
        K = 496
        Dim gridPoint As Point = PanelGrid.Location
        While PanelHeader.Size.Height >= 23
            For I = 0 To 599999
            Next
            L = L - 1
            K = K - 1
            gridPoint.Y = gridPoint.Y - 1
            PanelHeader.Size = New Size(995, L)
            PanelGrid.Size = New Size(995, K)
            PanelGrid.Location = gridPoint
            grdDetails.Size = New Size(995, K)
            grdDetails.Location = gridPoint
        End While
        ButtonShow.Visible = True
    End Sub

    ''' <summary>
    ''' Only an approval status of None lets the job-assigned and job-completed panels be used. The
    ''' Yes and No handlers below disable them.
    ''' </summary>
    Private Sub RadApprovedNone_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadApprovedNone.CheckedChanged
        If RadApprovedNone.Checked Then
            pnlJobasign.Enabled = True
            pnlJobcompleted.Enabled = True
        End If
    End Sub

    Private Sub RadApprovedYes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadApprovedYes.CheckedChanged
        If RadApprovedYes.Checked Then
            pnlJobasign.Enabled = False
            pnlJobcompleted.Enabled = False
        End If

    End Sub

    Private Sub RadapprovedNo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadapprovedNo.CheckedChanged
        If RadapprovedNo.Checked Then
            pnlJobasign.Enabled = False
            pnlJobcompleted.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The result starts with " And", so callers append it after an existing WHERE condition.
    ''' MFinished='Y' is always included. An id filter is added only when Val of its Tag is
    ''' non-zero.
    ''' </summary>
    Public Function StrCond() As String
        StrCond = " And MFinished='Y'"

        If Val(txtCompany.Tag) <> 0 Then StrCond &= " And S.CompID=" & Val(txtCompany.Tag)

        If Val(txtBuyer.Tag) <> 0 Then
            StrCond &= " and S.BuyerID=" & Val(txtBuyer.Tag)
        End If

        If Val(txtGarment.Tag) <> 0 Then
            StrCond &= " And S.GarmentID=" & Val(txtGarment.Tag)
        End If

        If Val(txtBuyer.Tag) <> 0 Then
            StrCond &= " and S.BuyerID=" & Val(txtBuyer.Tag)
        End If

        If Val(txtSeason.Tag) <> 0 Then
            StrCond &= " and S.SeasonId=" & Val(txtSeason.Tag)
        End If

        ' Single quotes are doubled so the style stays one SQL literal. For example, O'Neil
        ' becomes 'O''Neil'.
        If Len(txtStyle.Text) <> 0 Then
            StrCond &= " and S.Style='" & Replace(Trim(txtStyle.Text), "'", "''") & "'"
        End If

        If Val(txtMerchandiser.Tag) <> 0 Then
            StrCond &= " and S.userID=" & Val(txtMerchandiser.Tag)
        End If
        ' The date range applies whenever RadNo is unchecked. BETWEEN includes both end dates.
        ' CDate values are concatenated in the current culture's date format.
        If RadNo.Checked = False Then
            StrCond &= " And SampDate between '" & CDate(DtpFromDt.Text) & "' And '" & CDate(dtptoDate.Text) & "'"
        End If
    End Function

    ''' <summary>
    ''' Yes keeps completions inside the picker range, and No keeps those outside it. With None
    ''' checked, the function returns Nothing, which concatenates as an empty string. Under SQL null
    ''' rules, NOT BETWEEN also drops rows whose CompleteOn is NULL.
    ''' </summary>
    Public Function StrCompCond() As String
        If RadJobCompletedYes.Checked Then
            StrCompCond &= " And CompleteOn between '" & CDate(DtpFromDt.Text) & "' And '" & CDate(dtptoDate.Text) & "'"
        ElseIf RadJobCompletedNo.Checked Then
            StrCompCond &= " And CompleteOn not between '" & CDate(DtpFromDt.Text) & "' And '" & CDate(dtptoDate.Text) & "'"
        End If
    End Function
End Class
