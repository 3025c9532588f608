Imports System.Xml

Public Class frmCountryMst

    ''' <summary>
    ''' Holds the form's mode: "" while browsing, "New" after Add, "Edit" after Edit, and "Delete"
    ''' just after a successful deletion. Retrieve refuses to run while it is non-empty. It travels
    ''' to the service in the save row's OpType column and becomes the history transaction type.
    ''' </summary>
    Dim OpType As String
    ''' <summary>
    ''' RepPrint sets this False on entry and True only once the report file has been written, so
    ''' the Print button opens the viewer only on a completed report.
    ''' </summary>
    Dim RepOk As Boolean

    Private Sub txtCountry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCountry.KeyDown
        ' Return or F2 in the country box opens the country search; the box itself is read-only
        ' while browsing, so search is how a record gets loaded.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            Retrieve()
        End If
    End Sub

    Private Sub txtCurr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCurr.KeyDown
        ' Return or F10 moves focus along a fixed chain: currency, symbol, exchange, integer part,
        ' real part, then back to country.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F10 Then
            TxtSymbol.Focus()
        End If
    End Sub

    Private Sub txtSymbol_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSymbol.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F10 Then
            txtExchange.Focus()
        End If
    End Sub

    Private Sub txtExchange_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtExchange.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F10 Then
            txtIntegerPart.Focus()
        End If
    End Sub
    Private Sub txtIntegerPart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIntegerPart.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F10 Then
            txtRealPart.Focus()
        End If
    End Sub

    Private Sub txtRealPart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRealPart.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F10 Then
            ' Closes the focus loop by returning to the country box after the last field.
            txtCountry.Focus()
        End If
    End Sub

    'To Enable Or Disable Controls
    Private Sub Ena_Dis(ByVal Ena As Boolean)
        ' The flag has inverse sense: True locks the form for browsing (text boxes read-only, both
        ' combos disabled), and False opens every field for Add or Edit.
        txtCountry.ReadOnly = Ena
        TxtCurr.Enabled = Not Ena
        TxtSymbol.Enabled = Not Ena
        txtExchange.ReadOnly = Ena
        txtIntegerPart.ReadOnly = Ena
        txtRealPart.ReadOnly = Ena
    End Sub

    Private Sub ClearText()
        txtCountry.Clear()
        ' The Tag carries the selected country's id. Clearing it makes Val(Tag) give 0, so a
        ' record saved after Add goes to the service with CountryId 0.
        txtCountry.Tag = ""
        TxtCurr.Text = ""
        TxtSymbol.Text = ""
        txtExchange.Clear()
        txtIntegerPart.Clear()
        txtRealPart.Clear()
    End Sub

    ''' <summary>
    ''' Returns the form to browse mode. It is called on load, after a successful save or delete,
    ''' and when Mode is confirmed. It clears the fields and OpType, locks the controls and reloads
    ''' the combo lists.
    ''' </summary>
    Private Sub Init()
        ToolbarWhenLoad(tbrGeneral)
        ' Button 9 is made visible after ToolbarWhenLoad sets up the toolbar; the F7 handler fires
        ' it only while it is visible.
        tbrGeneral.Buttons(9).Visible = True
        ClearText()
        OpType = ""
        LabelTrackChanges.Tag = ""

        Ena_Dis(True)
        ' The combo lists are emptied before they are reloaded, so repeated Init calls do not pile
        ' up duplicate currency and symbol entries.
        ClearDistictCurrSymbol()
        LoadDistictCurrSymbol()
        txtFocus.Focus()
    End Sub

    Private Sub frmCountryMst_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub

    Private Sub Retrieve()
        ' A non-empty OpType means an add or edit is in progress, and loading a searched record
        ' would overwrite the user's unsaved input.
        If OpType <> "" Then Exit Sub

        Dim Srh As New clsGblSearch
        Dim Ct As clsGblSearch.CountryType
        ' The fields are filled only when Ct.Ret is True; otherwise the form keeps its current
        ' contents.
        Ct = Srh.CountryMaster("", "Country Master", "", 0)
        If Ct.Ret Then
            txtCountry.Text = Trim(Ct.Country)
            txtCountry.Tag = Trim(Ct.CountryId)
            TxtSymbol.Text = Trim(Ct.Symbol)
            TxtCurr.Text = Trim(Ct.Currency)
            ' The exchange rate is shown with three decimals, e.g. 75.5 becomes "75.500".
            txtExchange.Text = Format(Ct.dblExchange, "##.000")
            txtIntegerPart.Text = Trim(Ct.IntegerPart)
            txtRealPart.Text = Trim(Ct.RealPart)

            ToolbarWhenEditOrDelete(tbrGeneral)
            ' When Check4Del returns True for this id, toolbar button 2 is hidden, which also
            ' stops the F6 shortcut from reaching it.
            If Check4Del("MstVCountry", CInt(Val(txtCountry.Tag))) = True Then
                tbrGeneral.Buttons(2).Visible = False
            End If

        End If
        Ct = Nothing   : Srh = Nothing
        txtFocus.Focus()
    End Sub

    ''' <summary>
    ''' Checks country, currency, symbol and exchange rate in that order and stops at the first
    ''' failure. Exit Function leaves the Boolean result at its default False, so only the final
    ''' line returns True. The integer and real parts are not checked.
    ''' </summary>
    Private Function Valid_To_Save() As Boolean

        If Trim(txtCountry.Text) = "" Then
            MsgBox("Please Enter the Country", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            If txtCountry.Enabled = True Then txtCountry.Focus()
            ShowError(txtCountry, "Please Enter the Country")
            Exit Function
        End If

        If Trim(TxtCurr.Text) = "" Then
            MsgBox("Please Enter the Currency", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            If TxtCurr.Enabled = True Then TxtCurr.Focus()
            ShowError(TxtCurr, "Please Enter the Currency")
            Exit Function
        End If

        If Trim(TxtSymbol.Text) = "" Then
            MsgBox("Please Enter the Symbol", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            If TxtSymbol.Enabled = True Then TxtSymbol.Focus()
            ShowError(TxtSymbol, "Please Enter the Symbol")
            Exit Function
        End If

        ' Val returns 0 for an empty box, for "0.000" and for text without a leading number, so
        ' all of these are rejected. "12x" reads as 12 and passes.
        If Val(txtExchange.Text) = 0 Then
            MsgBox("Please Enter the Exchange Rate", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            If txtExchange.Enabled = True Then txtExchange.Focus()
            ShowError(txtExchange, "Please Enter the Ex. Rate")
            Exit Function
        End If

        Return True

    End Function

    ''' <summary>
    ''' Asks for confirmation, then sends the current id to the service. An empty reply string means
    ''' success, and any other reply is shown as the error. On failure the method exits before Init,
    ''' so the form stays as it was.
    ''' </summary>
    Private Sub rCountryDelete()
        Dim sMsg As String

        If MsgBox("Do You Want to Delete ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub

        Dim WSO As New WovenServ.WovenService()
        Me.Cursor = Cursors.WaitCursor

        Try

            ' An empty Tag gives Val 0, so CInt passes id 0 to the service.
            sMsg = WSO.rCountryDelete(CInt(Val(txtCountry.Tag)))
            WSO = Nothing

        Catch ex As Exception
            WSO = Nothing
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default

        ' OpType is set to "Delete" before HistorySave because HistorySave copies OpType as the
        ' transaction type. Init runs only afterwards, since it clears both OpType and the country
        ' text.
        If Trim(sMsg) = "" Then
            OpType = "Delete"
            HistorySave()
            MsgBox("Record Deleted", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)

        Else
            MsgBox(sMsg, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If
        Init()
    End Sub

    ''' <summary>
    ''' Validates first, then packs the form into a single-row table "tblCountryMst" inside DataSet
    ''' "Country". GetXMLDoc serialises it for the service, and an empty reply string means the save
    ''' succeeded.
    ''' </summary>
    Private Sub rCountrySave()
        If Not Valid_To_Save() Then Exit Sub

        Dim lRow As DataRow
        Dim Ds As New DataSet("Country")
        Dim WSO As New WovenServ.WovenService

        Me.Cursor = Cursors.WaitCursor

        'Insert Parameters
        Dim dTb As New DataTable("tblCountryMst")
        With dTb
            .Columns.Add("Country", Type.GetType("System.String"))
            .Columns.Add("CountryId", Type.GetType("System.Int64"))
            .Columns.Add("Curr", Type.GetType("System.String"))
            .Columns.Add("Symbol", Type.GetType("System.String"))
            .Columns.Add("Exchange", Type.GetType("System.Double"))
            .Columns.Add("IntegerPart", Type.GetType("System.String"))
            .Columns.Add("RealPart", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With
        lRow = dTb.NewRow
        lRow("Country") = Trim(txtCountry.Text)
        ' The id comes from the Tag: 0 after Add, or the retrieved id when editing. The OpType
        ' column alongside it tells the service which case applies.
        lRow("CountryId") = Val(txtCountry.Tag)
        lRow("Curr") = Trim(TxtCurr.Text)
        lRow("Symbol") = Trim(TxtSymbol.Text)
        ' Val gives a Double here, and Valid_To_Save has already rejected a zero result.
        lRow("Exchange") = Val(txtExchange.Text)
        lRow("IntegerPart") = Trim(txtIntegerPart.Text)
        lRow("RealPart") = Trim(txtRealPart.Text)
        lRow("OpType") = OpType
        dTb.Rows.Add(lRow)
        Ds.Tables.Add(dTb)


        Dim vFileName As String = CreateFileName("CountryMstSave")
        WSO = New WovenServ.WovenService
        Dim sXML As String
        Try
            ' Any exception from the call restores the cursor, shows the message and leaves the
            ' form in edit mode with the user's input intact.
            sXML = WSO.rCountrySave(GetXMLDoc(Ds))

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            WSO.Dispose()
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default

        ' HistorySave must run before Init, because Init clears txtCountry, OpType and the
        ' track-changes Tag that HistorySave reads.
        If Trim(sXML) = "" Then
            Me.Cursor = Cursors.Default
            HistorySave()
            MsgBox("Record Saved", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            Init()
        Else
            ' A non-empty reply is shown as the error, and the form stays in edit mode so the user
            ' can correct the input and save again.
            MsgBox(sXML, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            WSO.Dispose()
            Exit Sub
        End If
        WSO.Dispose()
    End Sub

    ''' <summary>
    ''' Maps function keys to toolbar buttons by index: F1→0, F3→1, F5→5, F6→2, F7→9, F8→7, F9→4 and
    ''' F2→8. It builds the same event args a click would, so the keys follow the Tag dispatch in
    ''' tbrGeneral_ButtonClick. A hidden button cannot be triggered this way.
    ''' </summary>
    Private Sub frmCountryMst_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim Btn As ToolBarButtonClickEventArgs
        If eventArgs.KeyCode = Keys.F1 Then
            Btn = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible Then tbrGeneral_ButtonClick(eventSender, Btn)
        End If
        If eventArgs.KeyCode = Keys.F3 Then
            Btn = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible Then tbrGeneral_ButtonClick(eventSender, Btn)
        End If
        If eventArgs.KeyCode = Keys.F5 Then
            Btn = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible Then tbrGeneral_ButtonClick(eventSender, Btn)
        End If
        If eventArgs.KeyCode = Keys.F6 Then
            Btn = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible Then tbrGeneral_ButtonClick(eventSender, Btn)
        End If
        If eventArgs.KeyCode = Keys.F7 Then
            Btn = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9))
            If tbrGeneral.Buttons(9).Visible Then tbrGeneral_ButtonClick(eventSender, Btn)
        End If
        If eventArgs.KeyCode = Keys.F8 Then
            Btn = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible Then tbrGeneral_ButtonClick(eventSender, Btn)
        End If
        If eventArgs.KeyCode = Keys.F9 Then
            Btn = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible Then tbrGeneral_ButtonClick(eventSender, Btn)
        End If
        If eventArgs.KeyCode = Keys.F10 Then
        End If
        If eventArgs.KeyCode = Keys.F2 Then
            Btn = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible Then tbrGeneral_ButtonClick(eventSender, Btn)
        End If
    End Sub

    ''' <summary>
    ''' Actions are chosen by each button's Tag string, not its index, so keyboard and mouse share
    ''' one path.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick

        With e.Button
            Select Case .Tag
                Case "Add"
                    Call ClearText()
                    Call Ena_Dis(False)
                    ' Add clears the Tag along with the fields, so the save row carries id 0
                    ' together with OpType "New".
                    OpType = "New"

                    ToolbarWhenAdd(tbrGeneral)
                    If txtCountry.Enabled = True Then
                        txtCountry.Focus()
                    End If
                    Exit Select
                Case "Edit"
                    ' Edit keeps the retrieved fields and the id in the Tag, so the save sends the
                    ' existing id with OpType "Edit".
                    OpType = "Edit"
                    Ena_Dis(False)

                    ToolbarWhenAdd(tbrGeneral)
                    If txtCountry.Enabled = True Then
                        txtCountry.Focus()
                    End If
                    Exit Select
                Case "Delete"
                    Call rCountryDelete()
                    Exit Select
                Case "Exit"
                    Me.Close()
                    Exit Select
                Case "Save"
                    Call rCountrySave()
                    Exit Select
                Case "Mode"
                    ' Answering No leaves the form in its current mode with any edits kept; Yes
                    ' discards them through Init.
                    If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                    Init()
                    Exit Select
                Case "Help"
                    Retrieve()
                    Exit Select
                Case "Print"
                    Call RepPrint()
                    ' RepOk is False if RepPrint failed at any step, and then no viewer opens.
                    If Not RepOk Then Exit Select
                    Dim aa As frmReports
                    aa = New frmReports()
                    ' Loads the file RepPrint has just written at the fixed path under the common
                    ' application data folder.
                    aa.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
                    aa.Show()
                    Exit Select
            End Select
        End With

    End Sub

    Private Sub txtCountry_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCountry.LostFocus
        DisposeError()
    End Sub

    Private Sub txtCurr_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCurr.LostFocus
        DisposeError()
    End Sub

    Private Sub txtSymbol_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSymbol.LostFocus
        DisposeError()
    End Sub

    Private Sub txtExchange_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtExchange.LostFocus
        DisposeError()
    End Sub

    Private Sub txtExchange_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtExchange.TextChanged
    End Sub
    Private Sub txtExchange_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtExchange.KeyPress
        ' Setting Handled to the result of CheckNumber suppresses the keystroke whenever
        ' CheckNumber returns True. It gets the current text, 3, and the caret position to judge
        ' the key.
        eventArgs.Handled = CheckNumber(txtExchange.Text, 3, eventArgs, txtExchange.SelectionStart)
    End Sub

    Private Sub CmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Call RepPrint()
        Dim aa As frmReports
        aa = New frmReports()
        aa.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
        aa.Show()
    End Sub

    ''' <summary>
    ''' Fetches the country list as XML from the service and turns it into a DataSet. It writes an
    ''' HTML table with serial number, country, currency, symbol and exchange to Report.html under
    ''' the common application data folder. RepOk tells the caller whether the file was completed.
    ''' </summary>
    Private Sub RepPrint()

        Dim Xdoc As New XmlDocument
        Dim Ds As New DataSet
        Dim tablestring As String
        Dim FileName As String
        Dim PrintStr As String

        Dim WSO As New WovenServ.WovenService

        Me.Cursor = Cursors.WaitCursor
        RepOk = False
        Dim Obj1 As String
        Try
            PrintStr = ""
            tablestring = ""
            ' The header row starts with the S.No cell only; the remaining header cells are
            ' appended later, and only when data has come back.
            tablestring = "<TR><TD Width = 40> <Font Face=Verdana size=1 color=Black> S.No </FONT> </TD> "

            Obj1 = WSO.RepCountryMst().OuterXml
            ' The HTML, heading and table opening are put in front of the header row, so the row
            ' ends up inside the table.
            tablestring = "<Html><Body><H4 Align=Center > <Font Face=Verdana> Country Master </Font> </H4><Center><TABLE border=1 cellspacing = 0 width=500> " & tablestring
            Xdoc = New XmlDocument
            Xdoc.LoadXml(Obj1)
            Ds = cnvtToDs(Xdoc)

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End Try
        FileName = CreateFileName("CountryReport")
        ' Ds is replaced here by the GetDataSet result, so the cnvtToDs conversion above only
        ' matters for whether an exception is raised inside the Try.
        Ds = GetDataSet(Obj1, FileName)
        Me.Cursor = Cursors.Default

        ' Any earlier report file is deleted before the new one is created.
        If Len(Dir(Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) <> 0 Then Kill(Application.CommonAppDataPath & "\Report.html")
        Dim FileNum As IO.FileStream = Nothing
        Dim MyFile As IO.StreamWriter = Nothing
        Try
            FileNum = New IO.FileStream(Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)
            MyFile = New IO.StreamWriter(FileNum)
            Dim ROCus As DataRow
            Dim I As Long

            ' With no table returned, only the heading and the S.No header cell are written,
            ' followed by the closing tags.
            If Ds.Tables.Count <> 0 Then
                With Ds.Tables(0).Rows(0)
                    tablestring = tablestring & " <TD Width = 150> <Font Face=Verdana size=1> Country  &nbsp; </FONT> </TD> "
                    tablestring = tablestring & " <TD Width = 100> <Font Face=Verdana size=1>Curr &nbsp;</FONT> </TD> "
                    tablestring = tablestring & " <TD Width = 100> <Font Face=Verdana size=1> Symbol &nbsp; </FONT> </TD> "
                    tablestring = tablestring & " <TD Width = 100> <Font Face=Verdana size=1> Exchange &nbsp; </FONT> </TD> "

                    For I = 0 To Ds.Tables(0).Rows.Count - 1
                        ROCus = Ds.Tables(0).Rows(I)
                        ' The serial number is the zero-based row index plus one, so the first row
                        ' shows 1.
                        PrintStr = PrintStr & "<TR> <TD Width = 50><Font Face=Verdana size=1 Color=Black>" & Val(I) + 1 & "&nbsp;</FONT> </TD>"
                        PrintStr = PrintStr & " <TD Width = 150><Font Face=Verdana size=1 Color=Black>" & Trim(ROCus("Country")) & "&nbsp;</FONT> </TD>"
                        PrintStr = PrintStr & " <TD Width = 100><Font Face=Verdana size=1 Color=Black>" & Trim(ROCus("Curr")) & "&nbsp;</FONT> </TD>"
                        PrintStr = PrintStr & " <TD Width = 100><Font Face=Verdana size=1 Color=Black>" & Trim(ROCus("Symbol")) & "&nbsp;</FONT> </TD>"
                        PrintStr = PrintStr & " <TD Width = 100 Align=Right><Font Face=Verdana size=1 Color=Black>" & Trim(ROCus("Exchange")) & "&nbsp;</FONT> </TD>"
                    Next I
                    PrintStr = PrintStr & " </Table><P></P>"
                End With
            End If
            tablestring = tablestring & PrintStr & " </Center> </Body></Html>"

            MyFile.Write(tablestring)
            MyFile.Close()
            FileNum.Close()
            ' This flag is reached only after the whole file has been written and closed; any
            ' exception above leaves it False.
            RepOk = True

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
        Finally
            ' Runs on both paths and closes whichever streams were opened; on success they were
            ' already closed above, and closing them again has no effect.
            If MyFile IsNot Nothing Then MyFile.Close()
            If FileNum IsNot Nothing Then FileNum.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Queries tblOrderDtl for the current country id and returns True whenever GetDataSet produces
    ''' at least one table. Rows are not counted, and otherwise the Boolean default False is
    ''' returned.
    ''' </summary>
    Private Function ChkBln() As Boolean
        Dim Ds As New DataSet
        Dim sSql As String
        Dim FileName As String
        Dim WSO As New WovenServ.WovenService
        sSql = "Select * from tblOrderDtl where CountryId  = " & Val(txtCountry.Tag)
        FileName = WSO.ExecuteQuery(sSql).OuterXml

        Ds = GetDataSet(FileName, "")
        If Ds.Tables.Count > 0 Then ChkBln = True
    End Function

    Function CurrencyHelp()
        Dim Srh As New clsGblSearch
        Dim Ret As clsGblSearch.GeneralDistinctHlp
        ' Offers a distinct-value lookup of non-empty currencies from TblCountryMst, seeded with
        ' the current text. A chosen value replaces the text; otherwise focus goes back to the
        ' box.
        Ret = Srh.GeneralDistinctHelp("Curr", "Currency", "TblCountryMst", " and len(Curr)>0 ", Trim(TxtCurr.Text))
        If Ret.Ret = True Then
            TxtCurr.Text = Ret.RetVal
        Else
            TxtCurr.Focus()
        End If
    End Function

    Function SymbolHelp()
        Dim Srh As New clsGblSearch
        Dim Ret As clsGblSearch.GeneralDistinctHlp
        ' Same lookup as CurrencyHelp, applied to the Symbol column and the symbol box.
        Ret = Srh.GeneralDistinctHelp("Symbol", "Symbol", "TblCountryMst", " and len(Symbol)>0 ", Trim(TxtSymbol.Text))
        If Ret.Ret = True Then
            TxtSymbol.Text = Ret.RetVal
        Else
            TxtSymbol.Focus()
        End If
    End Function

    ''' <summary>
    ''' Sends two SELECTs in one batch: distinct non-empty currencies, then distinct non-empty
    ''' symbols. The result may hold one or two tables. With two, the first fills the currency combo
    ''' and the second the symbol combo. With one, its first column name decides which combo it
    ''' fills.
    ''' </summary>
    Private Sub LoadDistictCurrSymbol()
        Dim sSql As String
        Dim Ds As New DataSet
        Dim FileName As String
        Dim WSO As New WovenServ.WovenService
        Dim I As Integer

        sSql = " Select Distinct Curr from tblCountryMst where len(Curr)>0 "
        sSql = sSql & " Select Distinct Symbol from tblCountryMst where len(Symbol)>0 "
        FileName = WSO.ExecuteQuery(sSql).OuterXml

        Ds = GetDataSet(FileName, "")
        If Ds.Tables.Count > 0 Then

            If Ds.Tables.Count = 1 Then
                If Ds.Tables(0).Columns(0).ColumnName = "Curr" Then
                    For I = 0 To Ds.Tables(0).Rows.Count - 1
                        TxtCurr.Items.Add(Trim(Ds.Tables(0).Rows(I)(0)))
                    Next
                ElseIf Ds.Tables(0).Columns(0).ColumnName = "Symbol" Then
                    For I = 0 To Ds.Tables(0).Rows.Count - 1
                        TxtSymbol.Items.Add(Trim(Ds.Tables(0).Rows(I)(0)))
                    Next
                End If

            ElseIf Ds.Tables.Count = 2 Then
                For I = 0 To Ds.Tables(0).Rows.Count - 1
                    TxtCurr.Items.Add(Trim(Ds.Tables(0).Rows(I)(0)))
                Next
                For I = 0 To Ds.Tables(1).Rows.Count - 1
                    TxtSymbol.Items.Add(Trim(Ds.Tables(1).Rows(I)(0)))
                Next
            End If

        End If
    End Sub

    Private Sub ClearDistictCurrSymbol()
        TxtCurr.Items.Clear()
        TxtSymbol.Items.Clear()
    End Sub

    Private Sub txtCountry_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCountry.TextChanged

    End Sub

    ''' <summary>
    ''' Copies the form's state into shared history fields and calls SaveHistory. Form id 15 is
    ''' used, and the comment reads "Country : " plus the name, e.g. "Country : Peru". Track-changes
    ''' text is cut to its first 200 characters.
    ''' </summary>
    Private Sub HistorySave()
        History_Form_Id = 15
        History_Transaction_Comments = "Country : " & Trim(txtCountry.Text)
        History_Transaction_Type = OpType
        History_TrackChanges = Strings.Left(Trim(LabelTrackChanges.Tag), 200)
        Call SaveHistory()
    End Sub
    Private Sub LabelTrackChanges_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LabelTrackChanges.Click
        ' The typed text is kept in the label's Tag until HistorySave reads it. Cancelling the
        ' InputBox gives an empty string, and Init clears the Tag afterwards.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
    End Sub

End Class
