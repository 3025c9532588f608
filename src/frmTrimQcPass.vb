''' <summary>
''' Records the QC pass of trim goods against a goods receipt, and loads saved QC records again for
''' edit, delete and print. Search helpers fill the header boxes: each box's Text holds the shown
''' value and its Tag holds the numeric key that filters, service calls and Save read. Picking a
''' receipt in "New" mode loads its pending lines through RetrieveNew, and picking a QC number in
''' any other mode loads the saved lines through RetrieveEdit; both fill grdDetails through
''' LoadGrid. OpType, set by the toolbar handler, decides how Save validates and how it tags each
''' detail row before sending the whole DataSet as XML to kTrimQcSave. After a save that returns a
''' key, UpdateBin, DispPO and a print routine run in that order, and Init then resets the form. The
''' order-kind option buttons shape every search filter, the PO type code sent to the service and
''' which print routine runs.
''' </summary>
Public Class frmTrimQcPass
    ''' <summary>
    ''' Mode string: "" after Init, or "New", "Edit" or "Delete" from the toolbar. TrimPOHelp,
    ''' GrHelp, TrimQcHelp, LoadGrid, Save and txtQcno_GotFocus all branch on it, so it must be set
    ''' before those run.
    ''' </summary>
    Dim OpType As String
    ''' <summary>
    ''' Set to True and then back to False around each write to the selection column in the auto QC
    ''' and auto reject handlers.
    ''' </summary>
    Dim blnLostfocus As Boolean
    ''' <summary>
    ''' Filled from the "FinYear" parameter of the current company each time the form is activated,
    ''' and written into the header row by Save.
    ''' </summary>
    Dim Finyear As Long
    ''' <summary>
    ''' Delete reason typed by the user. The Delete branch loops until it is non-empty, then passes
    ''' it to DeleteHistory; LoadHeadervalues also copies it into its log row.
    ''' </summary>
    Dim StrReason As String

    ''' <summary>
    ''' Grid column numbers, 1-based. The methods below address cells with the literal numbers that
    ''' match these values, for example 11 for the QC quantity, 14 for reject and 15 for balance, so
    ''' moving a column means changing those literals too.
    ''' </summary>
    Private Const COLSEL As Integer = 1
    Private Const COLSTYLE As Integer = 2
    Private Const COLITEMDESC As Integer = 3
    Private Const COLITCODE As Integer = 4
    Private Const COLSTYLISH As Integer = 5
    Private Const COLREF1 As Integer = 6
    Private Const COLREF2 As Integer = 7
    Private Const COLORDERQTY As Integer = 8
    Private Const COLRECQTY As Integer = 9
    Private Const COLALQCQTY As Integer = 10
    Private Const COLQcQTY As Integer = 11
    Private Const COlExQty As Integer = 12
    Private Const ColShortage As Integer = 13
    Private Const COLREJQTY As Integer = 14
    Private Const COLBALQTY As Integer = 15
    Private Const COLUNIT As Integer = 16
    Private Const COLPURPOSE As Integer = 17
    Private Const COlSPNO As Integer = 18
    Private Const COLTrimID As Integer = 19
    Private Const COlPOSLNO As Integer = 20
    ''' <summary>
    ''' Column 21 carries two values: its text holds the actual QC quantity, and its CellTag holds
    ''' the QC line serial that Save sends as SLNo.
    ''' </summary>
    Private Const COLACTQTY As Integer = 21

    ''' <summary>
    ''' Designer set-up runs here, before Load calls Init and touches the controls.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Fabric Log"
    'Generating DataTable
    Public Function CreateHeaderTable() As DataTable
        ' Builds an empty table named "tbldellog" with eight string columns. LoadHeadervalues then
        ' appends one row to a table built here.
        Dim HeadDt As DataTable = New DataTable("tbldellog")
        With HeadDt
            .Columns.Add("UserName", Type.GetType("System.String"))
            .Columns.Add("FormName", Type.GetType("System.String"))
            .Columns.Add("TranDesc", Type.GetType("System.String"))
            .Columns.Add("Machine", Type.GetType("System.String"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
            .Columns.Add("ReadFlag", Type.GetType("System.String"))
            .Columns.Add("ReadUser", Type.GetType("System.String"))
            .Columns.Add("Reason", Type.GetType("System.String"))
        End With
        Return HeadDt
    End Function
    'Load Values
    Public Function LoadHeadervalues(ByRef HeadDt As DataTable)
        ' Adds one row that describes the current QC from the header boxes. TranDesc joins the QC
        ' number and vendor, Remarks joins the QC date, receipt and PO text, ReadFlag starts as
        ' "N", and Reason takes StrReason, so the reason must be collected before this runs.
        Dim R As DataRow = HeadDt.NewRow()
        R("UserName") = gblUserDet.strUserName  'User Name
        R("FormName") = "Trim Qc" 'Trans Type
        R("TranDesc") = "QcNo:" & txtQcno.Text & " Vendor:" & txtVendor.Text 'Trans Desc 
        R("Machine") = System.Environment.MachineName 'Machine
        R("Remarks") = "QcDt:" & txtQcdt.Text & " RecnoNo:" & txtGrNo.Text & " PoNo:" & txtPoNo.Text 'Remarks
        R("ReadFlag") = "N" 'Read Flag
        R("ReadUser") = ""
        R("Reason") = StrReason
        HeadDt.Rows.Add(R)
    End Function

#End Region
    ''' <summary>
    ''' Blanks every header box and empties the grid. It then puts back the company and unit from
    ''' the global login details, so a cleared form still defaults to the current company and unit.
    ''' </summary>
    Private Sub ClearText()
        txtVendor.Text = ""
        txtVendor.Tag = ""


        txtPoNo.Text = ""
        txtPoNo.Tag = ""

        txtRecDt.Text = ""
        txtDcdt.Text = ""
        txtGrNo.Text = ""
        txtGrNo.Tag = ""

        txtQcno.Text = ""
        txtQcno.Tag = ""
        ' The QC date defaults to today, which passes the date checks in Valid_ToSave unless the
        ' user changes it.
        txtQcdt.Text = Today
        txtRemarks.Text = ""

        txtUnit.Text = ""
        txtUnit.Tag = ""
        lblUnit.Tag = ""


        ' Setting MaxRows to 0 removes every grid row. lblCompany_LinkClicked lets the user change
        ' the company only while the grid is empty.
        grdDetails.MaxRows = 0
        lblCompany.Text = Trim(gblCompDet.Company)
        ' The company Tag holds the numeric id. The search helpers add a company filter only when
        ' Val of this tag is non-zero.
        lblCompany.Tag = Val(gblCompDet.CompanyId)

        txtUnit.Text = Trim(gblUnitDet.UnitName)
        txtUnit.Tag = Val(gblUnitDet.TypeId)
        lblUnit.Tag = Trim(gblUnitDet.Type)



    End Sub

    ''' <summary>
    ''' Returns the form to its idle state. OpType is cleared, the header and grid are locked, and
    ''' only the vendor, unit, PO, receipt and QC number boxes stay enabled so an existing QC can be
    ''' looked up.
    ''' </summary>
    Private Sub Init()
        OpType = ""
        ClearText()
        Ena_Head(False)
        Ena_Det(False)
        txtUnit.Enabled = True
        lblUnit.Enabled = True


        txtVendor.Enabled = True
        txtPoNo.Enabled = True
        txtGrNo.Enabled = True
        ' The QC number box is enabled while OpType is "", and TrimQcHelp runs for any OpType
        ' except "New", so picking a QC from here loads it straight away.
        txtQcno.Enabled = True

        OptRegular.Checked = True

        ToolbarWhenLoad(tbrGeneral)
        ' Unchecking a checked box raises its CheckedChanged handler, which walks the grid rows.
        ' The grid was emptied by ClearText above.
        chkAutoQc.Checked = False
        chkAutoReject.Checked = False

        txtVendor.Focus()
    End Sub
    ''' <summary>
    ''' Enables or locks the header inputs as a group. The QC number box is not part of this group,
    ''' so callers set it on its own.
    ''' </summary>
    Private Sub Ena_Head(ByVal Ena As Boolean)
        txtVendor.Enabled = Ena
        txtUnit.Enabled = Ena
        lblUnit.Enabled = Ena
        txtPoNo.Enabled = Ena
        txtGrNo.Enabled = Ena
        txtQcdt.Enabled = Ena
        txtRemarks.Enabled = Ena
    End Sub
    ''' <summary>
    ''' Enables or locks the grid together with the two auto-fill check boxes that rewrite it.
    ''' </summary>
    Private Sub Ena_Det(ByVal Ena As Boolean)
        grdDetails.Enabled = Ena
        chkAutoQc.Enabled = Ena
        chkAutoReject.Enabled = Ena


    End Sub

    ''' <summary>
    ''' Maps function keys to toolbar buttons by index: F1 to 0, F3 to 1, F6 to 2, F9 to 4, F5 to 5,
    ''' F8 to 7 and F7 to 9. A key acts only while its button is visible, so the keys follow the
    ''' toolbar state. The click handler dispatches on the button's Tag, not its index, so each
    ''' index must hold the button whose Tag matches the key. grdDetails_KeyUpEvent also forwards
    ''' keys here.
    ''' </summary>
    Private Sub frmTrimQcPass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then 'New
            If tbrGeneral.Buttons(0).Visible = True Then
                Dim eBut As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
                tbrGeneral_ButtonClick(sender, eBut)
            End If
        End If
        If e.KeyCode = Keys.F3 Then 'Edit
            If tbrGeneral.Buttons(1).Visible = True Then
                Dim eBut As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
                tbrGeneral_ButtonClick(sender, eBut)
            End If
        End If
        If e.KeyCode = Keys.F5 Then 'Cancel
            If tbrGeneral.Buttons(5).Visible = True Then
                Dim eBut As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
                tbrGeneral_ButtonClick(sender, eBut)
            End If
        End If
        If e.KeyCode = Keys.F6 Then 'Delete
            If tbrGeneral.Buttons(2).Visible = True Then
                Dim eBut As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
                tbrGeneral_ButtonClick(sender, eBut)
            End If
        End If
        If e.KeyCode = Keys.F8 Then 'close
            If tbrGeneral.Buttons(7).Visible = True Then
                Dim eBut As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
                tbrGeneral_ButtonClick(sender, eBut)
            End If
        End If
        If e.KeyCode = Keys.F9 Then 'Save
            If tbrGeneral.Buttons(4).Visible = True Then
                Dim eBut As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
                tbrGeneral_ButtonClick(sender, eBut)
            End If
        End If
        If e.KeyCode = Keys.F7 Then 'Print
            If tbrGeneral.Buttons(9).Visible = True Then
                Dim eBut As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9))
                tbrGeneral_ButtonClick(sender, eBut)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Dispatches on the clicked button's Tag. Add, Edit and Delete set OpType, which Save reads
    ''' later; Save and Delete both end in Save.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Dim K As String
        Select Case e.Button.Tag
            ' A new QC takes its key from the save reply, so the QC number box is locked. The
            ' header and grid open for entry, and the order kind resets to Regular.
            Case "Add"
                OpType = "New"
                ClearText()
                Ena_Head(True)
                Ena_Det(True)
                txtQcdt.Enabled = True
                txtQcno.Enabled = False
                txtVendor.Enabled = True
                OptRegular.Checked = True

                ToolbarWhenAdd(tbrGeneral)
                txtVendor.Focus()

            ' The header stays locked but the QC number box opens, so TrimQcHelp can load an
            ' existing QC into the grid for change.
            Case "Edit"
                OpType = "Edit"
                Ena_Head(False)
                Ena_Det(True)
                txtQcdt.Enabled = True
                txtQcno.Enabled = True
                txtRemarks.Enabled = True
                ToolbarWhenAdd(tbrGeneral)
            ' Asks for confirmation, then asks for a reason until one is typed. InputBox also
            ' returns "" when the user cancels, so Cancel only repeats the prompt. A history entry
            ' is written next, and Save then runs with OpType "Delete", which skips validation.
            Case "Delete"
                OpType = "Delete"
                If MsgBox("Do U Want Delete? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Do
                    StrReason = InputBox("Enter Reason", "Reason")
                    If StrReason = "" Then
                        MsgBox("Reason Should be Enter !", MsgBoxStyle.Information, Me.Text)
                    End If
                Loop Until StrReason <> ""
                Try
                    ' The history text is built from the PO, vendor and QC date boxes, together
                    ' with the reason.
                    K = Common.DeleteHistory("TrimQC-Gen", "PoNo:" & txtPoNo.Text & " Vendor:" & txtVendor.Text, "Po Dt:" & txtQcdt.Text, StrReason)
                    ' A history result containing "Error:" stops the delete before anything is
                    ' posted. An exception also stops it, showing its message.
                    If K.IndexOf("Error:") >= 0 Then
                        MsgBox(K, MsgBoxStyle.Critical, Me.Text)
                        Exit Sub
                    End If
                Catch ex As Exception
                    K = ex.Message
                    MsgBox(K, MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End Try
                ' With OpType "Delete", Save sends every loaded row with RowType "3".
                Save()

            Case "Exit"
                Me.Close()
            Case "Save"
                Save()
            ' Drops unsaved input after a Yes, by running Init.
            Case "Mode"
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Init()
            ' Chooses the same print routine that Save uses after a save. General prints through
            ' PrintTrimGenQc, Job Order through PrintTrimJOQC, and every other option through
            ' PrintTrimQc.
            Case "Print"
                If OptGeneral.Checked Then
                    PrintTrimGenQc()
                ElseIf OptJobOrder.Checked Then
                    PrintTrimJOQC()
                Else
                    PrintTrimQc()
                End If
            Case "Help"
                TrimQcHelp()
        End Select
        ' Save and the print routines switch to the wait cursor, so the cursor is reset after
        ' every branch.
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Prints a job-order QC through a Crystal report. Answering No calls Init, so the form is
    ''' cleared. The procedure KJTrimQcPrint takes the QC key from txtQcno.Tag, which must already
    ''' hold a saved key. The report opens only when at least two tables come back and the first two
    ''' both have rows.
    ''' </summary>
    Private Sub PrintTrimJOQC()
        Dim reset As Boolean = True
        Try
            If MsgBox("Do U Want to Print ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Init() : Exit Sub
            Me.Cursor = Cursors.WaitCursor
            Dim ws As New WovenServ.WovenService
            Dim param As WovenServ.SqlParameter
            Dim params() As WovenServ.SqlParameter
            Dim sXml, sXsdPath As String
            Dim ds As New DataSet
            Dim Rpt As frmCryReport
            Dim rptDoc As CrystalDecisions.CrystalReports.Engine.ReportDocument

            param = New WovenServ.SqlParameter
            param.DbType = WovenServ.DbType.Int64
            param.ParameterName = "@QCNO"
            param.Value = Val(txtQcno.Tag)
            params = New WovenServ.SqlParameter() {param}

            ' The service result is XML; GetDataSet turns it into a DataSet, and a Nothing result
            ' or fewer than two tables shows "No Records Found".
            sXml = ws.FillDatasetFromProcedure("KJTrimQcPrint", params).OuterXml
            ds = GetDataSet(sXml, "")
            If ds Is Nothing Then MsgBox("No Records Found") : Exit Sub
            If ds.Tables.Count < 2 Then MsgBox("No Records Found") : Exit Sub
            If ds.Tables(0).Rows.Count > 0 And ds.Tables(1).Rows.Count > 0 Then
                ' The DataSet is written to TrimJOQCReport.xml under CryXmlPath before the report
                ' file is loaded from the Receipt folder under CryFilePath.
                ds.WriteXml(CryXmlPath & "\TrimJOQCReport.xml")
                rptDoc = New CrystalDecisions.CrystalReports.Engine.ReportDocument
                rptDoc.Load(CryFilePath & "\Receipt\TrimJOQC.rpt")

                rptDoc.SetParameterValue("UserName", gblUserName)

                ' The report opens in a viewer form that is a child of this form's MDI parent,
                ' with the loaded document as its source.
                Rpt = New frmCryReport
                Rpt.crv.ReportSource = rptDoc
                Rpt.MdiParent = Me.MdiParent
                Rpt.Show()

            Else
                MsgBox("No Records Found")
                Exit Sub
            End If

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Prints a general-order QC as a 76-column, 72-line text page through DosPrint. The loop asks
    ''' "Print?" on every pass, and a No leaves the method. After each display, Reopen decides
    ''' whether the loop runs again. An exception shows its message, leaves reset as it was and so
    ''' asks again.
    ''' </summary>
    Private Sub PrintTrimGenQc()
        Dim reset As Boolean = True
        Dim NoofCopies As Integer
        Do While reset
            Try

                If MsgBox("Do U Want to Print ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Me.Cursor = Cursors.WaitCursor
                Dim ws As New WovenServ.WovenService
                Dim sXml As String
                Dim ds As New DataSet
                Dim ptrDos As DosPrint

                ' The service takes the QC key from txtQcno.Tag and the letter "T". Table 0 holds
                ' the QC, vendor and company header, table 1 the receiving company and table 2 the
                ' detail lines.
                sXml = ws.FabGenQcPrint(CInt(Val(txtQcno.Tag)), "T").OuterXml
                ds = GetDataSet(sXml, "")

                ptrDos = New DosPrint
                ptrDos.LeftMargin = 1
                ptrDos.TopMargin = 1
                ptrDos.BottomMargin = 1
                ptrDos.PageHeight = 72
                ptrDos.AllowPageNo = True
                ptrDos.PageWidth = 76
                ptrDos.PrintHeader("Trim QcPass Delivery Challan", ptrDos.PageWidth, DosPrint.Align.Centre, " ")
                ptrDos.NewLine(1)
                ' The address block is a bordered two-column table. Two columns of 36 use 72 of
                ' the 76 characters, with the issuing company on the left and the vendor on the
                ' right, one field pair per line.
                ptrDos.TableColumnCount = 2
                ptrDos.AllColumnWidth = 36
                ptrDos.AllColumnWrap = True
                ptrDos.AllColumnAlignment = DosPrint.Align.Left
                ptrDos.Tab(ptrDos.LeftMargin)
                ptrDos.PrintTableTopBorder()
                ptrDos.NewLine(1)
                ptrDos.Tab(ptrDos.LeftMargin)
                ' Every header field comes from the first row of table 0, so an empty table 0
                ' throws and ends in the Catch below.
                With ds.Tables(0).Rows(0)
                    ptrDos.PrintItem(New String() {Trim(ds.Tables(0).Rows(0)("Company")), Trim(.Item("Vendor"))}, -1)
                    ptrDos.NewLine(1)
                    ptrDos.Tab(ptrDos.LeftMargin)
                    ptrDos.PrintItem(New String() {Trim(ds.Tables(0).Rows(0)("CAddr1")) & "," & Trim(ds.Tables(0).Rows(0)("CAddr2")), Trim(.Item("VAddr1")) & "," & Trim(.Item("VAddr2"))}, -1)
                    ptrDos.NewLine(1)
                    ptrDos.Tab(ptrDos.LeftMargin)
                    ptrDos.PrintItem(New String() {Trim(ds.Tables(0).Rows(0)("CArea")), Trim(.Item("VArea"))}, -1)
                    ptrDos.NewLine(1)
                    ptrDos.Tab(ptrDos.LeftMargin)
                    ptrDos.PrintItem(New String() {Trim(ds.Tables(0).Rows(0)("CCity")) + " : " + Trim(ds.Tables(0).Rows(0)("CPin")), Trim(.Item("VCity")) + " : " + Trim(.Item("VPin"))}, -1)
                    ptrDos.NewLine(1)
                    ptrDos.Tab(ptrDos.LeftMargin)
                    ptrDos.PrintItem(New String() {Trim(ds.Tables(0).Rows(0)("CState")), Trim(.Item("VState"))}, -1)
                    ptrDos.NewLine(1)
                    ptrDos.Tab(ptrDos.LeftMargin)
                    ptrDos.PrintItem(New String() {"Ph. No. : " + Trim(ds.Tables(0).Rows(0)("CTel")), "Ph. No.: " + Trim(.Item("VTel"))}, -1)
                    ptrDos.NewLine(1)
                    ptrDos.Tab(ptrDos.LeftMargin)

                    ' The receiving company and its address come from the first row of table 1,
                    ' which can differ from the issuing company on the left.
                    ptrDos.PrintItem(New String() {"Goods Recieved in : " + Trim(ds.Tables(1).Rows(0)("Company")), " "}, -1)
                    ptrDos.NewLine(1)
                    ptrDos.Tab(ptrDos.LeftMargin)

                    ptrDos.PrintItem(New String() {Trim(ds.Tables(1).Rows(0)("CAddr1")) & "," & Trim(ds.Tables(1).Rows(0)("CArea")), " "}, -1)
                    ptrDos.NewLine(1)
                    ptrDos.Tab(ptrDos.LeftMargin)
                    ' Closing the table ends the bordered block; the document and QC reference
                    ' lines below print without borders.
                    ptrDos.CloseTable()
                    ptrDos.NewLine(1)
                    ptrDos.Tab(ptrDos.LeftMargin)
                    ' CDate needs DcDt, RecDt, PoDt and QcDt to convert to dates. A value that
                    ' cannot convert throws and jumps to the Catch.
                    ptrDos.PrintItem(New String() {"Supp Dc.No./DC.Date : " + Trim(.Item("DCNO")) + "/" & CDate(.Item("DcDt")), "GRN No./Date : " + Trim(.Item("RecNO")) + "/" & CDate(.Item("RecDt"))}, -1)
                    ptrDos.NewLine(1)
                    ptrDos.Tab(ptrDos.LeftMargin)
                    ptrDos.PrintItem(New String() {"PO. NO./Date : " + Trim(.Item("PurNO")) + "/" & CDate(.Item("PoDt")), ""}, -1)
                    ptrDos.NewLine(1)
                    ptrDos.Tab(ptrDos.LeftMargin)
                    ptrDos.PrintString("Remarks : " + Trim(.Item("Remarks")), 0, DosPrint.Align.Left, " ")
                    ptrDos.NewLine(1)
                    ptrDos.Tab(ptrDos.LeftMargin)
                    ptrDos.PrintString("Qc. NO./Date : " + Trim(.Item("QcNO")) + "/" & CDate(.Item("QcDt")), 0, DosPrint.Align.Left, " ")
                    ptrDos.NewLine(1)
                    ptrDos.Tab(ptrDos.LeftMargin)

                End With

                ' The detail grid prints table 2 as the service returns it, so column indexes 0 to
                ' 8 below follow that table's column order.
                ptrDos.Table = ds.Tables(2)


                ' Columns 4 to 7 are the quantity columns: they are right aligned, shown with
                ' three decimals and totalled by InsertSummary.
                ptrDos.ColumnAlignment(4) = DosPrint.Align.Right
                ptrDos.ColumnAlignment(5) = DosPrint.Align.Right
                ptrDos.ColumnAlignment(6) = DosPrint.Align.Right
                ptrDos.ColumnAlignment(7) = DosPrint.Align.Right
                ptrDos.ColumnWidth(0) = 12
                ptrDos.ColumnWidth(1) = 12
                ptrDos.ColumnWidth(2) = 7
                ptrDos.ColumnWidth(3) = 12
                ptrDos.ColumnWidth(4) = 8
                ptrDos.ColumnWidth(5) = 8
                ptrDos.ColumnWidth(6) = 8
                ptrDos.ColumnWidth(7) = 8
                ptrDos.ColumnWidth(8) = 8
                ptrDos.ColumnDecimalDigits(4) = 3
                ptrDos.ColumnDecimalDigits(5) = 3
                ptrDos.ColumnDecimalDigits(6) = 3
                ptrDos.ColumnDecimalDigits(7) = 3

                ptrDos.PrintTable(Nothing, -1)
                ptrDos.SummaryFields = New Integer() {4, 5, 6, 7}
                ptrDos.InsertSummary(DosPrint.Align.Right, True, "", 0, False)
                ptrDos.NewLine(1)
                ptrDos.Tab(ptrDos.LeftMargin)
                ptrDos.PrintString("Goods Received By : " & Trim(gblUserDet.strUserName), ptrDos.PageWidth, DosPrint.Align.Left, " ")
                ptrDos.NewLine(1)
                ptrDos.Tab(ptrDos.LeftMargin)
                ptrDos.NewLine(1)
                ptrDos.Tab(ptrDos.LeftMargin)
                ptrDos.PrintString("Receive Material By ", 0, DosPrint.Align.Left, " ")
                ' "For <company>" is right aligned in a field of CInt(76 * 3 / 4) = 57 characters.
                ptrDos.PrintString("For " + Trim(ds.Tables(1).Rows(0)("Company")), CInt(ptrDos.PageWidth * 3 / 4), DosPrint.Align.Right, " ")
                ptrDos.NewLine(1)
                ptrDos.Tab(ptrDos.LeftMargin)
                ptrDos.NewLine(1)
                ptrDos.Tab(ptrDos.LeftMargin)
                ' With PageWidth 76, "Signature " gets CInt(76 / 2) = 38 characters and
                ' "Authorised Signatory" gets CInt(76 * 2 / 3) = 51, right aligned.
                ptrDos.PrintString("Signature ", CInt(ptrDos.PageWidth / 2), DosPrint.Align.Left, " ")
                ptrDos.PrintString("Authorised Signatory", CInt(ptrDos.PageWidth * 2 / 3), DosPrint.Align.Right, " ")
                ' The page ends only when the fixed-print box is unchecked. Load restores that box
                ' from the registry and Closing stores it.
                If ChkFixed.Checked = False Then
                    ptrDos.EndPage()
                End If
                ptrDos.DisplayReport(NoofCopies)

                reset = ptrDos.Reopen
                Me.Cursor = Cursors.Default

            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        Loop
    End Sub
    ''' <summary>
    ''' Opens the account search for vendors, filtered to account types T and F. The typed text is
    ''' the starting value. The chosen name goes to Text and the account id to Tag, and the helpers
    ''' that follow read the id through Val(txtVendor.Tag).
    ''' </summary>
    Private Sub VendorHelp()
        Dim strsql As String
        Dim objGblSearch As New clsGblSearch
        Dim ret As clsGblSearch.GenMasterType

        ret = New clsGblSearch.GenMasterType
        ' strsql starts as Nothing, and VB string concatenation treats Nothing as "", so the
        ' filter begins with " And".
        strsql = strsql + " And AccType in ('T','F')"

        ret = objGblSearch.GeneralMaster(strsql, "Vendor Help", Trim(txtVendor.Text))
        txtVendor.Text = Trim(ret.AccName)
        txtVendor.Tag = Val(ret.AccId)
        If txtPoNo.Enabled = True Then txtPoNo.Focus()

    End Sub
    ''' <summary>
    ''' Calls DeleteQc with the QC key, the receipt key and 0. An empty reply means success: a
    ''' message shows and the form resets. An exception is caught without a message.
    ''' </summary>
    Private Sub Delete()
        Dim ws As New WovenServ.WovenService
        Try
            Dim K As String
            K = ws.DeleteQc(Val(txtQcno.Tag), Val(txtGrNo.Tag), 0)
            If K = "" Then
                MsgBox("Deleted !", MsgBoxStyle.Information)
                Init()
            End If
        Catch ex As Exception
        End Try

    End Sub



    ''' <summary>
    ''' Resets the form, then restores the fixed-print check box. GetSetting returns the stored
    ''' string, or "False" when none is stored, and the comparison with False converts that string
    ''' to Boolean.
    ''' </summary>
    Private Sub frmTrimQcPass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Init()
        If GetSetting(Application.ProductName, "FixedPrint", "TrimQc", CStr(False)) = False Then
            ChkFixed.Checked = False
        Else
            ChkFixed.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Return or F2 in the vendor box opens the vendor search.
    ''' </summary>
    Private Sub txtVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then VendorHelp()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        VendorHelp()
    End Sub
    ''' <summary>
    ''' Opens the trim PO search with a SQL condition built here and appended to the search's own
    ''' query. The aliases G, H and D belong to that query. Job orders have no PO, so the method
    ''' returns at once for them. In "New" mode only PO lines with quantity still open are listed:
    ''' for Received 100, QcPass 60, Reject 10 and Damage 0, the expression gives 30, which is above
    ''' 0. In other modes, lines that already have a QC pass are listed.
    ''' </summary>
    Private Sub TrimPOHelp()
        Dim strsql As String
        Dim ObjTrimType As clsGblSearch.TrimPOType
        Dim ObjgblTrim As clsGblSearch, Grd As AxFPSpread.AxvaSpread

        If OptJobOrder.Checked = True Then Exit Sub
        If Val(txtVendor.Tag) <> 0 Then strsql = strsql & " And G.AccId = " & Val(txtVendor.Tag)
        If Val(lblCompany.Tag) <> 0 Then strsql = strsql & " And H.CompanyID = " & Val(lblCompany.Tag)
        If OpType = "New" Then
            strsql = strsql & " And D.Received-(D.QcPass+D.Reject+D.Damage) > 0 "
        Else
            strsql = strsql & " And D.QcPass > 0"
        End If
        ' Each order-kind option adds its PoType or ProcPoNo condition. The same mapping appears
        ' in GrHelp and TrimQcHelp, so the three must be changed together.
        If OptRegular.Checked = True Then
            strsql = strsql & " And PoType='R' and ProcPoNo=0"
        ElseIf optCombined.Checked = True Then
            strsql = strsql & " And PoType='C' And ProcPoNo=0"
        ElseIf OptGrey.Checked = True Then
            strsql = strsql & " And PoType='P'"
        ElseIf OptGeneral.Checked = True Then
            strsql = strsql & " And POType='G'"
        ElseIf OptProcess.Checked = True Then
            strsql = strsql & " And ProcPoNo<>0"
        End If

        ObjgblTrim = New clsGblSearch
        ObjTrimType = New clsGblSearch.TrimPOType

        ' The current PO key in txtPoNo.Tag is passed as the search's starting value.
        ObjTrimType = ObjgblTrim.RecTrimsPOHelp(Trim(txtPoNo.Tag), strsql)

        ' A pick fills the PO, vendor and company, with each shown text and its numeric key in
        ' Tag.
        If ObjTrimType.Ret = True Then
            txtPoNo.Text = Trim(ObjTrimType.PurNo)
            txtPoNo.Tag = Val(ObjTrimType.PONO)


            txtVendor.Text = Trim(ObjTrimType.Vendor)
            txtVendor.Tag = Val(ObjTrimType.vendorId)
            lblCompany.Text = Trim(ObjTrimType.Company)
            lblCompany.Tag = Val(ObjTrimType.CompanyId)
            If Trim(ObjTrimType.PoType) = "R" Then
                Grd = grdDetails
                Grd = Nothing
            ElseIf Trim(ObjTrimType.PoType) = "C" Then
                Grd = grdDetails
                Grd = Nothing
            End If
            ObjgblTrim = Nothing
            ObjTrimType = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Opens the goods receipt search, filtered by vendor, company and PO when their tags are set.
    ''' For job orders, vendor and PO are left out and receipt types J and B are used. In "New" mode
    ''' only receipts with open quantity are listed: RecQty 50 less QcPass 20, Reject 5 and Damage 0
    ''' leaves 25, which is above 0. Grey and General use TrimGenRecHelp; the other options use
    ''' TrimRecHelp with an extra OrderID join.
    ''' </summary>
    Private Sub GrHelp()
        Dim strSql, POTYPE As String
        Dim TrimGrType As clsGblSearch.TrimGrType
        Dim obj As clsGblSearch
        Dim Grd As AxFPSpread.AxvaSpread

        If OptJobOrder.Checked = False Then

        End If
        If OptJobOrder.Checked = False Then
            If Val(txtVendor.Tag) <> 0 Then strSql += " And G.AccId = " & Val(txtVendor.Tag)
        End If
        If Val(lblCompany.Tag) <> 0 Then strSql = strSql + " And c.CompanyID = " & Val(lblCompany.Tag)
        If OptJobOrder.Checked = False Then
            If Val(txtPoNo.Tag) <> 0 Then strSql = strSql + " And P.PONO = " & Val(txtPoNo.Tag)
        End If

        ' "New" lists receipts that still have quantity to pass; Edit, Delete and the idle state
        ' list receipts that already have a QC pass.
        If OpType = "New" Then
            strSql += " And RD.RecQty-(RD.QcPass+RD.Reject+RD.Damage) > 0"
        Else
            strSql += " And Rd.QcPass > 0"
        End If
        If OptRegular.Checked = True Then
            strSql += " And PoType='R' and ProcPoNo=0"
        ElseIf optCombined.Checked = True Then
            strSql += " And PoType='C' And ProcPoNo=0"
        ElseIf OptGrey.Checked = True Then
            strSql += " and PoType='P'"
        ElseIf OptGeneral.Checked = True Then
            strSql += " And POtype='G'"
        ElseIf OptProcess.Checked = True Then
            strSql += " And ProcPoNo<>0"
        End If
        If OptJobOrder.Checked = True Then
            strSql += " And RecType in ('J','B')"
            ' POTYPE is set only for job orders. For every other option it stays Nothing, and
            ' Trim(Nothing) passes "" to TrimRecHelp.
            POTYPE = "J"
        Else
            strSql += " And RecType='R'"

        End If

        obj = New clsGblSearch
        TrimGrType = New clsGblSearch.TrimGrType
        If OptGrey.Checked = True Or OptGeneral.Checked = True Then
            TrimGrType = obj.TrimGenRecHelp(Trim(txtGrNo.Text), strSql)
        Else
            strSql += " And Q.OrderID=S.OrderID "
            TrimGrType = obj.TrimRecHelp(Trim(txtGrNo.Text), strSql, Trim(POTYPE))
        End If

        ' A pick fills the receipt's shown serial and its key in Tag, the receipt and DC dates and
        ' the company. Outside job-order mode it also fills the PO and vendor.
        If TrimGrType.ret = True Then
            If OptJobOrder.Checked = False Then
                txtPoNo.Text = Trim(TrimGrType.PurNo)
                txtPoNo.Tag = Val(TrimGrType.PoNo)
                txtVendor.Text = Trim(TrimGrType.Vendor)
                txtVendor.Tag = Val(TrimGrType.VendorId)
            End If
            txtGrNo.Text = Val(TrimGrType.RecSNo)
            txtGrNo.Tag = Val(TrimGrType.RecNo)
            txtRecDt.Text = Trim(TrimGrType.RecDt)
            txtDcdt.Text = Trim(TrimGrType.DcDt)
            lblCompany.Text = Trim(TrimGrType.Company)
            lblCompany.Tag = Val(TrimGrType.CompanyId)
            If Trim(TrimGrType.PoType) <> "R" Then
                Grd = grdDetails
                Grd = Nothing
            ElseIf Trim(TrimGrType.PoType) = "C" Then
                Grd = grdDetails
                Grd = Nothing
            End If
            obj = Nothing
            TrimGrType = Nothing
            ' Only "New" mode loads the receipt's pending lines here. In other modes the grid is
            ' filled from the QC search instead.
            If OpType = "New" Then
                RetrieveNew(CLng(Val(txtGrNo.Tag)))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads the lines of a receipt that are still waiting for QC into the grid. The option buttons
    ''' map to a PoType code: Regular and Job Order send "R", Combined and Process both send "C",
    ''' Grey sends "P" and General sends "G". With no option set, PoType stays Nothing.
    ''' </summary>
    Private Sub RetrieveNew(ByVal lngRecNo As Long)

        Dim ws As New WovenServ.WovenService
        Dim PoType As String
        Dim Ds As New DataSet
        Dim sXml As String
        If OptRegular.Checked = True Or OptJobOrder.Checked = True Then
            PoType = "R"
        ElseIf optCombined.Checked = True Then
            PoType = "C"
        ElseIf OptGrey.Checked = True Then
            PoType = "P"
        ElseIf OptGeneral.Checked = True Then
            PoType = "G"
        ElseIf OptProcess.Checked = True Then
            PoType = "C"
        End If
        sXml = ws.TrimQcNew(lngRecNo, PoType).OuterXml
        Ds = GetDataSet(sXml, "")
        LoadGrid(Ds)
    End Sub
    ''' <summary>
    ''' Fills the grid with one row per row of table 0, using 1-based grid rows (Cnt + 1). An empty
    ''' table returns at once and leaves the grid as it was. Hidden values go into cell tags:
    ''' StylishId in column 5, StockReq in column 4, RecSLNO in column 17, ActQty in column 8,
    ''' ActRejQty in column 14, ActExcessQty in column 12 and QcslNo in column 21. Save reads the
    ''' tags of columns 17, 14, 12 and 21. A DBNull passed to Trim, or a missing column, throws, and
    ''' the empty Catch leaves the grid filled only up to that row.
    ''' </summary>
    Private Sub LoadGrid(ByVal Ds As DataSet)
        Try
            If Ds.Tables(0).Rows.Count = 0 Then Exit Sub
            grdDetails.MaxRows = Ds.Tables(0).Rows.Count
            Dim Dsr As DataRow, Cnt As Integer
            With grdDetails
                For Cnt = 0 To Ds.Tables(0).Rows.Count - 1
                    Dsr = Ds.Tables(0).Rows(Cnt)
                    ' New lines start unticked so the user picks which ones to pass. Saved lines
                    ' start ticked, and Save then sends them in Edit mode as RowType "1".
                    If OpType = "New" Then
                        .SetText(1, Cnt + 1, Val(0))
                    Else
                        .SetText(1, Cnt + 1, Val(1))
                    End If
                    .SetText(2, Cnt + 1, Trim(Dsr("Style")))
                    .SetText(3, Cnt + 1, Trim(Dsr("ItemDesc")))
                    .SetText(4, Cnt + 1, Trim(Dsr("ItemCode")))
                    .SetText(5, Cnt + 1, Trim(Dsr("Stylish")))
                    ' CellTag applies to the cell chosen by Row and Col, so both are set before
                    ' each tag write.
                    .Row = Cnt + 1
                    .Col = 5
                    .CellTag = Val(Dsr("StylishId"))
                    .SetText(6, Cnt + 1, Trim(Dsr("Ref1")))
                    .SetText(7, Cnt + 1, Trim(Dsr("Ref2")))
                    .Row = Cnt + 1
                    .Col = 4
                    .CellTag = Trim(Dsr("StockReq"))
                    .SetText(8, Cnt + 1, Trim(Dsr("OrdQty")))
                    .SetText(9, Cnt + 1, Trim(Dsr("TotQty")))
                    .SetText(10, Cnt + 1, Trim(Dsr("AlQCPass")))
                    .SetText(11, Cnt + 1, Trim(Dsr("NowQc")))
                    ' Quantities are formatted with "#0.000", so 2.5 is shown as "2.500".
                    .SetText(12, Cnt + 1, Format(Val(Dsr("ExcessQty")), "#0.000"))
                    .SetText(13, Cnt + 1, Format(Val(Dsr("Damage")), "#0.000"))
                    .SetText(14, Cnt + 1, Format(Val(Dsr("Reject")), "#0.000"))
                    .SetText(15, Cnt + 1, Format(Val(Dsr("BalQty")), "#0.000"))
                    .SetText(16, Cnt + 1, Trim(Dsr("Unit")))
                    .SetText(17, Cnt + 1, Trim(Dsr("Purpose")))
                    .SetText(18, Cnt + 1, Val(Dsr("Spno")))
                    .SetText(19, Cnt + 1, Val(Dsr("TrimID")))
                    .SetText(20, Cnt + 1, Val(Dsr("POSLNO")))
                    .SetText(21, Cnt + 1, Format(Val(Dsr("ActQcQty")), "#0.000"))


                    .Row = Cnt + 1
                    .Col = 17

                    .CellTag = Val(Dsr("RecSLNO"))

                    .Row = Cnt + 1
                    .Col = 8
                    .CellTag = Val(Dsr("ACtQty"))
                    .Col = 14
                    .CellTag = Format(Val(Dsr("ActRejQty")), "#0.000")
                    .Col = 12
                    .CellTag = Format(Val(Dsr("ActExcessQty")), "#0.000")
                    .Col = 21
                    .CellTag = Val(Dsr("QcslNo"))
                Next

            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' F2 or Return in the PO box opens the PO search.
    ''' </summary>
    Private Sub txtPoNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPoNo.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return Then
            TrimPOHelp()
        End If
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        TrimPOHelp()
    End Sub


    ''' <summary>
    ''' Return or F2 in the receipt box opens the receipt search.
    ''' </summary>
    Private Sub txtGrNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGrNo.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            GrHelp()
        End If
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        GrHelp()
    End Sub

    Private Sub grdDetails_EditModeEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_EditModeEvent) Handles grdDetails.EditModeEvent

    End Sub
    ''' <summary>
    ''' Has no body. GridEdit calls it after each balance recalculation.
    ''' </summary>
    Private Function PostActualQty(ByVal lngActRow As Long)

    End Function


    ''' <summary>
    ''' Returns True only when every check passes. Each failure shows a message, moves focus to the
    ''' field, passes the field and text to ShowError and returns False at once, so only the first
    ''' problem is reported. Job orders skip the vendor and PO checks. The vendor is checked by its
    ''' Tag, but the PO by its Text.
    ''' </summary>
    Private Function Valid_ToSave() As Boolean
        Dim Found As Boolean, dblActQty, dblActRejqty, dblActExcessQty As Double, K As String
        Valid_ToSave = False
        If OptJobOrder.Checked = False Then
            If Len(Trim(txtVendor.Tag)) = 0 Then
                MsgBox("Please Select the Vendor", MsgBoxStyle.Critical, Me.Text)
                If txtVendor.Enabled Then txtVendor.Focus()
                K = "Please Select the Vendor"
                ShowError(txtVendor, K)
                Exit Function
            End If
            If Len(Trim(txtPoNo.Text)) = 0 Then
                MsgBox("Please Select the Purchase Order No.", MsgBoxStyle.Critical, Me.Text)
                If txtPoNo.Enabled Then txtPoNo.Focus()
                K = "Please Select the PONO"
                ShowError(txtPoNo, K)
                Exit Function
            End If
        End If
        If Len(Trim(txtGrNo.Text)) = 0 Then
            MsgBox("Please Select the Goods Receipt No.", MsgBoxStyle.Critical, Me.Text)
            If txtGrNo.Enabled Then txtGrNo.Focus()
            K = "Please Select the Goods Receipt No."

            ShowError(txtGrNo, K)
            Exit Function
        ElseIf Not IsDate(txtQcdt.Text) Then
            MsgBox("Please Enter the Qc Pass Date", MsgBoxStyle.Critical, Me.Text)
            If txtQcdt.Enabled Then txtQcdt.Focus()
            K = "Please Enter the Qc Pass Date"
            ShowError(txtQcdt, K)
            Exit Function
        ElseIf IsDate(txtQcdt.Text) = True Then
            If CDate(txtQcdt.Text) > Today Then
                MsgBox("Future Date Not Allowed", MsgBoxStyle.Critical, Me.Text)
                If txtQcdt.Enabled Then txtQcdt.Focus()
                K = "Future Date Not Allowed"
                ShowError(txtQcdt, K)
                Exit Function
            End If
        End If
        Dim Row As Integer, MaxRows As Integer, Grd As AxFPSpread.AxvaSpread
        Dim CQty, IQty, AProcessQty, AReplaceQty, AQty, NQty, IPQty, PendQty, IReplaceQty As Double, ItemRejQty As Double
        Dim ExsQty As Double
        With grdDetails
            ' Only ticked rows, where column 1 is non-zero, are checked, and at least one must be
            ' ticked.
            For Row = 1 To .MaxRows
                .Row = Row
                .Col = 1
                If Val(.Text) <> 0 Then

                    Found = True
                    .Col = 14
                    ItemRejQty = Val(.Text)
                    .Row = Row
                    .Col = 8
                    CQty = Val(.Text)
                    .Col = 10
                    IQty = Val(.Text)
                    .Col = 11
                    AProcessQty = Val(.Text)
                    .Col = 14
                    AReplaceQty = Val(.Text())
                    .Col = 13
                    IPQty = Val(.Text())
                    ' dblActQty and dblActRejqty are not assigned in this method and stay 0, so
                    ' this test reduces to both the QC quantity in column 11 and the reject in
                    ' column 14 being zero.
                    If Val(AProcessQty + dblActQty + dblActRejqty) = 0 And Val(ItemRejQty) = 0 Then
                        MsgBox("Please Enter the Quantity", MsgBoxStyle.Critical, Me.Text)
                        .SetActiveCell(11, Row)
                        .Focus()
                        Exit Function
                    End If

                    .Col = 16
                    If Len(.Text) = 0 Then
                        MsgBox("Please Select the Unit", MsgBoxStyle.Critical, Me.Text)
                        .SetActiveCell(16, Row)
                        .Focus()
                        Exit Function
                    End If
                    ' The total is compared with column 8, which LoadGrid fills from OrdQty. Both
                    ' ItemRejQty and AReplaceQty read column 14, so that value is counted twice.
                    ' For example, column 8 = 100, column 10 = 40, column 11 = 50, column 13 = 3
                    ' and column 14 = 2 gives 40 + 50 + 2 + 3 + 2 = 97, which is not above 100, so
                    ' the row passes.
                    IReplaceQty = Val(IQty) + Val(AProcessQty) + Val(dblActQty) + Val(dblActRejqty) + Val(AReplaceQty) + Val(IPQty)
                    If Val(CQty) < Val(IReplaceQty) Then
                        MsgBox("QcPass Quantity should be Less than Receive Qty", MsgBoxStyle.Critical, Me.Text)
                        .SetActiveCell(11, Row)
                        .Focus()
                        Exit Function
                    End If
                End If

            Next
            Grd = Nothing
            If Found = False Then
                MsgBox(" Minimum One Row To Save", MsgBoxStyle.Critical, Me.Text)
                Exit Function
            Else
                Valid_ToSave = True
            End If
        End With

    End Function
    ''' <summary>
    ''' Packs the QC into a DataSet named "tblTrimRec" with a header table "tblTrimQcHdr" (one row)
    ''' and a detail table "tblTrimQcDtl". The set is sent as XML to kTrimQcSave in one call.
    ''' Validation runs only for "New" and "Edit"; a delete sends the loaded rows without checks.
    ''' What follows depends on the reply in K, as described below.
    ''' </summary>
    Private Sub Save()
        Dim Cnt As Long, Ds As DataSet
        Dim Dt As DataTable, Dr As DataRow, Grd As AxFPSpread.AxvaSpread
        Dim K, ONO, sXml As String, QcSLNO As Integer
        If OpType = "New" Or OpType = "Edit" Then
            If Valid_ToSave() = False Then
                Exit Sub
            End If
        End If
        Ds = New DataSet("tblTrimRec")
        Dt = Nothing
        Cnt = 0
        Dim doc As New Xml.XmlDocument
        Dim objele As Xml.XmlElement
        Dim objele2 As Xml.XmlElement
        Dim ws As New WovenServ.WovenService
        Me.Cursor = Cursors.WaitCursor


        If OptRegular.Checked = True Then
            ONO = "R"
        ElseIf optCombined.Checked = True Then
            ONO = "C"
        ElseIf OptGrey.Checked = True Then
            ONO = "G"
        End If
        With Dt

            Dt = New DataTable("tblTrimQcHdr")

            With Dt
                .Columns.Add("QcSNo", Type.GetType("System.Int64"))
                .Columns.Add("Finyear", Type.GetType("System.Int64"))
                .Columns.Add("QcNo", Type.GetType("System.Int32"))
                .Columns.Add("RecNo", Type.GetType("System.Int32"))
                .Columns.Add("QcDt", Type.GetType("System.String"))
                .Columns.Add("Remarks", Type.GetType("System.String"))

                .Columns.Add("Optype", Type.GetType("System.String"))
            End With

            Dr = Dt.NewRow
            With Dr
                Dim SqDt As String

                ' QcSNo takes the shown QC serial and QcNo takes the key in Tag. Both are blank in
                ' "New" mode, so Val gives 0 for each.
                .Item("QcsNo") = Val(txtQcno.Text)
                .Item("FinyeaR") = Val(Finyear)
                .Item("QcNo") = Val(txtQcno.Tag)
                .Item("RecNO") = Val(txtGrNo.Tag)
                ' The date is sent as yyyymmdd with zero-padded month and day. Month 3 and day 5
                ' give the year followed by "03" and "05".
                SqDt = Year(txtQcdt.Text) & IIf(Month(txtQcdt.Text) < 10, "0" & CStr(Month(txtQcdt.Text)), Month(txtQcdt.Text)) & IIf(Day(txtQcdt.Text) < 10, "0" & CStr(Day(txtQcdt.Text)), Day(txtQcdt.Text))
                .Item("QcDt") = CStr(SqDt)
                .Item("Remarks") = Trim(txtRemarks.Text)
                .Item("OpType") = OpType
            End With
            Dt.Rows.Add(Dr)
            Ds.Tables.Add(Dt)
        End With
        ' The detail table's columns are the field names the service reads from the XML, so they
        ' must keep these names.
        Dt = New DataTable("tblTrimQcDtl")
        With Dt
            .Columns.Add("QcNo", Type.GetType("System.Int32"))
            .Columns.Add("SLNo", Type.GetType("System.Int32"))
            .Columns.Add("RecSLNO", Type.GetType("System.Int32"))
            .Columns.Add("QcQty", Type.GetType("System.Double"))
            .Columns.Add("QcQTyA", Type.GetType("System.Double"))
            .Columns.Add("QcQtyB", Type.GetType("System.Double"))
            .Columns.Add("ExcessQty", Type.GetType("System.Double"))
            .Columns.Add("Shortage", Type.GetType("System.Double"))
            .Columns.Add("Reject", Type.GetType("System.Double"))
            .Columns.Add("Unit", Type.GetType("System.String"))
            .Columns.Add("Reason", Type.GetType("System.String"))

            .Columns.Add("ActQty", Type.GetType("System.Double"))
            .Columns.Add("ActQcQTyA", Type.GetType("System.Double"))
            .Columns.Add("actQcQtyB", Type.GetType("System.Double"))
            .Columns.Add("ActRejQty", Type.GetType("System.Double"))
            .Columns.Add("ActExcessQty", Type.GetType("System.Double"))
            .Columns.Add("BinNo", Type.GetType("System.String"))
            .Columns.Add("RowType", Type.GetType("System.String"))
            .Columns.Add("OPType", Type.GetType("System.String"))
        End With
        ' Running line number: it is raised for every row with a non-zero TrimID, whether the row
        ' is ticked or not.
        QcSLNO = 0
        With grdDetails
            For Cnt = 1 To .MaxRows
                .Row = Cnt
                .Col = 1
                ' Only column 19 (TrimID) is read here: rows with a zero TrimID are skipped and
                ' never sent.
                .Col = 19
                If Val(.Text) = 0 Then Continue For
                Dr = Dt.NewRow()
                With grdDetails
                    Dr("QcNO") = Val(txtQcno.Tag)
                    QcSLNO = QcSLNO + 1
                    .Row = Cnt
                    ' In "New" mode, column 21's tag takes the running number, so with rows 1 and
                    ' 3 ticked and row 2 unticked the lines go out as SLNo 1 and 3. In other modes
                    ' the tag keeps the serial that LoadGrid stored.
                    .Col = 21
                    If OpType = "New" Then .CellTag = Val(QcSLNO)

                    Dr("SLNO") = Val(grdDetails.CellTag)
                    QcSLNO = Val(grdDetails.CellTag)
                    .Row = Cnt
                    ' RecSLNO comes from column 17's tag, and Reason comes from the same column's
                    ' text, which LoadGrid fills with Purpose.
                    .Col = 17
                    Dr("RecSLNO") = Val(.CellTag)
                    .Col = 11
                    Dr("QcQty") = Val(.Text)
                    Dr("QcQtyA") = 0
                    Dr("QcQtyB") = 0
                    .Col = 12
                    Dr("ExcessQty") = Val(.Text)
                    .Col = 13
                    Dr("Shortage") = Val(.Text)
                    .Col = 17
                    Dr("Reason") = Trim(.Text)
                    .Col = 14
                    Dr("Reject") = Val(.Text)
                    .Col = 16
                    Dr("Unit") = Trim(.Text)
                    ' ActQty is the text of column 21, the actual QC quantity that LoadGrid loaded
                    ' or that the auto QC uncheck reset to 0.
                    .Col = 21
                    Dr("actQty") = Val(.Text)
                    Dr("ActQcQtyA") = 0
                    Dr("ActQcQtyB") = 0
                    ' ActRejQty and ActExcessQty come from the tags of columns 14 and 12, not from
                    ' their shown text.
                    .Col = 14
                    Dr("ActRejQty") = Val(.CellTag)
                    .Col = 12
                    Dr("ActExcessQty") = Val(.CellTag)

                    Dr("BinNo") = 0
                    Dr("OpType") = Trim(OpType)
                    ' RowType is derived from mode and tick. In "New" mode, ticked rows get 0 and
                    ' unticked rows are left out. In "Edit" mode, ticked rows get "1", unticked
                    ' rows get "3", and a column 1 text of "Close" gets "4". In "Delete" mode,
                    ' every row gets "3".
                    If OpType = "New" Then
                        .Col = 1
                        If Val(.Text) = 1 Then
                            Dr("RowType") = 0
                            Dt.Rows.Add(Dr)

                        End If
                    ElseIf OpType = "Edit" Then
                        .Col = 1
                        If Val(.Text) = 1 Then
                            Dr("RowType") = "1"
                            Dt.Rows.Add(Dr)
                        ElseIf Trim(.Text) <> "Close" Then
                            Dr("RowType") = "3"
                            Dt.Rows.Add(Dr)
                        ElseIf Trim(.Text) = "Close" Then
                            Dr("RowType") = "4"
                            Dt.Rows.Add(Dr)
                        End If
                    ElseIf OpType = "Delete" Then
                        Dr("RowType") = "3"
                        Dt.Rows.Add(Dr)
                    End If
                    Grd = Nothing
                End With
            Next
        End With
        Ds.Tables.Add(Dt)
        ws = New WovenServ.WovenService
        Try
            ' A service exception resets the cursor, shows the message and returns, leaving the
            ' form and its input as they were.
            K = ws.kTrimQcSave(GetXMLDoc(Ds), 0)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ws.Dispose()
        Me.Cursor = Cursors.Default
        ' The service returns a QC key on success and message text on failure. A key is stored in
        ' the tag, so UpdateBin and DispPO read it from there.
        If Not Val(K) = 0 Then txtQcno.Tag = K
        ' The bin update runs only when the save returned a key.
        If Not OpType = "Delete" And Not Val(K) = 0 Then
            If OptRegular.Checked = True Or optCombined.Checked = True Then
                UpdateBin()
            End If
        End If
        ' After a save that returns a key, DispPO shows the QC serial, a message confirms, and the
        ' print routine for the current option runs; each routine asks before printing. Init runs
        ' once that routine returns.
        If Not Val(K) = 0 Then
            Me.Cursor = Cursors.Default
            If Not OpType = "Delete" Then

                DispPO()
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                If OptGeneral.Checked = True Then
                    PrintTrimGenQc()
                ElseIf OptJobOrder.Checked Then
                    PrintTrimJOQC()
                Else
                    PrintTrimQc()
                End If

                Init()
            Else
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                Init()
            End If
        Else
            ' A non-numeric reply is shown as an error. An empty reply shows nothing, and the form
            ' stays as it is in both cases.
            If Len(Trim(K)) <> 0 Then
                MsgBox(K, MsgBoxStyle.Critical, Me.Text)
            Else

            End If

        End If

    End Sub

    ''' <summary>
    ''' Reads the QC serial (QcsNo) for the key in txtQcno.Tag and shows it in the QC number box.
    ''' When no row comes back, Rows(0) throws and the empty Catch leaves the box unchanged.
    ''' </summary>
    Private Sub DispPO()
        Dim ws As New WovenServ.WovenService
        Dim DsPur As DataSet, strsql As String, sXml As String
        DsPur = New DataSet
        Try
            strsql = "Select qcsNo from tblTrimQchdr where qcNo=" & Val(txtQcno.Tag)
            sXml = ws.ExecuteQuery(Trim(strsql)).OuterXml
            DsPur = GetDataSet(sXml, "")
            If DsPur.Tables.Count > 0 Then
                txtQcno.Text = Trim(DsPur.Tables(0).Rows(0).Item("Qcsno"))
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' For each line of the saved QC, joined through receipt and PO lines to its trim spec, checks
    ''' whether the QC's bin number is already in the spec's comma-separated bin list, and appends
    ''' it with a trailing comma when it is not. Save calls it only for Regular or Combined orders,
    ''' after a save that returns a key.
    ''' </summary>
    Private Sub UpdateBin()
        Dim StrSql As String, Sp() As String, Dr As DataRow, i As Integer, FBin As Boolean, ws As New WovenServ.WovenService, DsBin As DataSet, sXml, sXml2 As String
        ' The spec bin list can be NULL in the database; isNull turns that into "", and Len then
        ' skips the search.
        StrSql = " Select S.SpNo,isNull(S.BinNo,'') as SpecBinNo,Isnull(Q.BinNo,'') as QcBinNo " & _
        " from tblTrimQcDtl Q,tblTrimRecDtl R,tblTrimRecHdr RH,tblTrimQchdr QH,tblTrimPurdtl P,tblTrimspec S  " & _
        " Where Q.REcSLNo = r.RecSlNo And Qh.RecNo = R.RecNo And QH.Qcno =" & Val(txtQcno.Tag) & _
    " And Qh.QcNo=Q.QcNo And Rh.RecNo=R.RecNo And RH.PONo=P.PONO And R.POSLNO=P.PoSLNO " & _
    " And S.SPNo=P.SpNo and S.TrimID=P.TrimID"

        sXml = ws.ExecuteQuery(Trim(StrSql)).OuterXml
        DsBin = GetDataSet(sXml, "")
        For i = 0 To DsBin.Tables(0).Rows.Count - 1
            Dr = DsBin.Tables(0).Rows(i)
            FBin = False
            If Not Len(Dr("SpecBinNo")) = 0 Then
                ' For the spec list "A1,B2,", Split gives "A1", "B2" and "". A QC bin of "B2" is
                ' found, so nothing changes; "C3" is not found, so the list becomes "A1,B2,C3,".
                Sp = Split(Dr("SpecBinNo"), ",")
                For j As Integer = LBound(Sp) To UBound(Sp)
                    If Sp(j) = Trim(Dr("QcBinNo")) Then
                        FBin = True
                        Exit For
                    End If
                Next
            End If
            If FBin = False Then

                ' Apostrophes in the bin value are doubled so the value stays inside the SQL
                ' string literal.
                StrSql = "Update tblTrimspec set BinNo=IsNull(BinNo,'') + '" & Replace(Trim(Dr("QcBinNo")), "'", "''") & "' + ',' Where SPNo=" & Val(Dr("SPNo"))
                sXml2 = ws.ExecuteQuery(Trim(StrSql)).OuterXml

            End If
        Next
    End Sub

    ''' <summary>
    ''' Opens the QC search and loads the chosen QC with its lines. It runs in every mode except
    ''' "New", including the idle state after Init. The SQL condition follows the same vendor,
    ''' company, PO, receipt and order-kind rules as GrHelp. An Order code is also passed: 1 for the
    ''' PO-based options, 0 for General and 2 for Job Order.
    ''' </summary>
    Private Sub TrimQcHelp()
        Dim Str As String, strTemp As String
        Dim polType As clsGblSearch.TrimQcType, Obj As clsGblSearch, Order As Long
        If Not OpType = "New" Then

            If OptJobOrder.Checked = False Then

            End If
            If OptJobOrder.Checked = False Then
                If Val(txtVendor.Tag) <> 0 Then Str = Str & " And G.AccId = " & Val(txtVendor.Tag)
            End If
            If OptJobOrder.Checked = False Then
                ' The company condition uses alias P for PO-based orders and alias O for job
                ' orders.
                If Val(lblCompany.Tag) <> 0 Then Str = Str & " And P.companyID=" & Val(lblCompany.Tag)
            Else
                If Val(lblCompany.Tag) <> 0 Then Str = Str & " And O.CompanyID=" & Val(lblCompany.Tag)
            End If
            If OptJobOrder.Checked = False Then
                If Val(txtPoNo.Tag) <> 0 Then Str = Str & " And P.PONO = " & Val(txtPoNo.Tag)
            End If
            ' The test reads the shown receipt serial in Text, but the condition uses the receipt
            ' key in Tag.
            If Val(txtGrNo.Text) <> 0 Then Str = Str & " And R.RecNo = " & Val(txtGrNo.Tag)
            If OptRegular.Checked = True Then


                Str = Str & " And PoType='R' and ProcPoNo=0"
                Order = 1
            ElseIf optCombined.Checked = True Then
                Str = Str & " And PoType='C' And ProcPoNo=0"
                Order = 1
            ElseIf OptGrey.Checked = True Then
                Str = Str & " and PoType='P'"
                Order = 1
            ElseIf OptGeneral.Checked = True Then
                Str = Str & " And POtype='G'"
                Order = 0
            ElseIf OptProcess.Checked = True Then
                Str = Str & " And ProcPoNo<>0"
                Order = 1
            ElseIf OptJobOrder.Checked = True Then
                Str = Str & " And RecType in ('J','B')"
                Order = "2"
            End If
            If OptJobOrder.Checked = False Then
                Str = Str & " And RecType='R'"
            End If
            Obj = New clsGblSearch
            polType = New clsGblSearch.TrimQcType
            polType = Obj.TrimQcHelp(Trim(txtQcno.Text), Str, CStr(Order))

            ' A pick fills every header box from the QC record. The company key comes from Tounit.
            ' The grid is then reloaded through RetrieveEdit, and the toolbar switches to its
            ' edit-or-delete state.
            If polType.Ret = True Then

                If OptJobOrder.Checked = False Then
                    txtVendor.Text = Trim(polType.Vendor)
                    txtVendor.Tag = Val(polType.VendorId)
                    txtPoNo.Text = Trim(polType.PurNo)
                    txtPoNo.Tag = Val(polType.PONO)
                End If
                txtGrNo.Text = Val(polType.RecsNo)
                txtGrNo.Tag = Val(polType.RecNo)

                txtQcno.Text = Val(polType.QcSNo)
                txtQcno.Tag = Val(polType.QcNo)
                txtQcdt.Text = Trim(polType.QcDt)
                txtDcdt.Text = Trim(polType.DcDt)
                txtRecDt.Text = Trim(polType.RecDt)
                txtRemarks.Text = Trim(polType.Remarks)
                lblCompany.Text = Trim(polType.Company)
                lblCompany.Tag = Val(polType.Tounit)
                If Trim(polType.PoType) <> "R" Then

                ElseIf Trim(polType.PoType) = "C" Then

                End If
                Obj = Nothing
                polType = Nothing
                If Not OpType = "New" Then
                    RetrieveEdit(CLng(Val(txtQcno.Tag)))
                    ToolbarWhenEditOrDelete(tbrGeneral)
                End If
            Else
                Exit Sub
            End If
        End If

    End Sub
    ''' <summary>
    ''' Loads the lines of a saved QC into the grid through TrimQcEdit, using the same
    ''' option-to-PoType mapping as RetrieveNew.
    ''' </summary>
    Private Sub RetrieveEdit(ByVal lngQcno As Long)
        Dim ws As New WovenServ.WovenService
        Dim PoType As String
        Dim Ds As New DataSet
        Dim sXml As String
        If OptRegular.Checked = True Or OptJobOrder.Checked = True Then
            PoType = "R"
        ElseIf optCombined.Checked = True Then
            PoType = "C"
        ElseIf OptGrey.Checked = True Then
            PoType = "P"
        ElseIf OptGeneral.Checked = True Then
            PoType = "G"
        ElseIf OptProcess.Checked = True Then
            PoType = "C"
        End If
        sXml = ws.TrimQcEdit(lngQcno, PoType).OuterXml
        Ds = GetDataSet(sXml, "")
        LoadGrid(Ds)
    End Sub

    ''' <summary>
    ''' Return or F2 in the QC number box opens the QC search.
    ''' </summary>
    Private Sub txtQcno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQcno.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            TrimQcHelp()
        End If
    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
        TrimQcHelp()
    End Sub
    ''' <summary>
    ''' Highlights the box while it has focus, and LostFocus restores white (RGB 255, 255, 255).
    ''' </summary>
    Private Sub txtVendor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.GotFocus
        txtVendor.BackColor = ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    ''' <summary>
    ''' Calls DisposeError before restoring the white background, so leaving the box also ends the
    ''' display that Valid_ToSave started with ShowError.
    ''' </summary>
    Private Sub txtVendor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.LostFocus
        DisposeError()
        txtVendor.BackColor = ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    ''' <summary>
    ''' Emptying the text also clears the Tag. Otherwise a stale vendor id would still filter the
    ''' searches and pass the vendor check in Valid_ToSave, which tests the Tag.
    ''' </summary>
    Private Sub txtVendor_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyUp
        If Len(txtVendor.Text) = 0 Then txtVendor.Tag = ""

    End Sub

    ''' <summary>
    ''' Runs on every activation, not only on first load. It reloads the financial year for the
    ''' current company, hides columns 18 to 20 by setting their width to 0, and moves focus to the
    ''' vendor box.
    ''' </summary>
    Private Sub frmTrimQcPass_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Finyear = gblParameterValue("FinYear", gblCompDet.CompanyId)

        With grdDetails
            .ColWidth(18) = 0
            .ColWidth(19) = 0
            .ColWidth(20) = 0

            If OptGeneral.Checked = True Or OptGrey.Checked = True Then
            End If
            If gblParameterValue("TSecStock", gblCompDet.CompanyId) = "Y" Then
            Else
            End If
        End With
        txtVendor.Focus()
    End Sub

    Private Sub txtPoNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPoNo.GotFocus
        txtPoNo.BackColor = ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtPoNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPoNo.LostFocus
        DisposeError()
        txtPoNo.BackColor = ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub txtGrNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGrNo.GotFocus
        txtGrNo.BackColor = ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtGrNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGrNo.LostFocus
        DisposeError()
        txtGrNo.BackColor = ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    ''' <summary>
    ''' The QC number box is highlighted only outside "New" mode, where it serves as a search field.
    ''' </summary>
    Private Sub txtQcno_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQcno.GotFocus
        If Not OpType = "New" Then
            txtQcno.BackColor = ColorTranslator.FromOle(RGB(247, 254, 214))
        End If
    End Sub

    Private Sub txtQcno_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQcno.LostFocus
        DisposeError()
        txtQcno.BackColor = ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    ''' <summary>
    ''' Prints the QC the same way as PrintTrimGenQc, with four differences. Data comes from
    ''' TrimQcPrint. The company phone comes from table 1, and IPONO and the QC reference share
    ''' lines with other fields. Column 0 is headed "Style/ArtNo", and totals cover columns 5 to 7.
    ''' Signature gets CInt(76 / 3) = 25 characters.
    ''' </summary>
    Private Sub PrintTrimQc()
        Dim reset As Boolean = True
        Dim NoofCopies As Integer
        Do While reset
            Try

                If MsgBox("Do U Want to Print ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Me.Cursor = Cursors.WaitCursor
                Dim ws As New WovenServ.WovenService
                Dim sXml As String
                Dim ds As New DataSet
                Dim ptrDos As DosPrint

                sXml = ws.TrimQcPrint(CInt(Val(txtQcno.Tag))).OuterXml
                ds = GetDataSet(sXml, "")

                ptrDos = New DosPrint
                ptrDos.LeftMargin = 1
                ptrDos.TopMargin = 1
                ptrDos.BottomMargin = 1
                ptrDos.PageHeight = 72
                ptrDos.AllowPageNo = True
                ptrDos.PageWidth = 76
                ptrDos.PrintHeader("Trim QcPass Delivery Challan", ptrDos.PageWidth, DosPrint.Align.Centre, " ")
                ptrDos.NewLine(1)
                ptrDos.TableColumnCount = 2
                ptrDos.AllColumnWidth = 36
                ptrDos.AllColumnWrap = True
                ptrDos.AllColumnAlignment = DosPrint.Align.Left
                ptrDos.Tab(ptrDos.LeftMargin)
                ptrDos.PrintTableTopBorder()
                ptrDos.NewLine(1)
                ptrDos.Tab(ptrDos.LeftMargin)
                With ds.Tables(0).Rows(0)
                    ptrDos.PrintItem(New String() {Trim(ds.Tables(0).Rows(0)("Company")), Trim(.Item("Vendor"))}, -1)
                    ptrDos.NewLine(1)
                    ptrDos.Tab(ptrDos.LeftMargin)
                    ptrDos.PrintItem(New String() {Trim(ds.Tables(0).Rows(0)("CAddr1")) & "," & Trim(ds.Tables(0).Rows(0)("CAddr2")), Trim(.Item("VAddr1")) & "," & Trim(.Item("VAddr2"))}, -1)
                    ptrDos.NewLine(1)
                    ptrDos.Tab(ptrDos.LeftMargin)
                    ptrDos.PrintItem(New String() {Trim(ds.Tables(0).Rows(0)("CArea")), Trim(.Item("VArea"))}, -1)
                    ptrDos.NewLine(1)
                    ptrDos.Tab(ptrDos.LeftMargin)
                    ptrDos.PrintItem(New String() {Trim(ds.Tables(0).Rows(0)("CCity")) + " : " + Trim(ds.Tables(0).Rows(0)("CPin")), Trim(.Item("VCity")) + " : " + Trim(.Item("VPin"))}, -1)
                    ptrDos.NewLine(1)
                    ptrDos.Tab(ptrDos.LeftMargin)
                    ptrDos.PrintItem(New String() {Trim(ds.Tables(0).Rows(0)("CState")), Trim(.Item("VState"))}, -1)
                    ptrDos.NewLine(1)
                    ptrDos.Tab(ptrDos.LeftMargin)
                    ptrDos.PrintItem(New String() {"Ph. No. : " + Trim(ds.Tables(1).Rows(0)("CTel")), "Ph. No.: " + Trim(.Item("VTel"))}, -1)
                    ptrDos.NewLine(1)
                    ptrDos.Tab(ptrDos.LeftMargin)

                    ptrDos.PrintItem(New String() {"Goods Recieved in : " + Trim(ds.Tables(1).Rows(0)("Company")), " "}, -1)
                    ptrDos.NewLine(1)
                    ptrDos.Tab(ptrDos.LeftMargin)

                    ptrDos.PrintItem(New String() {Trim(ds.Tables(1).Rows(0)("CAddr1")) & "," & Trim(ds.Tables(1).Rows(0)("CArea")), " "}, -1)
                    ptrDos.NewLine(1)
                    ptrDos.Tab(ptrDos.LeftMargin)
                    ptrDos.CloseTable()
                    ptrDos.NewLine(1)
                    ptrDos.Tab(ptrDos.LeftMargin)
                    ptrDos.PrintItem(New String() {"Supp Dc.No./DC.Date : " + Trim(.Item("DCNO")) + "/" & CDate(.Item("DcDt")), "GRN No./Date : " + Trim(.Item("RecNO")) + "/" & CDate(.Item("RecDt"))}, -1)
                    ptrDos.NewLine(1)
                    ptrDos.Tab(ptrDos.LeftMargin)
                    ptrDos.PrintItem(New String() {"PO. NO./Date : " + Trim(.Item("PurNO")) + "/" & CDate(.Item("PoDt")), "IPONO : " + Trim(.Item("IPONO"))}, -1)
                    ptrDos.NewLine(1)
                    ptrDos.Tab(ptrDos.LeftMargin)
                    ptrDos.PrintItem(New String() {"Remarks : " & Trim(.Item("Remarks")), "Qc. NO./Date : " + Trim(.Item("QcNO")) + "/" & CDate(.Item("QcDt"))}, -1)
                    ptrDos.NewLine(1)
                    ptrDos.Tab(ptrDos.LeftMargin)
                End With
                ptrDos.Table = ds.Tables(2)
                ptrDos.ColumnAlignment(5) = DosPrint.Align.Right
                ptrDos.ColumnAlignment(6) = DosPrint.Align.Right
                ptrDos.ColumnAlignment(7) = DosPrint.Align.Right
                ptrDos.ColumnHeader(0) = "Style/ArtNo"
                ptrDos.ColumnWidth(0) = 12
                ptrDos.ColumnWidth(1) = 12
                ptrDos.ColumnWidth(2) = 7
                ptrDos.ColumnWidth(3) = 12
                ptrDos.ColumnWidth(4) = 8
                ptrDos.ColumnWidth(5) = 8
                ptrDos.ColumnWidth(6) = 8
                ptrDos.ColumnWidth(7) = 8
                ptrDos.ColumnWidth(8) = 8
                ptrDos.ColumnDecimalDigits(5) = 3
                ptrDos.ColumnDecimalDigits(6) = 3
                ptrDos.ColumnDecimalDigits(7) = 3
                ptrDos.PrintTable(Nothing, -1)
                ptrDos.SummaryFields = New Integer() {5, 6, 7}
                ptrDos.InsertSummary(DosPrint.Align.Right, True, "", 0, False)
                ptrDos.NewLine(1)
                ptrDos.Tab(ptrDos.LeftMargin)
                ptrDos.PrintString("Goods Received By : " & Trim(gblUserDet.strUserName), ptrDos.PageWidth, DosPrint.Align.Left, " ")
                ptrDos.NewLine(1)
                ptrDos.Tab(ptrDos.LeftMargin)
                ptrDos.NewLine(1)
                ptrDos.Tab(ptrDos.LeftMargin)
                ptrDos.PrintString("Receive Material By", 0, DosPrint.Align.Left, " ")
                ptrDos.PrintString("For " + Trim(ds.Tables(1).Rows(0)("Company")), CInt(ptrDos.PageWidth * 3 / 4), DosPrint.Align.Right, " ")
                ptrDos.NewLine(1)
                ptrDos.Tab(ptrDos.LeftMargin)
                ptrDos.NewLine(1)
                ptrDos.Tab(ptrDos.LeftMargin)
                ptrDos.PrintString("Signature ", CInt(ptrDos.PageWidth / 3), DosPrint.Align.Left, " ")
                ptrDos.PrintString("Authorised Signatory", CInt(ptrDos.PageWidth * 2 / 3), DosPrint.Align.Right, " ")
                If ChkFixed.Checked = False Then
                    ptrDos.EndPage()
                End If
                ptrDos.DisplayReport(NoofCopies)

                reset = ptrDos.Reopen
                Me.Cursor = Cursors.Default

            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        Loop

    End Sub

    ''' <summary>
    ''' Moves each row's whole balance into or out of the QC quantity. The row walk starts at row 1
    ''' and stops at the first row whose column 5 text is blank, so rows after such a row are left
    ''' unchanged.
    ''' </summary>
    Private Sub chkAutoQc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoQc.CheckedChanged
        Dim LRow, QcQty, Rejqty, shortageQty, ActualQcQty As Double, ActRow As Long
        ' Unchecked: each row's QC quantity goes back into the balance, the actual QC quantity in
        ' column 21 is zeroed and the row is unticked. QC 40 with balance 0 becomes balance
        ' "40.000" and QC 0.
        If chkAutoQc.Checked = False Then
            With grdDetails
                .Col = 5
                .Row = 1
                Do Until Trim(.Text) = ""
                    .Col = 11
                    LRow = Val(.Text)
                    .Text = CStr(0)
                    .Col = 21
                    .Text = CStr(0)
                    .Col = 15
                    .Text = Format(Val(.Text) + Val(LRow), "#0.000")
                    blnLostfocus = True


                    .Col = 1
                    .Value = CStr(0)
                    blnLostfocus = False
                    .Row = .Row + 1
                    .Col = 5
                Loop
                chkAutoReject.Enabled = True

            End With
        Else
            ' Checked: each row's balance is added to the QC quantity and the row is ticked.
            ' Balance 30 with QC 10 becomes QC "40.000" and balance 0.
            With grdDetails
                .Col = 5
                .Row = 1
                Do Until Trim(.Text) = ""
                    .Col = 15
                    LRow = Val(.Text)
                    .Text = CStr(0)
                    .Col = 11
                    .Text = Format(Val(LRow) + Val(.Text), "#0.000")
                    .Col = 4
                    blnLostfocus = True

                    .Col = 1
                    .Value = CStr(1)
                    blnLostfocus = False
                    .Row = .Row + 1
                    .Col = 5
                Loop
                ' Auto reject is locked while this box is checked. Checking auto reject disables
                ' this box, so the two cannot both be on when the user clicks.
                chkAutoReject.Enabled = False
                chkAutoReject.Checked = False


            End With
        End If

    End Sub

    ''' <summary>
    ''' Moves each row's whole balance into or out of the reject column, walking rows the same way
    ''' as chkAutoQc_CheckedChanged.
    ''' </summary>
    Private Sub chkAutoReject_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoReject.CheckedChanged
        Dim LRow As Double, QcQty, Rejqty, shortageQty, ActualQcQty As Double, ActRow As Long
        ' Unchecked: each row's reject goes back into the balance, and both the reject text and
        ' its tag are zeroed, since Save sends the tag as ActRejQty; the row is unticked. Reject
        ' 15 with balance 0 becomes balance "15.000".
        If chkAutoReject.Checked = False Then
            With grdDetails
                .Col = 5
                .Row = 1
                Do Until Trim(.Text) = ""
                    .Col = 14
                    LRow = Val(.Text)
                    .Text = CStr(0)
                    .CellTag = CStr(0)
                    .Col = 15
                    .Text = Format(Val(.Text) + Val(LRow), "#0.000")
                    blnLostfocus = True
                    .Col = 1
                    .Value = CStr(0)
                    blnLostfocus = False
                    .Row = .Row + 1
                    .Col = 5
                Loop
                chkAutoQc.Enabled = True
            End With


        Else
            ' Checked: each row's balance is added to the reject and the row is ticked. Balance 12
            ' with reject 3 becomes reject "15.000" and balance 0. Auto QC is then disabled and
            ' unchecked.
            With grdDetails

                .Col = 5
                .Row = 1
                Do Until Trim(.Text) = ""
                    .Col = 15
                    LRow = Val(.Text)
                    .Text = CStr(0)
                    .Col = 14
                    .Text = Format(Val(LRow) + Val(.Text), "#0.000")
                    .Col = 4
                    blnLostfocus = True
                    .Col = 1
                    .Value = CStr(1)
                    blnLostfocus = False
                    .Row = .Row + 1
                    .Col = 5
                Loop
                chkAutoQc.Enabled = False
                chkAutoQc.Checked = False
            End With
        End If

    End Sub


    ''' <summary>
    ''' Works only while the grid is empty. With a company set, the click clears the tag and shows
    ''' "For All Companies", so Val(Tag) is 0 and the searches drop their company condition. With no
    ''' company set, the click opens the company search.
    ''' </summary>
    Private Sub lblCompany_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblCompany.LinkClicked
        If grdDetails.MaxRows > 0 Then Exit Sub
        If Not Val(lblCompany.Tag) = 0 Then
            lblCompany.Text = ""
            lblCompany.Tag = ""
            lblCompany.Text = "For All Companies"
        Else
            CompanyHelp()
        End If
    End Sub
    ''' <summary>
    ''' Opens the company search. The name goes to the label text and the id to its Tag, but only
    ''' when the search reports a pick.
    ''' </summary>
    Private Sub CompanyHelp()
        Dim Company As clsGblSearch.CompanyType
        Dim Obj As New clsGblSearch
        Company = New clsGblSearch.CompanyType
        Company = Obj.CompanyHelp("")
        If Company.Ret = True Then
            lblCompany.Text = Trim(Company.Company)
            lblCompany.Tag = Val(Company.CompanyId)
        End If
    End Sub

    Private Sub grdDetails_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdDetails.KeyDownEvent

    End Sub

#Region "Grid Events"
    ''' <summary>
    ''' Recalculates the active row's balance when the active column is 11, 13 or 14. Balance =
    ''' column 8 less (column 14 + column 11 + column 10 + column 13). With 100, 2, 50, 40 and 3,
    ''' the balance is 100 - 95 = "5.000".
    ''' </summary>
    Private Sub GridEdit()
        grdDetails.Row = grdDetails.ActiveRow
        Select Case grdDetails.ActiveCol
            Case 11, 13, 14
                Dim lngQcqty, IReplacement, IPQty, AReplacement, lngAQCPass, lngBalQty, ItemRejQty As Double, strValue As Object
                grdDetails.Col = 11
                lngQcqty = Val(grdDetails.Text)
                grdDetails.Col = 14
                ItemRejQty = Val(grdDetails.Text)
                grdDetails.Col = 13
                strValue = Val(grdDetails.Text)
                grdDetails.Col = 8
                lngBalQty = Val(grdDetails.Text)
                grdDetails.Col = 10
                lngAQCPass = Val(grdDetails.Text)
                grdDetails.Col = 15
                grdDetails.Text = Format(Val(lngBalQty - (ItemRejQty + lngQcqty + lngAQCPass + strValue)), "#0.000")
                PostActualQty(grdDetails.ActiveRow)


        End Select
    End Sub

    ''' <summary>
    ''' After each key in the grid, recalculates the balance and then forwards the key code to the
    ''' form's KeyDown, so the function keys also work from inside the grid.
    ''' </summary>
    Private Sub grdDetails_KeyUpEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_KeyUpEvent) Handles grdDetails.KeyUpEvent

        GridEdit()

        Dim key As New KeyEventArgs(CType(e.keyCode, Keys))

        frmTrimQcPass_KeyDown(sender, key)
    End Sub
#End Region

    ''' <summary>
    ''' Opens the unit search. The unit name goes to txtUnit.Text, the type to lblUnit.Tag and the
    ''' type id to txtUnit.Tag, but only when the search reports a pick.
    ''' </summary>
    Private Sub PurUnitHelp()
        Dim obj As clsGblSearch, PurUnit As clsGblSearch.FabPurUnitType
        PurUnit = New clsGblSearch.FabPurUnitType
        obj = New clsGblSearch
        PurUnit = obj.FabPurUnit(Trim(txtUnit.Text))
        If PurUnit.Ret = True Then
            txtUnit.Text = Trim(PurUnit.UnitName)
            lblUnit.Tag = Trim(PurUnit.Type)
            txtUnit.Tag = Val(PurUnit.TypeId)
        End If
    End Sub
    Private Sub txtUnit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUnit.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then PurUnitHelp()
    End Sub

    Private Sub lblUnit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUnit.Click
        PurUnitHelp()
    End Sub

    ''' <summary>
    ''' Emptying the unit text clears both tags, which matches the values ClearText loads from the
    ''' global unit details.
    ''' </summary>
    Private Sub txtUnit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUnit.KeyUp
        If Len(txtUnit.Text) = 0 Then txtUnit.Tag = "" : lblUnit.Tag = ""
    End Sub

    ''' <summary>
    ''' Stores the fixed-print check box under the same registry key that Load reads.
    ''' </summary>
    Private Sub frmTrimQcPass_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        SaveSetting(Application.ProductName, "FixedPrint", "TrimQc", ChkFixed.Checked)

    End Sub
End Class
