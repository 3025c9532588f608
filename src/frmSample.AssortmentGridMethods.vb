' Drives a sample-request form: grid row buttons, lookup pop-ups for importer, season, company,
' supplier and colour, a notification mail queued through a web-service procedure, and an image
' picker. The main path starts in grdAssort, a colour-by-size quantity grid whose row 1 holds size
' headings, column 1 colours and the last column row totals. Each edit runs GridEdit to total the
' active row, sums the row totals into txtTotAssort, then calls SetQty. SetQty rebuilds AssDt from
' the grid and writes quantities into grdFabDetails and grdTrimDetails. Lookup text boxes keep the
' chosen id in Tag, which key-up handlers reset when the text is emptied.
Imports ADODB
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO

Partial Public Class frmSample
    Inherits System.Windows.Forms.Form

#Region "Form Variables "
    ''' <summary>
    ''' Folder of the last image picked in OpenFile; empty until the first successful pick, so the
    ''' dialog then starts at C:\.
    ''' </summary>
    Dim InitialDir As String
#End Region

#Region "Form Display Methods"

    'new add button for second existing add
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' MaxRows is raised first so the grid has room for the extra blank row inserted at the
        ' active row.
        grdAppDetails.MaxRows = grdAppDetails.MaxRows + 1
        grdAppDetails.InsertRows(grdAppDetails.ActiveRow, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Delete_Row removes the active row, then MaxRows is lowered by one so the row count
        ' matches.
        Call Delete_Row(grdAppDetails.ActiveRow, grdAppDetails, 1)
        grdAppDetails.MaxRows = grdAppDetails.MaxRows - 1
    End Sub

    Private Sub tabmain_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabmain.LostFocus
    End Sub

    Private Sub txtSampDt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSampDt.LostFocus
        Call DisposeError()
    End Sub

    Private Sub txtSpecialInst_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSpecialInst.KeyDown

    End Sub

    Private Sub txtCountry_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCountry.KeyUp
        ' An emptied box must not keep the id of an earlier lookup, so Tag is reset along with the
        ' text.
        If Len(txtCountry.Text) = 0 Then
            txtCountry.Tag = ""
        End If
    End Sub

#End Region

#Region "Form KeyDown Methods"

    Private Sub txtRepSampNo_KeyDown1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRepSampNo.KeyDown
        ' Runs on any key in this box, not only Enter, but only while OpType is "New"; it calls
        ' Retrieve(1) and then sets the toolbar for adding.
        If OpType = "New" Then
            Call Retrieve(1)
            Call ToolbarWhenAdd(tbrGeneral)
        End If
    End Sub

    Private Sub txtImporter_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtImporter.KeyDown
        ' Enter or F2 opens the importer lookup; clicking Label20 does the same.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            Call ImporterHelp()
        End If
    End Sub

    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label20.Click
        Call ImporterHelp()
    End Sub

    Private Sub txtImporter_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtImporter.KeyUp
        If Len(txtImporter.Text) = 0 Then
            txtImporter.Tag = ""
        End If
    End Sub

#End Region

#Region "FireMail Fucntions"

    'Fire mail to Sample Dept when add new sample request
    Private Sub Firemailnew()
        Dim strBody, SampName, mailid, subject As String
        Dim Msclient1 As New WovenServ.WovenService
        Dim rsMail As DataSet = New DataSet
        Dim strQuery As String

        ' Recipients are all users whose sampdept flag is 'Y'.
        strQuery = "select Username,MailId from tblusermst where sampdept='Y'"
        rsMail = ExecuateQuery(strQuery)
        With rsMail
            ' With no result table the mail is skipped without a message; with an empty table the
            ' user is told no record was found.
            If .Tables.Count = 0 Then
                Exit Sub
            End If

            If .Tables(0).Rows.Count = 0 Then
                MsgBox("Record Not Found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            ' Names are joined with commas for the greeting line, e.g. two users give "A,B".
            For i As Integer = 0 To .Tables(0).Rows.Count - 1
                If SampName = "" Then
                    SampName = .Tables(0).Rows(i).Item("Username")
                Else
                    SampName = SampName & "," & .Tables(0).Rows(i).Item("Username")
                End If
            Next i

            Dim j As Integer
            ' Mail ids are joined with semicolons into one recipient string, e.g. "id1;id2".
            For j = 0 To .Tables(0).Rows.Count - 1
                If mailid = "" Then
                    mailid = .Tables(0).Rows(j).Item("MailID")
                Else
                    mailid = mailid & ";" & .Tables(0).Rows(j).Item("MailID")
                End If
            Next j

            ' Subject combines the form caption with the selected sample type.
            subject = "New " & Me.lblCaption.Text & " For : " & Trim(Me.cboSampleType.SelectedItem)

            strBody = "Mail From Target ERP" & vbNewLine
            strBody = strBody & "--------------------------------------------------------------" & vbNewLine & vbNewLine
                strBody = strBody & "Kind Attn  : " & SampName & vbNewLine & vbNewLine

                strBody = strBody & vbTab & "Please Confirm Delivery Date and Time For Style : " & Trim(txtStyle.Text) & vbNewLine & vbNewLine

                strBody = strBody & "Thanks" & vbNewLine
                ' First letter of the user name is upper-cased and the rest lower-cased, so
                ' "aDMIN" becomes "Admin".
                strBody = strBody & Mid$(UCase(gblUserName), 1, 1) & Mid$(LCase(gblUserName), 2, Len(gblUserName)) & ""


            Dim strResult As String
            Try
                Dim Msclient As New WovenServ.WovenService
                Dim Sparam As New WovenServ.SqlParameter
                Dim Sparam1 As New WovenServ.SqlParameter
                Dim Sparam2 As New WovenServ.SqlParameter
                Dim Sparam3 As New WovenServ.SqlParameter

                Sparam.ParameterName = "@Mailto"
                Sparam.DbType = WovenServ.DbType.String
                Sparam1.ParameterName = "@MailFrom"
                Sparam1.DbType = WovenServ.DbType.String

                Sparam2.ParameterName = "@MailSubject"
                Sparam2.DbType = WovenServ.DbType.String
                Sparam3.ParameterName = "@MailText"
                Sparam3.DbType = WovenServ.DbType.String

                Sparam.Value = mailid
                Sparam1.Value = gblUserDet.EMAIL

                Sparam2.Value = subject
                Sparam3.Value = strBody

                ' A VB bound of 3 gives four slots, one for each procedure parameter: to, from,
                ' subject and text.
                Dim aryPar(3) As WovenServ.SqlParameter
                aryPar(0) = Sparam
                aryPar(1) = Sparam1
                aryPar(2) = Sparam2
                aryPar(3) = Sparam3

                ' The mfiremailsave procedure receives the mail fields; its returned string is not
                ' checked, and any exception is only shown to the user.
                strResult = Msclient.ExecuteProcedure("mfiremailsave", aryPar)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End With
    End Sub
#End Region

#Region "grdAssort Methods"
    ''' <summary>
    ''' On each key release the active row total is recomputed, then the grand total is rebuilt from
    ''' the last column of every row with a colour in column 1. For example, row totals 10 and 15
    ''' give 25. SetQty then pushes the new figures to the fabric and trim grids.
    ''' </summary>
    Private Sub grdAssort_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyUpEvent) Handles grdAssort.KeyUpEvent
        Call GridEdit()
        Dim i As Integer
        txtTotAssort.Text = 0
        For i = 1 To grdAssort.MaxRows

            grdAssort.Row = i
            grdAssort.Col = 1

            If Trim(grdAssort.Text) <> "" Then
                grdAssort.Col = grdAssort.MaxCols
                txtTotAssort.Text = Val(txtTotAssort.Text) + Val(grdAssort.Text)
            End If
        Next i
        Call SetQty()
    End Sub

    ''' <summary>
    ''' Rebuilds the last-column total of the active row from size columns 2 to MaxCols-1. It
    ''' returns early when there is no active row, when the header row 1 is active, or when the
    ''' active column is the colour or total column. For example, sizes 3, 4 and 5 give 12.
    ''' </summary>
    Private Sub GridEdit()
        Dim Actcol As Integer
        Dim Tot As Double
        With grdAssort
            If .ActiveRow = 0 Then Exit Sub

            If .ActiveRow = 1 Then Exit Sub

            Actcol = .ActiveCol
            If Actcol = 1 OrElse Actcol = .MaxCols Then
                Exit Sub
            End If
            .Row = .ActiveRow
            .Col = .MaxCols
            ' The total starts from 0 so the loop does not add onto the previous total.
            .Text = 0
            Dim colno As Integer
            For colno = 2 To .MaxCols - 1
                .Col = colno
                Tot = Val(.Text)
                .Col = .MaxCols
                .Text = Val(.Text) + Tot
            Next
        End With
    End Sub

    ''' <summary>
    ''' Returns True only when the trimmed, case-insensitive colour appears at least twice in column
    ''' 1. The first match counts as the entry itself, so a value already typed into the grid is not
    ''' reported as its own duplicate.
    ''' </summary>
    Private Function ColorDuplicate(ByVal strCurrentColor As String) As Boolean
        Dim blnExist As Boolean
        ColorDuplicate = False
        With grdAssort
            For i As Integer = 1 To .MaxRows
                .Row = i
                .Col = 1
                If Trim(UCase(.Text)) = Trim(UCase(strCurrentColor)) Then
                    If blnExist = True Then
                        ColorDuplicate = True
                        Exit Function
                    Else
                        blnExist = True
                    End If
                End If
            Next i
        End With
    End Function

    Private Sub grdAssort_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdAssort.KeyDownEvent
        Dim keyA As KeyEventArgs
        keyA = New KeyEventArgs(e.keyCode)
        Call frmSample_KeyDown(sender, keyA)
        ' Every key is first passed to the form's KeyDown handler. F2 in the colour column opens
        ' the colour lookup. Key code 37 (left arrow) moves one cell left and is then zeroed so
        ' the grid does not act on it again.
        If e.keyCode = Keys.F2 And grdAssort.ActiveCol = 1 Then
            Call GetDetails(Val(grdAssort.ActiveRow), Val(grdAssort.ActiveCol))
        ElseIf e.keyCode = 37 Then
            grdAssort.SetActiveCell(grdAssort.ActiveCol - 1, grdAssort.ActiveRow)
            grdAssort.Focus()
            e.keyCode = 0
        End If
    End Sub

    ''' <summary>
    ''' Only column 1 has a lookup; other columns fall through, and lookup errors are shown as
    ''' critical messages.
    ''' </summary>
    Private Function GetDetails(ByVal Actrow As Integer, ByVal ActCol As Integer)
        Dim StrSql, strText As String
        Dim i As Integer = 0
        Try
            strText = ""
            With grdAssort
                .Row = Actrow
                .Col = ActCol
                Select Case ActCol
                    Case 1
                        Call ColorMasterhelp(Trim(.Text), Actrow, ActCol)
                End Select
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

    End Function

    Private Sub ColorMasterhelp(Optional ByVal StrDefText As String = "", Optional ByVal Actrow As Integer = 1, Optional ByVal ActCol As Integer = 1)
        Dim strWhere, strText As String
        Dim GCol As New clsGblSearch
        Dim ColorId As New clsGblSearch.ColorCode
        strWhere = ""
        ' Uses the cell text as the default search with no extra filter. On a pick, the
        ' description goes into the cell and the colour id into CellTag, which AddRowsToDt later
        ' reads as ColorId.
        ColorId = GCol.ColorDescHelp(Trim(StrDefText), strWhere, 1)
        If ColorId.Ret = True Then
            grdAssort.Row = Actrow
            grdAssort.Col = ActCol
            grdAssort.Text = ColorId.ColorDesc
            grdAssort.CellTag = ColorId.ColorId
        End If
    End Sub

    Private Sub grdAppDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdAppDetails.KeyDownEvent
        Dim keyA As KeyEventArgs
        keyA = New KeyEventArgs(e.keyCode)
        Call frmSample_KeyDown(sender, keyA)
    End Sub

    Private Sub frmSample_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        GuIdentity = "T"
    End Sub

    Private Sub SeasonHelp()
        Dim strWhere As String
        ' The lookup only opens while Tag holds no id; Val treats an empty Tag as 0. After a pick,
        ' focus moves to txtGarDesc. To choose again the text must be cleared, and key-up then
        ' resets Tag.
        If Val(txtSeason.Tag) = 0 Then
            Dim GSeason As New clsGblSearch
            Dim rsSeason As New clsGblSearch.SeasonType
            'Season type

            rsSeason = GSeason.SeasonMaster(Trim(txtSeason.Text))
            If rsSeason.Ret = True Then
                txtSeason.Text = Trim(rsSeason.Season)
                txtSeason.Tag = Val(rsSeason.SeasonId)
                txtGarDesc.Focus()
            End If
        End If
    End Sub

    Private Sub txtSeason_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            Call SeasonHelp()
        End If
    End Sub

    Private Sub Label23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label23.Click
        Call SeasonHelp()
    End Sub

    Private Sub txtSeason_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyUp
        If Len(txtSeason.Text) = 0 Then
            txtSeason.Tag = ""
        End If
    End Sub
    ''' <summary>
    ''' Flattened copy of grdAssort with one row per colour and size cell, rebuilt by each SetQty
    ''' call.
    ''' </summary>
    Dim AssDt As DataTable

    Private Sub SetQty()
        ' A new table is made on each call so columns and rows from the last run do not pile up.
        ' The schema must be added before the rows are copied in.
        AssDt = Nothing
        AssDt = New DataTable
        Call AddAssortDetails()
        Call AddRowsToDt()
        With grdFabDetails
            Dim rowNo, colno As Integer
            ' With no coloured rows in the grid, the fabric and trim grids are left unchanged.
            If AssDt.Rows.Count = 0 Then
                Exit Sub
            End If
            Dim Qty, GmtQty, RQty, Rtotal As Double
            For rowNo = 1 To grdFabDetails.MaxRows
                grdFabDetails.Row = rowNo
                grdFabDetails.Col = 7
                Dim strColor As String
                Dim Dr() As DataRow
                strColor = Trim(grdFabDetails.Text)
                If Len(strColor) > 0 Then
                    ' Fabric rows are matched on the colour text in column 7, with quotes doubled
                    ' so names containing an apostrophe still work in the Select filter. A match
                    ' gives that colour's row total; otherwise the grand total is used. Column 12
                    ' becomes column 9 times that quantity, e.g. 1.5 × 20 = 30.
                    Dr = AssDt.Select("color='" & Replace(Trim(strColor), "'", "''") & "'")
                    If Dr.Length > 0 Then
                        grdFabDetails.Row = rowNo
                        grdFabDetails.Col = 8
                        grdFabDetails.Text = Val(Dr(0).Item("TOTQTY"))
                        GmtQty = Val(grdFabDetails.Text)
                    Else
                        grdFabDetails.Row = rowNo
                        grdFabDetails.Col = 8
                        grdFabDetails.Text = Val(AssDt.Rows(0).Item("AlTotqty"))
                        GmtQty = Val(grdFabDetails.Text)
                    End If
                    grdFabDetails.Row = rowNo
                    grdFabDetails.Col = 9
                    Qty = Val(grdFabDetails.Text)
                    grdFabDetails.Col = 12
                    grdFabDetails.Text = Val(Qty) * Val(GmtQty)
                End If
            Next
            'Trim Details
            Dim iTrimCons As Double
            Dim iColorId As Integer
            Dim ColorDesc, SizeDesc As String
            For rowNo = 1 To grdTrimDetails.MaxRows
                grdTrimDetails.Row = rowNo
                grdTrimDetails.Col = 2
                If Len(grdTrimDetails.Text) > 0 Then
                    grdTrimDetails.Col = 3
                    iColorId = Val(grdTrimDetails.CellTag)
                    ColorDesc = Trim(grdTrimDetails.Text)
                    grdTrimDetails.Row = rowNo
                    grdTrimDetails.Col = 4
                    SizeDesc = Trim(grdTrimDetails.Text)
                    Dim DrCSD() As DataRow
                    Dim DrC() As DataRow
                    Dim DrS() As DataRow
                    Dim S As Integer
                    Rtotal = 0
                    ' Trim rows use colour from column 3 and size from column 4. Quantity is
                    ' chosen in order: the exact colour-and-size Qty, else that colour's total,
                    ' else the sum of Qty for that size over all colours, else the grand total.
                    ' For example, size M with 5 red and 7 blue and no colour match gives 12.
                    DrCSD = AssDt.Select("Color='" & Replace(Trim(ColorDesc), "'", "''") & "' And Size='" & Replace(Trim(SizeDesc), "'", "''") & "'")
                    DrC = AssDt.Select("Color='" & Replace(Trim(ColorDesc), "'", "''") & "'")
                    DrS = AssDt.Select("Size='" & Replace(Trim(SizeDesc), "'", "''") & "'")
                    For S = 0 To DrS.Length - 1
                        Rtotal = Rtotal + Val(DrS(S).Item("Qty"))
                    Next S

                    grdTrimDetails.Row = rowNo
                    grdTrimDetails.Col = 5
                    If DrCSD.Length > 0 Then
                        grdTrimDetails.Text = Val(DrCSD(0).Item("QTY"))
                    ElseIf DrC.Length > 0 Then
                        grdTrimDetails.Text = Val(DrC(0).Item("TotQty"))
                    ElseIf DrS.Length > 0 Then
                        grdTrimDetails.Text = Val(Rtotal)
                    ElseIf AssDt.Rows.Count <> 0 Then
                        grdTrimDetails.Text = Val(AssDt.Rows(0).Item("AlTotQty"))
                    End If
                    RQty = Val(grdTrimDetails.Text)
                    grdTrimDetails.Row = rowNo
                    grdTrimDetails.Col = 6
                    iTrimCons = Val(grdTrimDetails.Text)
                    grdTrimDetails.Col = 9
                    ' Trim requirement in column 9 is the column 6 consumption times the chosen
                    ' quantity.
                    grdTrimDetails.Text = Val(iTrimCons) * Val(RQty)
                End If
            Next rowNo
        End With

    End Sub

    ''' <summary>
    ''' Column names are looked up case-insensitively by DataTable, so filters and lookups that
    ''' spell them as "TOTQTY" or "AlTotQty" still resolve.
    ''' </summary>
    Private Sub AddAssortDetails()
        With AssDt
            .Columns.Add("Color", Type.GetType("System.String"))
            .Columns.Add("ColorId", Type.GetType("System.Int64"))
            .Columns.Add("Size", Type.GetType("System.String"))
            .Columns.Add("Qty", Type.GetType("System.Double"))
            .Columns.Add("TotQty", Type.GetType("System.Double"))
            .Columns.Add("AlTotqty", Type.GetType("System.Double"))
        End With
    End Sub

    Private Sub AddRowsToDt()
        Dim rowNo, colno As Integer
        Dim DR As DataRow
        ' Data rows start at 2 because row 1 holds the size headings, and the last column is
        ' excluded because it holds totals. Each output row repeats its colour's row total and the
        ' grand total. Rows with a blank colour are dropped, so 2 colours by 3 sizes give 6 rows.
        For rowNo = 2 To grdAssort.MaxRows
            For colno = 2 To Val(grdAssort.MaxCols) - 1
                DR = AssDt.NewRow
                grdAssort.Row = rowNo
                grdAssort.Col = 1
                DR.Item("Color") = Trim(grdAssort.Text)
                DR.Item("ColorId") = Val(grdAssort.CellTag)
                grdAssort.Row = 1
                grdAssort.Col = colno
                DR.Item("Size") = Trim(grdAssort.Text)
                grdAssort.Row = rowNo
                grdAssort.Col = colno
                DR.Item("Qty") = Val(grdAssort.Text)
                grdAssort.Row = rowNo
                grdAssort.Col = grdAssort.MaxCols
                DR.Item("TotQty") = Val(grdAssort.Text)
                DR.Item("AlTotQty") = Val(txtTotAssort.Text)
                If Trim(DR.Item("Color")) <> "" Then AssDt.Rows.Add(DR)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Performs the same recalculation as the key-up handler, but while the cell is still being
    ''' edited.
    ''' </summary>
    Private Sub grdAssort_EditChange(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_EditChangeEvent) Handles grdAssort.EditChange
        Call GridEdit()
        Dim i As Integer

        txtTotAssort.Text = 0
        For i = 1 To grdAssort.MaxRows
            grdAssort.Row = i
            grdAssort.Col = 1
            If Trim(grdAssort.Text) <> "" Then
                grdAssort.Col = grdAssort.MaxCols
                txtTotAssort.Text = Val(txtTotAssort.Text) + Val(grdAssort.Text)
            End If
        Next i
        Call SetQty()

    End Sub

    Private Sub BtnRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRef.Click
        ' Lets the user rerun the fabric and trim quantity update on demand.
        Call SetQty()
    End Sub

    Private Sub CompanyHelp()
        Dim GCompany As New clsGblSearch
        Dim rsCompany As New clsGblSearch.CompanyType
        'Company type

        rsCompany = GCompany.CompanyHelp(Trim(txtSupplier.Text))    'passing parameters as  CompanyType
        If rsCompany.Ret = True Then
            txtSupplier.Text = Trim(rsCompany.Company)
            txtSupplier.Tag = Val(rsCompany.CompanyId)
        End If
    End Sub

#End Region

#Region "Supplier Details"
    Private Sub SupplierHelp(ByVal strDefltxt As String)
        Dim GFinanceType As New clsGblSearch
        Dim MhRet As New clsGblSearch.GenMasterType
        Dim strGld As String
        Try
            ' Supplier lookup is limited to account types F, S and U. On a pick it stores the
            ' account id in Tag and moves focus to TxtEnqNo.
            strGld = " And AccType in ('F','S','U') "
            MhRet = GFinanceType.GeneralMaster(strGld, "Supplier Help", Trim(strDefltxt))
            If MhRet.Ret = True Then
                txtSupplier.Text = Trim(MhRet.AccName)
                txtSupplier.Tag = Val(MhRet.AccId)
                TxtEnqNo.Focus()
            End If
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub lblSupplier_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSupplier.Click
        Dim keyA As KeyEventArgs
        ' Clicking the label acts as F2, so the same guards as the key handler apply.
        keyA = New KeyEventArgs(Keys.F2)
        Call txtSupplier_KeyDown1(sender, keyA)
    End Sub

    Private Sub txtSupplier_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSupplier.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return Then
            ' No lookup runs when the box is disabled or an id is already set. Clearing the text
            ' resets Tag to 0, which re-enables the lookup.
            If txtSupplier.Enabled = False Or Val(txtSupplier.Tag) <> 0 Then
                Exit Sub
            Else
                Call SupplierHelp(txtSupplier.Text)
            End If
        End If
    End Sub

    Private Sub txtSupplier_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSupplier.KeyPress

    End Sub

    Private Sub txtSupplier_KeyUp1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSupplier.KeyUp
        If Trim(txtSupplier.Text) = "" Then
            txtSupplier.Tag = 0
        End If
    End Sub

#End Region

#Region "Appproval Image"
    Private Sub lblnotfound_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblnotfound.LinkClicked

        ' The not-found link opens the picker only while the open button is enabled.
        If BtnOpen.Enabled = True Then
            Dim ē As New System.EventArgs
            BtnOpen_Click(sender, ē)
        End If

    End Sub


    Private Sub BtnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                          Handles BtnOpen.Click
        OpenFile()
    End Sub

    Private Sub OpenFile()
        Dim errText As String
        Try
            ' you can add a filter or keep it open for all files
            With OFDImage
                '.InitialDirectory points the directory to whatever directory is in InitialDir
                '      this value changes throughout the code as needed
                '      basically, open picture files to start with
                '      if the user selects an image in a different directory, the next time you open image
                '      it will open to that directory.
                If IO.Directory.Exists(InitialDir) Then .InitialDirectory = InitialDir Else .InitialDirectory = "C:\"

                ' Only JPEG, BMP and GIF files are offered, with JPEG selected first.
                .Filter = "JPEGs|*.jpg|BMPs|*.Bmp|GIFs|*.gif"
                .FilterIndex = 1
            End With
                If OFDImage.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim FName As FileInfo
                Dim JpegImg As Bitmap

                FName = New FileInfo(OFDImage.FileName)
                ' A BMP is converted to a JPEG temp file under the common application data folder,
                ' and TempImg is loaded from that copy. The previous TempImg is disposed before
                ' the old temp file is deleted, unless it is the image on display, since an image
                ' loaded from a file keeps that file locked. Other formats are loaded directly.
                If LCase(Trim(FName.Extension)) = ".bmp" Then
                    ' errText is set before each risky step so the catch reports which step
                    ' failed. It is cleared afterwards so later errors show the exception's own
                    ' message.
                    errText = "Unable to read the file from the specified location"
                    JpegImg = New Bitmap(OFDImage.FileName)
                    errText = "Please make sure that " & Application.CommonAppDataPath & "is accessible"
                    If File.Exists(Application.CommonAppDataPath & "\" & "TempIMG.jpg") = True Then
                        If TempImg IsNot Nothing AndAlso TempImg IsNot pbxPhoto.Image Then TempImg.Dispose()
                        File.Delete(Application.CommonAppDataPath & "\" & "TempIMG.jpg")
                    End If
                    JpegImg.Save(Application.CommonAppDataPath & "\" & "TempIMG.jpg", ImageFormat.Jpeg)
                    JpegImg.Dispose()
                    TempImg = Image.FromFile(Application.CommonAppDataPath & "\" & "TempIMG.jpg")
                Else
                    errText = "Unable to read the file from the specified location"
                    TempImg = Image.FromFile(OFDImage.FileName)
                End If
                errText = ""
                With pbxPhoto
                    ' The picture box loads the file as chosen, not the converted copy.
                    .Load(OFDImage.FileName)
                    .SizeMode = PictureBoxSizeMode.StretchImage
                    .BorderStyle = Windows.Forms.BorderStyle.Fixed3D
                End With

                BtnClearImg.Enabled = True
                lblFile.Text = FName.Name
                lblPath.Text = FName.FullName
                lblnotfound.Visible = False
                ' Remembering the folder makes the next dialog open where this image was found.
                InitialDir = FName.DirectoryName
            End If
        Catch Ex As Exception
            MsgBox(IIf(errText = "", Ex.Message, errText), MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Scales the image into the picture box while keeping its aspect ratio: wider images fit the
    ''' box width, others fit the box height. For example, 800×600 in a 200-wide box gives ratio
    ''' 1.333 and a height of 150.
    ''' </summary>
    Private Sub Compress(ByVal img As Image)
        Dim intImgHeight As Integer
        Dim intImgWidth As Integer
        Dim dblCompareVariable As Double
        If img.Width > img.Height Then
            intImgWidth = pbxPhoto.Width
            dblCompareVariable = img.Width / img.Height
            intImgHeight = CInt(intImgWidth / dblCompareVariable)
            pbxPhoto.Image = img.GetThumbnailImage(intImgWidth, intImgHeight, Nothing, IntPtr.Zero)
        Else
            intImgHeight = pbxPhoto.Height
            dblCompareVariable = img.Width / img.Height
            intImgWidth = CInt(intImgHeight * dblCompareVariable)
            pbxPhoto.Image = img.GetThumbnailImage(intImgWidth, intImgHeight, Nothing, IntPtr.Zero)
            pbxPhoto.Image.Save("C:\jnew.jpg")
        End If
    End Sub

    ''' <summary>
    ''' Resets the display and file labels and shows the not-found link again; TempImg itself is not
    ''' released here.
    ''' </summary>
    Private Sub ClearPhoto()
        pbxPhoto.Image = Nothing
        BtnClearImg.Enabled = False
        lblnotfound.Visible = True
        lblFile.Text = ""
        lblPath.Text = ""

    End Sub
#End Region

End Class
