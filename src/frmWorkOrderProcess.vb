' Maintains the list of production processes attached to one work order (IPO). The user picks an
' IPO through lookup helpers, Display loads that order's processes from the sgetWOProcess
' procedure into the grid, and Save sends the grid back as an XML dataset to sSaveWOProcess.
' Delete uses the same procedure. The form-level Mode ("Search", "New", "Edit") changes the IPO
' lookup filter and how Display fills the grid, while blnProdStart, set by Display when any
' process is closed, hides toolbar buttons. Each header text box keeps the chosen id in Tag and
' the name in Text. Grid column 1 holds the process name with its id in CellTag, column 2 a Yes/No
' purchase flag, and column 3 the closed flag "Y"/"N".
Imports System.Xml
Imports System.Convert
Imports Target.WovenServ

Public Class frmWorkOrderProcess
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared service proxy used for every database call on this form: ExecuteQuery,
    ''' FillDatasetFromProcedure and EcecuteProcedure.
    ''' </summary>
    Dim obj As New Target.WovenServ.WovenService
    ''' <summary>
    ''' Drives behaviour across methods. "Search" means no order is loaded yet, "New" means
    ''' processes are being assigned to an IPO that has none, and "Edit" means an existing
    ''' assignment is shown.
    ''' </summary>
    Dim Mode As String = "Search"
    ''' <summary>
    ''' Set to True by Display when at least one loaded process row has Closed = "Y". IPOHelp and
    ''' the Save handler read it to hide toolbar buttons and show lblProd.
    ''' </summary>
    Dim blnProdStart As Boolean = False
    ''' <summary>
    ''' Active grid column and row, captured in grduser_KeyDownEvent before the lookup runs, so that
    ''' ProbProcessHelp writes into the row the user was on.
    ''' </summary>
    Dim ac As Long, ar As Long
    ''' <summary>
    ''' Returns the form to its empty Search state. Tag 0 (or "") marks "nothing selected", which is
    ''' exactly what IsValid tests for.
    ''' </summary>
    Sub ClearControls()
        errp1.Dispose()
        txtartno.Text = ""
        txtartno.Tag = ""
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
        txtipono.Text = ""
        TxtRepIPO.Text = ""
        txtStyle.Text = ""
        ClearGrid(grduser)
        Mode = "Search"
        blnProdStart = False
        lblProd.Visible = False
        ' The default "1" makes the load-defaults box checked when no setting has been stored yet.
        If GetSetting(Application.ProductName, "OrderProc", "Process", "1") = "1" Then
            chkLoad.Checked = True
        Else
            chkLoad.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Blanks every cell and zeroes every CellTag but keeps the row and column counts. Row and
    ''' column indexes start at 1 here.
    ''' </summary>
    Sub ClearGrid(ByVal GRID As AxFPSpread.AxvaSpread)

        With GRID
            Dim R As Integer, C As Integer
            For R = 1 To .MaxRows
                .Row = R
                For C = 1 To .MaxCols
                    .Col = C
                    .Text = ""
                    .CellTag = 0
                Next
            Next
        End With

    End Sub
    ''' <summary>
    ''' Opens the buyer lookup seeded with the typed text. The text box is only changed when the
    ''' lookup reports Ret = True, so a cancelled lookup leaves the previous buyer in place.
    ''' </summary>
    Sub BuyerHelp(Optional ByVal Start As String = "")
        Dim obj As New clsGblSearch
        With obj
            Dim BuyerStruct As clsGblSearch.BuyerType = .BuyerHelp(Start, False, 0)
            If BuyerStruct.Ret = True Then
                txtBuyer.Tag = BuyerStruct.BuyerId
                txtBuyer.Text = BuyerStruct.Buyer
            End If
        End With
    End Sub
    Sub SeasonHelp(Optional ByVal Start As String = "")
        Dim obj As New clsGblSearch
        With obj
            Dim SeasonStruct As clsGblSearch.SeasonType = .SeasonMaster(Start)
            If SeasonStruct.Ret = True Then
                txtSeason.Text = SeasonStruct.Season
                txtSeason.Tag = SeasonStruct.SeasonId
            End If
        End With
    End Sub
    Sub GarmentHelp(Optional ByVal Start As String = "")
        Dim obj As New clsGblSearch
        With obj
            Dim GarmentStruct As clsGblSearch.GarmentType = .GarmentMaster(Start, False, "", "")
            If GarmentStruct.Ret = True Then
                txtGarDesc.Text = GarmentStruct.Garment
                txtGarDesc.Tag = GarmentStruct.GarmentId
            End If
        End With
    End Sub
    ''' <summary>
    ''' Unlike the other lookups, this one takes an extra filter string, which is passed as the
    ''' first argument to CountryMaster.
    ''' </summary>
    Sub CountryHelp(Optional ByVal Start As String = "", Optional ByVal Condition As String = "")
        Dim obj As New clsGblSearch
        Dim CountryStruct As clsGblSearch.CountryType = obj.CountryMaster(Condition, "Country Master", Start, 0)

        If CountryStruct.Ret = True Then
            txtCountry.Text() = CountryStruct.Country
            txtCountry.Tag = CountryStruct.CountryId
        End If
    End Sub
    Sub CompanyHelp(Optional ByVal Start As String = "")
        Dim obj As New clsGblSearch
        With obj
            Dim CompanyStruct As clsGblSearch.CompanyType = .CompanyHelp(Start)
            If CompanyStruct.Ret = True Then
                txtCompany.Text = CompanyStruct.Company
                txtCompany.Tag = CompanyStruct.CompanyId
            End If
        End With
    End Sub
    ''' <summary>
    ''' Builds a SQL filter fragment, each piece starting with " And ", and opens the IPO lookup
    ''' with it. A normal lookup (Repeat False) filters on every header field already chosen and on
    ''' Assorted = 'Y'. A repeat lookup keeps only the buyer. Example: Mode "New", Repeat False,
    ''' company Tag 3, buyer Tag 12, nothing else set gives " And COMPANYID = 3 And Buyerid= 12 And
    ''' Assorted = 'Y' And ProdProcess = 'N'".
    ''' </summary>
    Sub IPOHelp(Optional ByVal Start As String = "", Optional ByVal Repeat As Boolean = False)
        Dim obj As New clsGblSearch
        Dim IPONo As clsGblSearch.IPONO
        Dim strcond As String
        ' Val treats an empty Tag as 0, so an unselected field adds nothing to the filter.
        If Val(txtCompany.Tag) <> 0 And Repeat = False Then strcond = " And COMPANYID = " & txtCompany.Tag.ToString Else strcond = ""
        If Val(txtBuyer.Tag) <> 0 Then strcond = strcond & " And Buyerid= " & txtBuyer.Tag.ToString
        If Val(txtGarDesc.Tag) <> 0 And Repeat = False Then strcond = strcond & " And GarmentID =" & txtGarDesc.Tag.ToString
        If Val(txtCountry.Tag) <> 0 And Repeat = False Then strcond = strcond & " And countryid =" & txtCountry.Tag.ToString
        If (txtSeason.Tag <> 0) And Repeat = False Then strcond = strcond & " And SeasonID =" & txtSeason.Tag.ToString
        ' Text criteria are trimmed and single quotes are doubled so that they fit inside the
        ' quoted SQL literal.
        If Trim(txtStyle.Text) <> "" And Repeat = False Then strcond = strcond & " And Style = '" & Replace(Trim(txtStyle.Text), "'", "''") & "'"
        If Trim(txtartno.Text) <> "" And Repeat = False Then strcond = strcond & " And Artno = '" & Replace(Trim(txtartno.Text), "'", "''") & "'"
        If Trim(txtOrderNo.Text) <> "" And Repeat = False Then strcond = strcond & " And Orderno = '" & Replace(Trim(txtOrderNo.Text), "'", "''") & "'"
        If Repeat = False Then strcond = strcond & " And Assorted = 'Y'"
        ' In New mode a repeat lookup drops the filter built above and searches only IPOs of the
        ' same buyer that already have processes ('Y'), so their process list can be copied.
        If Mode = "New" And Repeat = True Then
            strcond = ""
            If Val(txtBuyer.Tag) <> 0 Then strcond = " And Buyerid= " & txtBuyer.Tag.ToString
            strcond = strcond & " And ProdProcess = 'Y'"
        Else
            ' A normal lookup in New mode lists only IPOs without processes ('N'). In Search or
            ' Edit mode it lists only IPOs that already have them ('Y').
            If Mode <> "New" Then
                strcond = strcond & " And ProdProcess = 'Y'"
            Else
                strcond = strcond & " And ProdProcess = 'N'"
            End If
        End If
        IPONo = obj.IPOHelp(Start, strcond, True, True, True, 1)

        If IPONo.Ret = True Then
            ' For a repeat pick, only the repeat fields are filled, and Display loads that order's
            ' processes into the grid. Because Mode is "New", Display writes "N" into the closed
            ' column, so every copied process starts open. The header and the Mode logic below are
            ' skipped.
            If Repeat Then
                TxtRepIPO.Text = IPONo.Ipono
                TxtRepIPO.Tag = IPONo.Orderid
                Display(Val(TxtRepIPO.Tag))
                Exit Sub
            End If
            txtipono.Text = IPONo.Ipono
            txtipono.Tag = IPONo.Orderid
            txtBuyer.Tag = IPONo.BuyerID
            txtBuyer.Text = IPONo.Buyer
            txtSeason.Text = IPONo.Season
            txtSeason.Tag = IPONo.SeasonID
            txtCountry.Text = IPONo.country
            txtCountry.Tag = IPONo.CountryID
            txtCompany.Text = IPONo.Company
            txtCompany.Tag = IPONo.CompanyID
            txtGarDesc.Text = IPONo.Garment
            txtGarDesc.Tag = IPONo.GarmentId
            txtStyle.Text = IPONo.Style
            txtOrderNo.Text = IPONo.OrderNo
            txtartno.Text = IPONo.Article
            ' The work order quantity is kept in the article box's Tag. Save offers process
            ' regeneration only when this value is above 0.
            txtartno.Tag = Val(IPONo.WoQty)
        Else
            Exit Sub
        End If
        ' In Search mode the chosen order's processes are displayed and the form switches to Edit
        ' with the header locked. Display runs first because it sets blnProdStart, which the
        ' button hiding below depends on. In New mode the default process list is loaded instead,
        ' but only when chkLoad is ticked.
        If Mode = "Search" Then
            Display(Val(txtipono.Tag))
            Mode = "Edit"
            Disable()
            ToolbarWhenEditOrDelete(tbrGeneral)
            txtipono.Focus()
            ' InStr returns 0 when the lower-cased user name does not contain "administrator", so
            ' only such users lose button 1 once production has started.
            If blnProdStart = True And InStr(LCase(gblUserName), "administrator") = 0 Then
                tbrGeneral.Buttons(1).Visible = False
            End If
            If blnProdStart = True Then
                tbrGeneral.Buttons(2).Visible = False
                lblProd.Visible = True
            End If
        Else
            If chkLoad.Checked = True Then
                LoadDefaultValues()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills row ar with the chosen process: name and id in column 1, the purchase flag as
    ''' "Yes"/"No" in column 2, and "N" in column 3 because a newly added process is open.
    ''' </summary>
    Sub ProbProcessHelp(Optional ByVal Start As String = "", Optional ByVal COnd As String = "")
        Dim obj As New clsGblSearch
        Dim ProdProcessStruct As clsGblSearch.ProdProcessType = obj.ProdProcessHelp(Start, "", COnd, "")
        If ProdProcessStruct.Ret = True Then
            grduser.Col = 1
            grduser.Row = ar
            grduser.Text = ProdProcessStruct.ProdName
            grduser.CellTag = ProdProcessStruct.ProdProcessId
            grduser.Col = 2
            If ProdProcessStruct.ProdPurchase = "Y" Then
                grduser.Text = "Yes"
            Else
                grduser.Text = "No"
            End If
            grduser.Col = 3
            grduser.Text = "N"
        End If
    End Sub
    ''' <summary>
    ''' Enter or F2 opens the lookup and then tabs on. Backspace or Delete clears both Text and Tag,
    ''' so a half-erased name can never keep a stale id. The handler writes through the late-bound
    ''' sender, which is txtBuyer here.
    ''' </summary>
    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            BuyerHelp(Trim(txtBuyer.Text))
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            sender.text = ""
            sender.Tag = 0
        End If
    End Sub
    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            CompanyHelp(Trim(txtCompany.Text))
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            sender.text = ""
            sender.Tag = 0
        End If
    End Sub
    Private Sub txtCountry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCountry.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            CountryHelp(Trim(txtCountry.Text))
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            sender.text = ""
            sender.Tag = 0
        End If
    End Sub
    Private Sub txtGarDesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarDesc.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            GarmentHelp(Trim(txtGarDesc.Text))
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            sender.text = ""
            sender.Tag = 0
        End If
    End Sub
    Private Sub txtSeason_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            ' The season text is passed to the lookup untrimmed, unlike the other header boxes.
            SeasonHelp(txtSeason.Text)
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            sender.text = ""
            sender.Tag = 0
        End If
    End Sub
    ''' <summary>
    ''' The IPO box has no clear-on-Backspace branch. Its Text and Tag change only through IPOHelp
    ''' or ClearControls.
    ''' </summary>
    Private Sub txtipono_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtipono.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            IPOHelp(txtipono.Text)
        End If
    End Sub
    ''' <summary>
    ''' Clicking a caption opens the matching lookup with no start text. Disabled fields are
    ''' skipped, so a locked header in Edit mode cannot be changed this way.
    ''' </summary>
    Private Sub lblbuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        If txtBuyer.Enabled = False Then Exit Sub
        BuyerHelp()
    End Sub
    Private Sub lblcountry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblcountry.Click
        If txtCountry.Enabled = False Then Exit Sub
        CountryHelp()
    End Sub
    Private Sub lblgarment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblgarment.Click
        If txtGarDesc.Enabled = False Then Exit Sub
        GarmentHelp()
    End Sub
    Private Sub lblcompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblcompany.Click
        If txtCompany.Enabled = False Then Exit Sub
        CompanyHelp()
    End Sub
    Private Sub lblseason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblseason.Click
        If txtSeason.Enabled = False Then Exit Sub
        SeasonHelp()
    End Sub
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        If txtipono.Enabled = False Then Exit Sub
        IPOHelp(txtipono.Text)
    End Sub
    ''' <summary>
    ''' Maps function keys to toolbar buttons by index: F2→0, F3→1, F5→5, F6→2, F8→7, F9→4. A key
    ''' does nothing while its button is hidden, so hiding a button also disables its shortcut.
    ''' Enter moves focus to the next control.
    ''' </summary>
    Private Sub KeyManipulations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KPress As ToolBarButtonClickEventArgs
        If e.KeyCode = Keys.F2 Then
            KPress = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then tbrGeneral_ButtonClick(CType(sender, Object), KPress)
        ElseIf e.KeyCode = Keys.F3 Then
            KPress = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then tbrGeneral_ButtonClick(CType(sender, Object), KPress)
        ElseIf e.KeyCode = Keys.F5 Then
            KPress = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then tbrGeneral_ButtonClick(CType(sender, Object), KPress)
        ElseIf e.KeyCode = Keys.F6 Then
            KPress = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible = True Then tbrGeneral_ButtonClick(CType(sender, Object), KPress)
        ElseIf e.KeyCode = Keys.F8 Then
            KPress = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible = True Then tbrGeneral_ButtonClick(CType(sender, Object), KPress)
        ElseIf e.KeyCode = Keys.F9 Then
            KPress = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible = True Then tbrGeneral_ButtonClick(CType(sender, Object), KPress)
        ElseIf e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the button's Tag string rather than its position in the toolbar.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            ' Starts a new assignment in New mode with the company pre-filled from gblCompDet.
            ' ClearControls must run before Mode is set, because it resets Mode to "Search".
            Case "Add"
                errp1.Dispose()
                GenrForTblr(e, tbrGeneral, Me)
                ClearControls()
                Enable()
                Mode = "New"
                txtCompany.Text = gblCompDet.Company
                txtCompany.Tag = gblCompDet.CompanyId
                txtBuyer.Focus()
            ' Locks every header field but leaves the grid editable, so only the process list can
            ' change in Edit mode.
            Case "Edit"
                Mode = "Edit"
                GenrForTblr(e, tbrGeneral, Me)
                txtCompany.Enabled = False
                txtBuyer.Enabled = False
                txtSeason.Enabled = False
                txtCountry.Enabled = False
                txtGarDesc.Enabled = False
                txtOrderNo.Enabled = False
                txtipono.Enabled = False
                TxtRepIPO.Enabled = False
                txtartno.Enabled = False
                txtStyle.Enabled = False
                grduser.Enabled = True

            ' After the confirmation, Delete() may still refuse when a process is closed. The form
            ' is cleared and re-enabled in either case.
            Case "Delete"
                Mode = "Search"
                If MsgBox("Do U Want Delete ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Exit Sub
                End If
                Delete()
                GenrForTblr(e, tbrGeneral, Me)
                ClearControls()
                txtipono.Text = ""
                Enable()
            Case "Exit"
                Me.Close()
            ' Nothing is saved unless IsValid passes. Answering Yes keeps the saved order on
            ' screen in Edit mode. Answering No resets the form for another entry with the default
            ' company.
            Case "Save"
                If IsValid() Then
                    Save()
                    If MsgBox("Do You Want To Continue in this Mode", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                        Mode = "Edit"
                        Disable()
                        ToolbarWhenEditOrDelete(tbrGeneral)
                        If blnProdStart = True Then
                            tbrGeneral.Buttons(2).Visible = False
                        End If
                        txtipono.Focus()
                    Else
                        GenrForTblr(e, tbrGeneral, Me)
                        ClearControls()
                        Enable()
                        grduser.Enabled = False
                        txtCompany.Text = gblCompDet.Company
                        txtCompany.Tag = gblCompDet.CompanyId
                        txtCompany.Select(0, 0)
                        txtCompany.Focus()
                    End If
                End If
            ' Mode is forced to "Search" so that the IPO picked in the lookup is displayed and
            ' opened for editing.
            Case "Help"
                Mode = "Search"
                IPOHelp(txtipono.Text)
            ' Discards unsaved changes after confirmation and returns the toolbar and fields to
            ' their initial state.
            Case "Mode"
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Exit Sub
                End If
                errp1.Dispose()
                Mode = "Search"
                ToolbarWhenLoad(tbrGeneral)
                ClearControls()
                txtipono.Text = ""
                Enable()
        End Select
    End Sub
    ''' <summary>
    ''' Key code 113 is F2 and opens the process lookup for the active row. Key codes 8 and 46
    ''' (Backspace, Delete) clear the row. Rows whose closed flag is "Y" are left untouched in both
    ''' cases.
    ''' </summary>
    Private Sub grduser_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grduser.KeyDownEvent
        Dim Condition As String
        ar = grduser.ActiveRow
        ac = grduser.ActiveCol
        With grduser
            If e.keyCode = 113 Then
                .Col = 1
                ' Collects the ids of processes already in the grid so the lookup can exclude
                ' them.
                For I As Integer = 1 To .MaxRows
                    .Row = I
                    If Val(.CellTag) <> 0 Then
                        Condition = Condition & ", " & Val(.CellTag).ToString
                    End If
                Next
                Condition = Condition & ")"
                ' The leading 0 keeps the IN list valid when the grid is empty. Example: ids 4 and
                ' 7 give " And Type <>'P' and Prodpurchase='N' And ProdProcessID  not in(0 , 4,
                ' 7)".
                Condition = " And Type <>'P' and Prodpurchase='N' And ProdProcessID  not in(0 " & Condition
                grduser.Col = 3
                grduser.Row = ar
                If Trim(grduser.Text) = "Y" Then Exit Sub
                ' Restores the active cell before its text is read as the lookup's starting text.
                grduser.Col = ac
                grduser.Row = ar
                ProbProcessHelp(Trim(grduser.Text), Condition)
            ElseIf e.keyCode = 8 Or e.keyCode = 46 Then
                grduser.Row = ar
                grduser.Col = 3
                If Trim(grduser.Text) = "Y" Then Exit Sub
                grduser.Col = 1
                grduser.Text = ""
                grduser.CellTag = 0
                grduser.Col = 2
                grduser.Text = ""
                grduser.Col = 3
                grduser.Text = ""
            End If
        End With
    End Sub
    ''' <summary>
    ''' Replaces the grid with every process master row that is not purchased and not of type 'P',
    ''' in Slno order, each marked open. On a query error or an empty result, the grid keeps its
    ''' previous contents.
    ''' </summary>
    Sub LoadDefaultValues()
        Dim XmlDoc As New XmlDocument
        Dim Xml As String
        Dim sqlParameter As SqlParameter
        Dim DS As DataSet
        Try

            sqlParameter = New SqlParameter
            Xml = obj.ExecuteQuery("select * from tblProdProcessMst  where ProdPurchase='N' and type <> 'P' Order by Slno").OuterXml

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            txtipono.Focus()
            Exit Sub
        End Try
        XmlDoc.LoadXml(Xml)
        DS = cnvtToDs(XmlDoc)
        If DS.Tables.Count < 1 Then Exit Sub
        With grduser
            Dim DR As DataRow
            ' Rows are reset to 0 and then grown by one per record, so the grid ends with exactly
            ' one row per process.
            .MaxRows = 0
            Dim I As Integer
            For I = 0 To DS.Tables(0).Rows.Count - 1
                DR = DS.Tables("Table").Rows(I)
                If .MaxRows < I + 1 Then .MaxRows += 1
                .Row = I + 1
                .Col = 1
                .Text = DR("ProdName")
                .CellTag = DR("ProdProcessID")
                .Col = 2
                If Trim(DR("ProdPurchase")) = "Y" Then
                    .Text = "Yes"
                Else
                    .Text = "No"
                End If
                .Col = 3
                .Text = "N"
                DR = Nothing
            Next
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from sgetWOProcess for the given order. Outside New mode, each row's
    ''' closed flag is shown as stored, and any closed row sets blnProdStart. In New mode, which is
    ''' used when copying a repeat order, every row is shown as open.
    ''' </summary>
    Sub Display(ByVal IntOrderid As Long)
        ' Reset first, so the flag reflects only the order being loaded.
        blnProdStart = False
        Dim XmlDoc As New XmlDocument
        Dim Xml As String
        Dim sqlParams(0) As SqlParameter
        Dim sqlParameter As SqlParameter
        Dim DS As DataSet

        Try
            sqlParameter = New SqlParameter
            sqlParameter.ParameterName = "@ORDERID"
            sqlParameter.Value = Val(IntOrderid)
            sqlParameter.DbType = WovenServ.DbType.Int32
            sqlParams(0) = sqlParameter
            Xml = obj.FillDatasetFromProcedure("sgetWOProcess", sqlParams).OuterXml

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            txtipono.Focus()
            Exit Sub
        End Try
        XmlDoc.LoadXml(Xml)
        DS = cnvtToDs(XmlDoc)
        ' When no table comes back, a message is shown and the grid keeps whatever it held before.
        If DS.Tables.Count < 1 Then
            MsgBox("No Such Record  Found !", MsgBoxStyle.Exclamation, Me.Text)
            txtipono.Focus()
            Exit Sub
        End If
        With grduser
            .BlockMode = False
            .Protect = True
            Dim DR As DataRow
            .MaxRows = 0
            Dim I As Integer
            For I = 0 To DS.Tables(0).Rows.Count - 1
                DR = DS.Tables("Table").Rows(I)
                If .MaxRows < I + 1 Then .MaxRows += 1
                .Row = I + 1
                .Col = 1
                .Text = DR("ProdName")
                .CellTag = DR("ProdProcessID")
                ' Closed rows get Lock set and other rows have it cleared. In New mode the stored
                ' closed state is ignored entirely.
                If Mode <> "New" Then
                    If DR("Closed") = "Y" Then
                        grduser.Lock = True
                        grduser.BackColor = Color.White
                        blnProdStart = True
                    Else
                        grduser.Lock = False
                    End If
                End If
                .Col = 2
                If Trim(DR("ProdPurchase")) = "Y" Then
                    .Text = "Yes"
                Else
                    .Text = "No"
                End If
                .Col = 3
                If Mode = "New" Then
                    .Text = "N"
                Else
                    .Text = DR("Closed")
                End If
                DR = Nothing
            Next
            ' IPOHelp calls Disable right after Display in Search mode, so these two fields end up
            ' enabled only on the New and repeat paths.
            txtipono.Enabled = True
            TxtRepIPO.Enabled = True
            txtipono.Focus()
        End With
    End Sub
    ''' <summary>
    ''' Checks the header fields in a fixed order and stops at the first failure, which gets a
    ''' message, focus and an error mark. Returns True only when every header id is non-zero and at
    ''' least one grid row holds a process id. Every other path falls through and returns False.
    ''' </summary>
    Function IsValid() As Boolean
        errp1.Dispose()
        If txtBuyer.Tag = 0 Then
            MsgBox("Please Select Buyer !", MsgBoxStyle.Exclamation, Me.Text)
            txtBuyer.Focus()
            errp1.SetError(txtBuyer, "Select A Buyer !")
        ElseIf txtCompany.Tag = 0 Then
            MsgBox("Please Select Company !", MsgBoxStyle.Exclamation, Me.Text)
            txtCompany.Focus()
            errp1.SetError(txtCompany, "Select A Company !")
        ElseIf txtSeason.Tag = 0 Then
            MsgBox("Please Select Season !", MsgBoxStyle.Exclamation, Me.Text)
            txtSeason.Focus()
            errp1.SetError(txtSeason, "Select A Season !")
        ElseIf txtCountry.Tag = 0 Then
            MsgBox("Please Select Country !", MsgBoxStyle.Exclamation, Me.Text)
            txtCountry.Focus()
            errp1.SetError(txtCountry, "Select A Country !")
        ElseIf txtGarDesc.Tag = 0 Then
            MsgBox("Please Select Garment !", MsgBoxStyle.Exclamation, Me.Text)
            txtGarDesc.Focus()
            errp1.SetError(txtGarDesc, "Select A Garment !")
        ElseIf Val(txtipono.Tag) = 0 Or Trim(txtipono.Text) = "" Then
            MsgBox("Please Select IPO No !", MsgBoxStyle.Exclamation, Me.Text)
            txtipono.Focus()
            errp1.SetError(txtipono, "Select An IPO No !")
        Else
            ' Counts the grid rows that carry a process id. Blank rows are ignored.
            Dim C As Long = 0
            With grduser
                For R As Integer = 1 To .MaxRows
                    .Row = R
                    .Col = 1
                    If .CellTag <> 0 Then C += 1
                Next
            End With
            If C = 0 Then
                MsgBox("Atleast One Task Should Be  Added !", MsgBoxStyle.Exclamation, Me.Text)
                grduser.Focus()
            Else
                Return True
            End If
        End If
    End Function
    Sub Delete()
        Dim Str As String
        With grduser
            Dim Cnt As Long = 0
            Dim IntMax As Integer
            Dim dtDefault As Date
            dtDefault = Now.ToString
            For IntMax = 1 To grduser.MaxRows
                .Row = IntMax
                .Col = 1
                If .CellTag <> 0 Then
                    .Col = 3
                    If .Text = "Y" Then
                        MsgBox("Process is Closed - Record Cannot Be Deleted !", MsgBoxStyle.Exclamation, Me.Text)
                        Exit Sub
                    End If
                End If
            Next
        End With
        Try
            Dim sqlParameter(1) As SqlParameter
            sqlParameter(0) = New SqlParameter
            sqlParameter(1) = New SqlParameter
            sqlParameter(0).ParameterName = "@doc"
            sqlParameter(0).DbType = WovenServ.DbType.AnsiStringFixedLength
            sqlParameter(0).Value = "Delete"
            sqlParameter(1).ParameterName = "@OrderNO"
            sqlParameter(1).DbType = WovenServ.DbType.Double
            sqlParameter(1).Value = Val(txtipono.Tag)
            Str = obj.EcecuteProcedure("sSaveWOProcess", sqlParameter)
        Catch ex As Exception
            Str = ex.Message
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' An empty reply from the procedure means success. Any other text is shown as the error.
        If Str = "" Then
            MsgBox("Record Deleted!", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(Str, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub
    ''' <summary>
    ''' Adds one DataRow per grid row that holds a process id. SlNo counts only those rows, so blank
    ''' rows leave no gaps. Example: rows 1 and 3 filled and row 2 blank give SlNo 1 and 2. The
    ''' closed flag is copied trimmed from column 3.
    ''' </summary>
    Sub LoadUserDetailValues(ByRef dt As DataTable)
        With grduser
            Dim Cnt As Long = 0
            Dim IntMax As Integer
            Dim dtDefault As Date
            dtDefault = Now.ToString
            For IntMax = 1 To grduser.MaxRows
                .Row = IntMax
                .Col = 1
                If .CellTag <> 0 Then
                    Cnt = Cnt + 1
                    Dim dr As DataRow = dt.NewRow()
                    dr("OrderId") = Val(txtipono.Tag)
                    dr("ProdProcessId") = Val(.CellTag)
                    dr("SlNo") = Cnt
                    .Col = 3
                    dr("Closed") = Trim(.Text)
                    dt.Rows.Add(dr)
                End If
            Next IntMax
        End With
    End Sub
    ''' <summary>
    ''' The table name and column names become the element names in DataSet.GetXml output. With the
    ''' "Root" dataset in Save, each process becomes a tblOrderProcDtl element under Root, with
    ''' child elements OrderId, ProdProcessId, SlNo and Closed.
    ''' </summary>
    Function CreateDetailTable() As DataTable
        Dim dt As DataTable
        dt = New DataTable("tblOrderProcDtl")
        With dt
            .Columns.Add("OrderId", Type.GetType("System.Int32"))
            .Columns.Add("ProdProcessId", Type.GetType("System.Int32"))
            .Columns.Add("SlNo", Type.GetType("System.Int32"))
            .Columns.Add("Closed", Type.GetType("System.String"))
        End With
        Return dt
    End Function
    ''' <summary>
    ''' Enable and Disable toggle the same set of header fields plus the grid, and are used as a
    ''' pair.
    ''' </summary>
    Sub Enable()
        txtCompany.Enabled = True
        txtBuyer.Enabled = True
        txtSeason.Enabled = True
        txtCountry.Enabled = True
        txtGarDesc.Enabled = True
        txtOrderNo.Enabled = True
        txtipono.Enabled = True
        TxtRepIPO.Enabled = True
        txtartno.Enabled = True
        grduser.Enabled = True
        txtStyle.Enabled = True
    End Sub
    Sub Disable()
        txtCompany.Enabled = False
        txtBuyer.Enabled = False
        txtSeason.Enabled = False
        txtCountry.Enabled = False
        txtGarDesc.Enabled = False
        txtOrderNo.Enabled = False
        txtipono.Enabled = False
        TxtRepIPO.Enabled = False
        txtartno.Enabled = False
        txtStyle.Enabled = False
        grduser.Enabled = False
    End Sub
    Sub Save()
        Dim objDs As New DataSet("Root")
        Dim dtOrderProcDtl As DataTable = CreateDetailTable()
        LoadUserDetailValues(dtOrderProcDtl)
        objDs.Tables.Add(dtOrderProcDtl)
        Dim strReply As String
        Try
            Dim sqlParameter(1) As SqlParameter
            sqlParameter(0) = New SqlParameter
            sqlParameter(1) = New SqlParameter
            sqlParameter(0).ParameterName = "@doc"
            sqlParameter(0).DbType = WovenServ.DbType.AnsiStringFixedLength
            sqlParameter(0).Value = objDs.GetXml
            sqlParameter(1).ParameterName = "@OrderNo"
            sqlParameter(1).DbType = WovenServ.DbType.Double
            sqlParameter(1).Value = Val(txtipono.Tag)
            strReply = obj.EcecuteProcedure("sSaveWoProcess", sqlParameter)
        Catch ex As Exception
            strReply = ex.Message
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        If strReply = "" Then
            MsgBox("Record Saved!", MsgBoxStyle.Information, Me.Text)
            If Val(txtartno.Tag) > 0 Then
                ' MsgBoxResult.Yes and DialogResult.Yes share the value 6, so the cast result
                ' compares correctly.
                Dim dr As DialogResult = CType(MsgBox("Work Order Raised,Do u Want Regenerate the Process", MsgBoxStyle.YesNo, Nothing), DialogResult)
                If dr = DialogResult.Yes Then
                    strReply = ReGenBoMOrderwise(Val(txtipono.Tag), 0)
                    If strReply = "" Then
                        MsgBox("Production Process Regenerated Successfully!", MsgBoxStyle.Information, Me.Text)
                    Else
                        MsgBox(strReply, MsgBoxStyle.Information, "Error Occuring on Process")
                    End If
                End If
            End If
        Else
            MsgBox(strReply, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub
    ''' <summary>
    ''' Sets the initial toolbar state and restores the load-defaults checkbox from the stored
    ''' setting.
    ''' </summary>
    Private Sub frmWorkOrderProcess_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolbarWhenLoad(tbrGeneral)
        If GetSetting(Application.ProductName, "OrderProc", "Process", "1") = "1" Then
            chkLoad.Checked = True
        Else
            chkLoad.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Inserts a blank row at the active row after growing the row count by one. When the active
    ''' row is closed, insertion is refused, but the row count is still increased by one.
    ''' </summary>
    Private Sub btnColorAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorAdd.Click
        If grduser.Enabled = False Then Exit Sub
        With grduser
            .Row = .ActiveRow
            .Col = 3
            If Trim(.Text) = "Y" Then
                MsgBox("Process Cannot Be Inserted !,Production Started", MsgBoxStyle.Exclamation, Me.Text)
                .MaxRows += 1
                .Row = .ActiveRow
                grduser.Focus()
                Exit Sub
            End If
            .MaxRows = .MaxRows + 1

            .InsertRows(.ActiveRow, 1)
            .Row = .ActiveRow
            grduser.Focus()

        End With
    End Sub

    ''' <summary>
    ''' Removes the active row and shrinks the row count, unless there are no rows or the active row
    ''' is closed.
    ''' </summary>
    Private Sub btColorSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btColorSub.Click
        If grduser.Enabled = False Then Exit Sub
        If grduser.MaxRows = 0 Then Exit Sub
        With grduser
            .Row = .ActiveRow
            .Col = 3
            If Trim(.Text) = "Y" Then
                MsgBox("Process Cannot Be Deleted !,Production Started", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If
            Delete_Row(.ActiveRow, grduser, 1)
            .MaxRows -= 1
            .Row = .ActiveRow
            grduser.Focus()

        End With
    End Sub

    ''' <summary>
    ''' A repeat IPO can only be chosen while creating a new assignment, since its processes are
    ''' copied into the grid as open rows.
    ''' </summary>
    Private Sub TxtRepIPO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRepIPO.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            If Mode <> "New" Then Exit Sub
            IPOHelp(TxtRepIPO.Text, True)
        End If
    End Sub

    Private Sub LblRepIpo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblRepIpo.Click
        If TxtRepIPO.Enabled = False Then Exit Sub
        If Mode <> "New" Then Exit Sub
        IPOHelp(TxtRepIPO.Text, True)
    End Sub

    Private Sub chkLoad_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLoad.CheckedChanged

    End Sub

    ''' <summary>
    ''' Stores the checkbox state as "1" or "0". Form load and ClearControls read it back, and
    ''' IPOHelp checks the box before loading default processes in New mode.
    ''' </summary>
    Private Sub chkLoad_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLoad.CheckStateChanged
        If chkLoad.Checked Then
            SaveSetting(Application.ProductName, "OrderProc", "Process", "1")
        Else
            SaveSetting(Application.ProductName, "OrderProc", "Process", "0")
        End If
    End Sub
End Class
