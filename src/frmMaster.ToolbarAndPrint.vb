' Handles the toolbar, keyboard and focus events of the master-record form, and prints the master
' list. Function keys become clicks on tbrGeneral buttons, and tbrGeneral_ButtonClick acts on each
' button's Tag, setting OpType, which txtType_KeyDown later reads to tell whether an add or edit
' is under way. The form's own Tag ("C", "B" or "G") picks which master the help and print paths
' use. txtType.Tag holds the chosen account type code, which filters the general-master print and
' decides whether the bank fields are visible. MasterPrint gets the records as XML from the
' WovenService, writes them as an HTML table to Report.html in the common application data folder,
' and opens that file in a frmReports window.
Imports System.Data.SqlClient
Imports System.Data
Imports System.Xml


Partial Public Class frmMaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Background colour given to txtType while it has focus, set in txtType_GotFocus and reset to
    ''' white when focus leaves.
    ''' </summary>
    Dim intHlpColor As Color
#Region "local variables"
#End Region

    ''' <summary>
    ''' These labels and lblCompany are shown and hidden together with the bank-detail text boxes in
    ''' cbotype_SelectedIndexChanged.
    ''' </summary>
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label

#Region "AccountTypehelp"
    ''' <summary>
    ''' Enter or F12 in an empty type field opens the account type help; once a type code is in
    ''' txtType.Tag, Enter moves on to txtName instead.
    ''' </summary>
    Private Sub txtType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtType.KeyDown
        ' Any runtime error in this handler is skipped and the next statement runs, so a failure
        ' inside AccountTypeHelp does not stop key handling.
        On Error Resume Next
        ' An empty OpType means neither Add nor Edit has been started, so the field ignores keys.
        If OpType = "" Then Exit Sub
        If Len(Trim(txtType.Tag)) = 0 Then
            ' Key code 13 is Enter and 123 is F12.
            If e.KeyCode = 13 Or e.KeyCode = 123 Then
                AccountTypeHelp()
            End If
            Exit Sub
        End If
        If e.KeyCode = 13 Then txtName.Focus()
    End Sub

    ''' <summary>
    ''' Maps function keys to toolbar buttons by index: F1 to 0, F3 to 1, F6 to 2, F9 to 4, F5 to 5,
    ''' F8 to 7, F2 to 8 and F7 to 9. The action taken depends on the Tag of the button at that
    ''' index, not on the key, so reordering tbrGeneral.Buttons changes what each key does. A hidden
    ''' button also turns off its key. WinForms raises this form-level event for keys typed in child
    ''' controls only when KeyPreview is on.
    ''' </summary>
    Private Sub frmMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim argsAdd, argsEdit, argsSave, argsDelete, argsPrint, argsMode, argsExit, argsHelp As System.Windows.Forms.ToolBarButtonClickEventArgs
        If e.KeyCode = Keys.F1 Then
            argsAdd = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible Then tbrGeneral_ButtonClick(sender, argsAdd)
        End If
        If e.KeyCode = Keys.F3 Then
            argsEdit = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible Then tbrGeneral_ButtonClick(sender, argsEdit)
        End If
        If e.KeyCode = Keys.F5 Then
            argsSave = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible Then tbrGeneral_ButtonClick(sender, argsSave)
        End If
        If e.KeyCode = Keys.F6 Then
            argsDelete = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible Then tbrGeneral_ButtonClick(sender, argsDelete)
        End If
        If e.KeyCode = Keys.F7 Then
            argsPrint = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9))
            If tbrGeneral.Buttons(9).Visible Then tbrGeneral_ButtonClick(sender, argsPrint)
        End If
        If e.KeyCode = Keys.F8 Then
            argsMode = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible Then tbrGeneral_ButtonClick(sender, argsMode)
        End If
        If e.KeyCode = Keys.F9 Then
            argsExit = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible Then tbrGeneral_ButtonClick(sender, argsExit)
        End If
        ' F10 is caught but has no action.
        If e.KeyCode = Keys.F10 Then
        End If
        If e.KeyCode = Keys.F2 Then
            argsHelp = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible Then tbrGeneral_ButtonClick(sender, argsHelp)
        End If
    End Sub

    ''' <summary>
    ''' Central dispatcher for both toolbar clicks and the function keys above. Any exception thrown
    ''' by the chosen action is caught and dropped without a message.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Try
            With e.Button
                Select Case .Tag
                    ' Add clears the fields and reloads the bank, country and category lists in
                    ' "New" mode before OpType-dependent handlers run; Edit below keeps the
                    ' current values and does not reload the lists.
                    Case "Add"
                        ClearText()
                        Ena_Dis(False)
                        OpType = "New"
                        ToolbarWhenAdd(tbrGeneral)
                        LoadBanksinListView("New")
                        LoadCountryinListView("New")
                        LoadCategoryinListView("New")
                        If txtName.Enabled Then txtName.Focus()
                    Case "Edit"
                        OpType = "Edit"
                        Ena_Dis(False)
                        ToolbarWhenAdd(tbrGeneral)
                        If txtName.Enabled Then txtName.Focus()
                    Case "Delete"
                        OpType = "Delete"
                        Delete()
                    Case "Exit"
                        Close()
                    Case "Save"
                        Save()
                    Case "Mode"
                        ' Answering No leaves the form as it is; Yes calls Init and discards the
                        ' pending changes.
                        If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then Exit Sub
                        Init()
                    Case "Help"
                        ' The form Tag selects the routine for the company ("C"), buyer ("B") or
                        ' general ("G") master; any other Tag runs none of them.
                        Select Case Me.Tag
                            Case "C"
                                rCompanyDet()
                            Case "B"
                                rBuyerDet()
                            Case "G"
                                rGeneralDet()
                        End Select
                        ' After the lookup, company forms reload the bank list in "Edit" mode, and
                        ' every other Tag reloads the country and category lists.
                        If Me.Tag = "C" Then
                            LoadBanksinListView("Edit")
                        Else
                            LoadCountryinListView("Edit")
                            LoadCategoryinListView("Edit")
                        End If
                    Case "Print"
                        MasterPrint()
                End Select
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a single Click of the label and opens the same help as Enter or F12 in txtType,
    ''' without the OpType and type-code checks that txtType_KeyDown makes.
    ''' </summary>
    Private Sub lblType_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblType.Click
        AccountTypeHelp()
    End Sub

    ''' <summary>
    ''' Each address-block field calls DisposeError when it loses focus; the handlers below repeat
    ''' the same call.
    ''' </summary>
    Private Sub txtShortCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtShortCode.LostFocus
        DisposeError()
    End Sub

    Private Sub txtAddr1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddr1.LostFocus
        DisposeError()
    End Sub

    Private Sub txtAddr2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddr2.LostFocus
        DisposeError()
    End Sub

    Private Sub txtAddr3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddr3.LostFocus
        DisposeError()
    End Sub

    Private Sub txtCity_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCity.LostFocus
        DisposeError()
    End Sub

    Private Sub txtCountry_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCountry.LostFocus
        DisposeError()
    End Sub
#End Region


    Private Sub txtType_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtType.LostFocus
        txtType.BackColor = Color.White
        DisposeError()

    End Sub

    Private Sub frmMaster_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub
    ''' <summary>
    ''' Pairs with txtType_LostFocus, which restores white, so the highlight appears only while the
    ''' field is active.
    ''' </summary>
    Private Sub txtType_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtType.GotFocus
        txtType.BackColor = intHlpColor
    End Sub
    Private Sub txtName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress
    End Sub

    Private Sub txtName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.LostFocus
        txtType.BackColor = Color.White
        DisposeError()

    End Sub

    Private Sub txtCapacity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCapacity.KeyPress
    End Sub

    Private Sub txtTel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTel.KeyPress

    End Sub

    Private Sub txtTel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTel.TextChanged

    End Sub

    ''' <summary>
    ''' Shows the IBAN, SWIFT, account number and company fields and their labels only when the
    ''' account type code is "B" and the combo shows "Company". Both branches switch the same twelve
    ''' controls, so any control added here must go into both.
    ''' </summary>
    Private Sub cbotype_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbotype.SelectedIndexChanged
        If Trim(txtType.Tag) = "B" And cbotype.SelectedItem = "Company" Then
            txtEUROIBANCode.Visible = True
            txtGBPIBANCode.Visible = True
            txtSWIFTCode.Visible = True
            txtUSDIBANCode.Visible = True
            txtAccNo.Visible = True
            txtCompany.Visible = True
            Label22.Visible = True
            Label23.Visible = True
            Label24.Visible = True
            Label25.Visible = True
            Label26.Visible = True
            lblCompany.Visible = True
        Else
            txtEUROIBANCode.Visible = False
            txtGBPIBANCode.Visible = False
            txtSWIFTCode.Visible = False
            txtUSDIBANCode.Visible = False
            txtAccNo.Visible = False
            txtCompany.Visible = False
            Label22.Visible = False
            Label23.Visible = False
            Label24.Visible = False
            Label25.Visible = False
            Label26.Visible = False
            lblCompany.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Enter or F12 moves from the combo to txtPFCode, but only when that field is enabled.
    ''' </summary>
    Private Sub cbotype_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbotype.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = 123 Then
            If txtPFCode.Enabled Then txtPFCode.Focus()
        End If
    End Sub
    Private Sub txtType_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtType.TextChanged

    End Sub

    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged

    End Sub

    Private Sub RadioPrint_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Builds the HTML report of the master shown by the form's Tag. The report has one header row
    ''' and then one row per record, numbered from 1, with the name, address, area, city, state,
    ''' country, pin code, telephone, contact and mail columns. A failure while fetching or parsing
    ''' shows the exception message and stops. If no table comes back, any earlier Report.html is
    ''' deleted and a "Records Not found" message is shown.
    ''' </summary>
    Private Sub MasterPrint()
        Dim sSql, sFileName As String
        Dim xmlDoc As New System.Xml.XmlDocument()
        Dim objWs As New WovenServ.WovenService
        Dim Ds As New DataSet
        Dim objDR, objMaster As DataRow
        Dim L_int As Long
        Dim StrHead, sHead, StrType, MastType As String
        Cursor = Cursors.WaitCursor
        Try
            MastType = ""
            sHead = ""
            StrHead = ""
            StrType = ""
            If Trim(txtType.Text) <> "" Then StrType = "'" & Trim(txtType.Tag) & "'"
            StrHead = "<TR><TD Width = 50 Align =  Center> <Font Face=Verdana size=1 color=Black> S.No </FONT> </TD> "
            ' In every branch sSql ends up holding the XML text returned by the service, not SQL.
            If Tag = "C" Then
                sSql = objWs.RepCompanyMst().OuterXml
                MastType = "Company Master"
                StrHead = StrHead & "<TD Width = 170 Align =  Center> <Font Face=Verdana size=1 color=Black> Company </FONT> </TD> "
            ElseIf Tag = "B" Then
                sSql = objWs.RepBuyerMst().OuterXml
                MastType = "Buyer Master"
                StrHead = StrHead & "<TD Width = 170 Align =  Center> <Font Face=Verdana size=1 color=Black> Buyer </FONT> </TD> "
            ElseIf Tag = "G" Then
                If Trim(txtType.Tag) <> "" Then
                    ' Single quotes in the type code are doubled before it is placed in the IN
                    ' list, so a code X'Y becomes 'X''Y'.
                    StrType = " And AccType in('" & Replace(Trim(txtType.Tag), "'", "''") & "')"
                    StrHead &= "<align =  Center><Font Face  = Verdana  Size  =2>" & Trim(txtType.Text) & " </font>"
                Else
                    StrType = ""
                End If


                Dim sSql1 As String
                sSql1 = ""
                ' "1=1" lets the optional " And AccType in(...)" filter be added or left out with
                ' no change to the rest of the query. For code G the text is "select * from
                ' tblGenMst where 1=1 And AccType in('G')Order by AccName", where the closing
                ' parenthesis separates the filter from Order by.
                sSql1 = "select * from tblGenMst where 1=1 " & Trim(StrType) & "Order by AccName"
                sSql = objWs.ExecuteQuery(sSql1).OuterXml

                MastType = "General Master"
                StrHead = StrHead & "<TD Width = 170 Align =  Center> <Font Face=Verdana size=1 color=Black> Name  </FONT> </TD> "
            End If
            ' Wraps the column headings built so far in the page, the title and the opening table
            ' tag.
            StrHead = "<Html><Body><H4 Align=Center > <Font Face=Verdana> " & Trim(MastType) & "</Font> </H4><TABLE border=1 cellspacing = 0 Width  =  1200>  " & StrHead

            xmlDoc = New XmlDocument
            ' LoadXml throws on malformed XML, so this step also stops the report before any file
            ' is written.
            xmlDoc.LoadXml(sSql)
            Ds = cnvtToDs(xmlDoc)
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
            Exit Sub
        End Try

        sFileName = CreateFileName("MasterReport")
        ' Ds is replaced here by GetDataSet on the same XML and the file name from CreateFileName;
        ' only this result feeds the report.
        Ds = GetDataSet(sSql, sFileName)
        Cursor = Cursors.Default
        Try
            If Not Ds.Tables.Count = 0 Then
                ' A table with no rows makes Rows(0) throw. That goes to the Catch below and shows
                ' the exception message, not the "Records Not found" branch.
                objMaster = Ds.Tables(0).Rows(0)
                StrHead = StrHead & " <TD Width = 250 Align =  Center> <Font Face=Verdana size=1> Address  &nbsp; </FONT> </TD> "
                StrHead = StrHead & "<TD Width = 100 Align =  Center> <Font Face=Verdana size=1 Color=Black>Area</FONT> </TD>"
                StrHead = StrHead & " <TD Width = 100 Align =  Center> <Font Face=Verdana size=1>City &nbsp;</FONT> </TD> "
                StrHead = StrHead & "<TD Width = 100 Align =  Center> <Font Face=Verdana size=1 color=Black>State </FONT> </TD> "
                StrHead = StrHead & " <TD Width = 100 Align =  Center> <Font Face=Verdana size=1> Country &nbsp; </FONT> </TD> "
                StrHead = StrHead & " <TD Width = 100 Align =  Center> <Font Face=Verdana size=1> PinCode &nbsp; </FONT> </TD> "
                StrHead = StrHead & "<TD Width = 100 Align =  Center> <Font Face=Verdana size=1 Color=Black>Telephone No</FONT> </TD>"
                StrHead = StrHead & " <TD Width = 100 Align =  Center> <Font Face=Verdana size=1> Contact Person &nbsp;</FONT> </TD> "
                StrHead = StrHead & "<TD Width = 100 Align =  Center> <Font Face=Verdana size=1 color=Black>MailId </FONT> </TD> </TR>"
                For L_int = 0 To Ds.Tables(0).Rows.Count - 1
                    objDR = Ds.Tables(0).Rows(L_int)
                    ' Rows are numbered from L_int + 1, so the first row shows 1.
                    sHead = sHead & "<TR> <TD Width = 50 NoWrap align  = center><Font Face=Verdana size=1 Color=Black>" & Val(L_int) + 1 & "&nbsp;</FONT> </TD>"
                    If Tag = "C" Then
                        ' The name is trimmed and cut to its first 25 characters with Mid; shorter
                        ' names are kept whole.
                        sHead = sHead & "<TD Width = 200 NoWrap><Font Face=Verdana size=1 Color=Black>" & Mid(Trim(objDR("Company")), 1, 25) & "&nbsp;</FONT> </TD>"
                    ElseIf Tag = "B" Then
                        sHead = sHead & "<TD TD Width = 200 NoWrap><Font Face=Verdana size=1 Color=Black>" & Mid(Trim(objDR("Buyer")), 1, 25) & "&nbsp;</FONT> </TD>"
                    ElseIf Tag = "G" Then
                        sHead = sHead & "<TD TD Width = 200 NoWrap><Font Face=Verdana size=1 Color=Black>" & Mid(Trim(objDR("AccName")), 1, 25) & "&nbsp;</FONT> </TD>"
                    End If
                    ' The three address lines are trimmed and joined with no separator, then cut
                    ' to 40 characters, so "12 Main" and "Road" print as "12 MainRoad".
                    sHead = sHead & " <TD Width = 250 NoWrap><Font Face=Verdana size=1 Color=Black>" & Mid(Trim(objDR("Addr1")) + "" + Trim(objDR("Addr2")) + "" + Trim(objDR("Addr3")), 1, 40) & "&nbsp;</FONT> </TD>"
                    sHead = sHead & " <TD Width = 100 NoWrap><Font Face=Verdana size=1 Color=Black>" & Trim(objDR("Area")) & "&nbsp;</FONT> </TD>"
                    sHead = sHead & " <TD Width = 120 NoWrap><Font Face=Verdana size=1 Color=Black>" & Mid(Trim(objDR("City")), 1, 15) & "&nbsp;</FONT> </TD>"
                    sHead = sHead & " <TD Width = 100 NoWrap><Font Face=Verdana size=1 Color=Black>" & Trim(objDR("State")) & "&nbsp;</FONT> </TD>"
                    sHead = sHead & " <TD Width = 100 Align=Left NoWrap><Font Face=Verdana size=1 Color=Black>" & Trim(objDR("Country")) & "&nbsp;</FONT> </TD>"
                    sHead = sHead & " <TD Width = 100 Align=Left NoWrap><Font Face=Verdana size=1 Color=Black>" & Trim(objDR("PinCode")) & "&nbsp;</FONT> </TD>"
                    sHead = sHead & " <TD Width = 100 Align=Left NoWrap><Font Face=Verdana size=1 Color=Black>" & Trim(objDR("Tel")) & " &nbsp;</FONT> </TD>"
                    sHead = sHead & " <TD Width = 100 Align=Left NoWrap><Font Face=Verdana size=1 Color=Black>" & Trim(objDR("Person")) & "&nbsp;</FONT> </TD>"
                    sHead = sHead & " <TD Width = 100 Align=Left NoWrap><Font Face=Verdana size=1 Color=Black>" & Trim(objDR("MailId")) & "&nbsp;</FONT> </TD></TR>"
                    objDR = Nothing
                Next L_int
                sHead = sHead & " </Table><P></P>"
                objMaster = Nothing
            Else
                MsgBox("Records Not found", MsgBoxStyle.Information, Text)
                ' Deleting the earlier Report.html means an empty result does not leave an older
                ' listing in that file.
                If Len(Dir(Application.CommonAppDataPath & "\" & "Report.html", FileAttribute.Normal)) Then Kill(Application.CommonAppDataPath & "\" & "Report.html")
                Exit Sub
            End If
            StrHead = StrHead & sHead
            StrHead = StrHead & "  </Body></Html>"
            ' Any earlier report file is removed, and FileMode.Create then makes a new one, so
            ' each run holds only the current listing.
            If Len(Dir(Application.CommonAppDataPath & "\" & "Report.html", FileAttribute.Normal)) Then Kill(Application.CommonAppDataPath & "\" & "Report.html")
            Dim FromFile As New System.IO.FileStream(Application.CommonAppDataPath & "\" & "Report.html", IO.FileMode.Create)
            Dim sw As New System.IO.StreamWriter(FromFile)
            sw.Write(StrHead)
            sw.Close()
            FromFile.Close()
            Dim frm As frmReports
            frm = New frmReports
            ' The viewer is opened only after the writer and stream are closed, so the page it
            ' loads is complete.
            frm.WebControl.Navigate2(Application.CommonAppDataPath & "\" & "Report.html")
            frm.Show()
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
        End Try
    End Sub

    Private Sub txtArea_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtArea.TextChanged

    End Sub

    ''' <summary>
    ''' Has no Handles clause. It runs MasterPrint and then opens a frmReports window on the same
    ''' Report.html path.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MasterPrint()
        Dim frm As frmReports
        frm = New frmReports
        frm.WebControl.Navigate2(Application.CommonAppDataPath & "\" & "Report.html")
        frm.Show()
    End Sub

    ''' <summary>
    ''' Enter or F12 moves from txtPFCode to txtName when that field is enabled.
    ''' </summary>
    Private Sub txtPFCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPFCode.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = 123 Then
            If txtName.Enabled Then txtName.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Enter or Tab (key code 9) moves to txtPFCode.
    ''' </summary>
    Private Sub txtCapacity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCapacity.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            If txtPFCode.Enabled Then txtPFCode.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab moves to txtCellNo when it is enabled.
    ''' </summary>
    Private Sub txtESICode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtESICode.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            If txtCellNo.Enabled Then txtCellNo.Focus()
        End If
    End Sub

    Private Sub txtPFCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPFCode.TextChanged

    End Sub

    Private Sub frmMaster_BackColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.BackColorChanged

    End Sub
    ''' <summary>
    ''' Looks up the record whose id is Val(txtName.Tag) in the table that matches the type code.
    ''' "A" uses tblbuyerMst.AgentId, "B" tblLcHdr.BankId, "F", "T"/"P" and "Y" use the VendorId of
    ''' the fabric, trim and yarn purchase headers, and "U" uses tblWoHdr.UnitId. It returns True as
    ''' soon as GetDataSet gives back at least one table. Any other code, or no table, falls through
    ''' to the default False.
    ''' </summary>
    Private Function chkbln(ByVal StrType As String) As Boolean
        Dim sSql As String
        Dim Ds As New DataSet
        Dim sFileName As String
        Dim objWs As New WovenServ.WovenService
        Select Case StrType
            Case "A"
                ' Val turns the tag into a number, so a tag of "15" gives "where AgentId = 15",
                ' and a non-numeric tag gives 0.
                sSql = "select * from tblbuyerMst  where AgentId  = " & Val(txtName.Tag)
                sFileName = objWs.ExecuteQuery(sSql).OuterXml
                Ds = GetDataSet(sFileName, "")
                If Ds.Tables.Count > 0 Then
                    chkbln = True
                    Exit Function
                End If
            Case "B"
                sSql = "select * from tblLcHdr  where BankId  = " & Val(txtName.Tag)
                sFileName = objWs.ExecuteQuery(sSql).OuterXml
                Ds = GetDataSet(sFileName, "")
                If Ds.Tables.Count > 0 Then
                    chkbln = True
                    Exit Function
                End If
            Case "F"
                sSql = "select * from tblFabPurHdr  where VendorId  = " & Val(txtName.Tag)
                sFileName = objWs.ExecuteQuery(sSql).OuterXml
                Ds = GetDataSet(sFileName, "")
                If Ds.Tables.Count > 0 Then
                    chkbln = True
                    Exit Function
                End If
            ' Both "T" and "P" check the trim purchase header.
            Case "T", "P"
                sSql = "select * from tblTrimPurHdr  where VendorId  = " & Val(txtName.Tag)
                sFileName = objWs.ExecuteQuery(sSql).OuterXml
                Ds = GetDataSet(sFileName, "")
                If Ds.Tables.Count > 0 Then
                    chkbln = True
                    Exit Function
                End If
            Case "U"
                sSql = "select * from tblWoHdr  where UnitId  = " & Val(txtName.Tag)
                sFileName = objWs.ExecuteQuery(sSql).OuterXml
                Ds = GetDataSet(sFileName, "")
                If Ds.Tables.Count > 0 Then
                    chkbln = True
                    Exit Function
                End If
            Case "Y"
                sSql = "select * from tblyarnPurHdr  where VendorId  = " & Val(txtName.Tag)
                sFileName = objWs.ExecuteQuery(sSql).OuterXml
                Ds = GetDataSet(sFileName, "")
                If Ds.Tables.Count > 0 Then
                    chkbln = True
                    Exit Function
                End If
        End Select


    End Function
    ''' <summary>
    ''' Opens the global buyer search, seeded with the trimmed text of txtPanno. On success it
    ''' stores the buyer name in Text and its id in Tag.
    ''' </summary>
    Private Sub BuyerHelp()
        Dim objGblSearch As clsGblSearch
        Dim strSearchResult As clsGblSearch.BuyerType
        ' A non-zero id in the tag means a buyer is already chosen, so the search is not opened
        ' again.
        If Val(txtPanno.Tag) <> 0 Then Exit Sub
        objGblSearch = New clsGblSearch
        strSearchResult = New clsGblSearch.BuyerType
        strSearchResult = objGblSearch.BuyerHelp(Trim(txtPanno.Text), False, 0)
        ' When the search is cancelled (Ret False), the field keeps its text and tag.
        If strSearchResult.Ret = True Then
            txtPanno.Text = Trim(strSearchResult.Buyer)
            txtPanno.Tag = Val(strSearchResult.BuyerId)
        End If


    End Sub

End Class
