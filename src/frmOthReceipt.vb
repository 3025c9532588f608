' Records goods received against 'O'-type purchase orders. The user picks a unit, vendor and
' purchase order, or an existing receipt; the grid is filled from the web service; quantities are
' entered and checked; and the header and ticked grid rows go to the save call as one XML dataset.
' The OpType field steers the flow: Init empties it, the toolbar sets it to New, Edit or Delete,
' and the lookups, LoadGrid, Valid_ToSave and Save each branch on it. txtGrNo.Tag carries the
' internal receipt number from a lookup or a save into edit loading, printing and DispPO. Deleting
' first writes a reason row to a deletion history procedure and only then calls Save. After a
' successful save the form prints, and after a save or delete it resets itself through Init.
Option Strict Off
Option Explicit On
Imports System.Xml
Public Class frmOthReceipt
    ''' <summary>
    ''' Current mode. Init empties it, then the toolbar sets "New", "Edit" or "Delete". The lookups,
    ''' LoadGrid, Valid_ToSave and Save all branch on it.
    ''' </summary>
    Dim OpType As String
    Dim blnlostfocus As Boolean
    ''' <summary>
    ''' Financial year parameter for the current company. It is reread on every Activated and
    ''' written into the save header.
    ''' </summary>
    Dim Finyear As Long
    ''' <summary>
    ''' Deletion reason typed in the Delete branch. LoadHeadervalues copies it into the history row.
    ''' </summary>
    Dim StrReason As String
    ''' <summary>
    ''' Over-receipt allowance in percent, loaded by Init. Valid_ToSave lets a row receive up to the
    ''' order quantity plus this share of it.
    ''' </summary>
    Dim TrimRecAllow As Double
    ''' <summary>
    ''' Grid column numbers. Elsewhere the literal numbers 2 and 4 to 7 stand for COLTYPE and
    ''' COLORDQTY to COLBALQTY. COLTRIMID and COLPOSLNO are set to zero width on Activated, but they
    ''' still carry the keys that Save sends.
    ''' </summary>
    Private Const COLSEL As Integer = 1
    Private Const COLTYPE As Integer = 2
    Private Const COLDESC As Integer = 3
    Private Const COLORDQTY As Integer = 4
    Private Const COLALREC As Integer = 5
    Private Const COLRECNOW As Integer = 6
    Private Const COLBALQTY As Integer = 7
    Private Const COLUNIT As Integer = 8
    Private Const COLTRIMID As Integer = 9
    Private Const COLPOSLNO As Integer = 10
    ''' <summary>
    ''' One print-settings dialog is shared by Print, PrintFabReciept and DisplayReport; the latter
    ''' two hand their finished output to its Process method.
    ''' </summary>
    Private PS As New frmPrintSetting

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Loading runs Init, so the form opens with empty fields, the unit and company defaults, and
    ''' only the three lookup boxes enabled.
    ''' </summary>
    Private Sub frmOthReceipt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    ''' <summary>
    ''' Builds the text-mode receipt slip for the receipt in txtGrNo.Tag: a two-column block of
    ''' company and vendor address lines, the DC, GRN and PO references, the item table from the
    ''' second result table, then the signature lines. The finished slip is handed to PS.
    ''' </summary>
    Private Sub PrintFabReciept()
        Dim PC As New DosPrint
        Dim W As New WovenServ.WovenService
        Dim stroutput As String
        Dim ds As New DataSet
        Dim Add(0) As String
        Dim VenAdd(0) As String
        Dim I, J, K As Integer
        Dim Str1, Str2 As String
        Dim dtrow As DataRow

        ' The first result table holds the single header row with company, vendor and reference
        ' fields; the second holds the item lines that print as a table.
        stroutput = W.SH_OtherRecieptPrint(Val(txtGrNo.Tag)).OuterXml
        ds = modCommon.GetDataSet(stroutput, "")

        ' Fewer than two tables means the receipt number found nothing, so no slip is started.
        If ds.Tables.Count < 2 Then
            Me.Cursor = Cursors.Default
            MsgBox("Records not found", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If

        PC = New DosPrint
        PC.LeftMargin = 1
        PC.TopMargin = 1
        PC.BottomMargin = 1
        PC.PageHeight = 72
        PC.AllowPageNo = True
        PC.PageWidth = 79

        PC.PrintHeader("Goods Receipt Statement", PC.PageWidth, DosPrint.Align.Centre, " ")
        PC.NewLine()
        PC.TableColumnCount = 2
        PC.AllColumnWidth = 38
        PC.AllColumnWrap = True
        PC.AllColumnAlignment = DosPrint.Align.Left
        PC.Tab(PC.LeftMargin)
        PC.PrintTableTopBorder()
        PC.NewLine()
        PC.Tab(PC.LeftMargin)

        dtrow = ds.Tables(0).Rows(0)

        ' Each non-empty company field is written into the spare last slot, then the array grows
        ' by one so a fresh spare slot is always at the end. Empty fields leave no blank line.
        If Trim(dtrow.Item("Company")).Length > 0 Then
            Add(UBound(Add)) = Trim(dtrow.Item("Company"))
            ReDim Preserve Add(UBound(Add) + 1)
        End If
        If Trim(dtrow.Item("CAddr1")).Length > 0 Then
            Add(UBound(Add)) = Trim(dtrow.Item("CAddr1"))
            ReDim Preserve Add(UBound(Add) + 1)
        End If
        If Trim(dtrow.Item("CAddr2")).Length > 0 Then
            Add(UBound(Add)) = Trim(dtrow.Item("CAddr2"))
            ReDim Preserve Add(UBound(Add) + 1)
        End If
        If Trim(dtrow.Item("CAddr3")).Length > 0 Then
            Add(UBound(Add)) = Trim(dtrow.Item("CAddr3"))
            ReDim Preserve Add(UBound(Add) + 1)
        End If
        If Trim(dtrow.Item("CArea")).Length > 0 Then
            Add(UBound(Add)) = Trim(dtrow.Item("CArea"))
            ReDim Preserve Add(UBound(Add) + 1)
        End If

        ' City and pin share one line, joined by " : ". The pin is printed only when the city is
        ' present.
        If Trim(dtrow.Item("CCity")).Length > 0 Then
            Add(UBound(Add)) = Trim(dtrow.Item("CCity")) & " : " & Trim(dtrow.Item("CPin"))
            ReDim Preserve Add(UBound(Add) + 1)
        End If
        If Trim(dtrow.Item("CState")).Length > 0 Then
            Add(UBound(Add)) = Trim(dtrow.Item("CState"))
            ReDim Preserve Add(UBound(Add) + 1)
        End If

        If Trim(dtrow.Item("CTel")).Length > 0 Then
            Add(UBound(Add)) = "Ph.No:" & Trim(dtrow.Item("CTel"))
            ReDim Preserve Add(UBound(Add) + 1)
        End If

        ' Vendor lines are gathered the same way into their own array, which has no third address
        ' line.
        If Trim(dtrow.Item("Vendor")).Length > 0 Then
            VenAdd(UBound(VenAdd)) = Trim(dtrow.Item("Vendor"))
            ReDim Preserve VenAdd(UBound(VenAdd) + 1)
        End If
        If Trim(dtrow.Item("VAddr1")).Length > 0 Then
            VenAdd(UBound(VenAdd)) = Trim(dtrow.Item("VAddr1"))
            ReDim Preserve VenAdd(UBound(VenAdd) + 1)
        End If
        If Trim(dtrow.Item("VAddr2")).Length > 0 Then
            VenAdd(UBound(VenAdd)) = Trim(dtrow.Item("VAddr2"))
            ReDim Preserve VenAdd(UBound(VenAdd) + 1)
        End If
        If Trim(dtrow.Item("VArea")).Length > 0 Then
            VenAdd(UBound(VenAdd)) = Trim(dtrow.Item("VArea"))
            ReDim Preserve VenAdd(UBound(VenAdd) + 1)

        End If

        If Trim(dtrow.Item("VCity")).Length > 0 Then
            VenAdd(UBound(VenAdd)) = Trim(dtrow.Item("VCity")) & " : " & Trim(dtrow.Item("VPin"))
            ReDim Preserve VenAdd(UBound(VenAdd) + 1)
        End If
        If Trim(dtrow.Item("VState")).Length > 0 Then
            VenAdd(UBound(VenAdd)) = Trim(dtrow.Item("VState"))
            ReDim Preserve VenAdd(UBound(VenAdd) + 1)
        End If

        If Trim(dtrow.Item("VTel")).Length > 0 Then
            VenAdd(UBound(VenAdd)) = "Ph.No:" & Trim(dtrow.Item("VTel"))
            ReDim Preserve VenAdd(UBound(VenAdd) + 1)
        End If


        ' Drops the spare slot left after the last append. If a side had no non-empty field, its
        ' array becomes empty (upper bound -1) and that column prints blank.
        ReDim Preserve Add(UBound(Add) - 1)
        ReDim Preserve VenAdd(UBound(VenAdd) - 1)



        J = 0
        Dim MaxNum As Integer
        ' The number of rows printed follows the longer list. For example, 6 company lines and 4
        ' vendor lines give upper bounds 5 and 3, so rows 0 to 5 print and the vendor column is
        ' blank in the last two.
        MaxNum = IIf((UBound(Add) >= UBound(VenAdd)), UBound(Add), UBound(VenAdd))
        For I = J To MaxNum

            If UBound(Add) >= I Then
                Str1 = Add(I)
            Else
                Str1 = ""
            End If

            If UBound(VenAdd) >= I Then
                Str2 = VenAdd(I)
            Else
                Str2 = ""
            End If

            ' Each printed row puts one company line beside one vendor line.
            PC.PrintItem(New String() {Str1, Str2})
            PC.NewLine()
            PC.Tab(PC.LeftMargin)

        Next

        PC.CloseTable()
        PC.NewLine()
        PC.Tab(PC.LeftMargin)

        ' The reference lines are read from the header row before that row is released.
        PC._PrintItem(New String() {"Supp Dc.No./DC.Date : " & Trim(dtrow.Item("DCNO")) & "/" & Trim(dtrow.Item("DcDate")), "GRN No./Date : " & Trim(dtrow.Item("RecNO")) & "/" & Trim(dtrow.Item("RecDate"))})
        PC.NewLine()
        PC.Tab(PC.LeftMargin)
        PC._PrintItem(New String() {"PO. NO./Date : " & Trim(dtrow.Item("PoNO")) & "/" & Trim(dtrow.Item("PoDate")), ""})
        dtrow = Nothing
        PC.NewLine()

        ' The item table is the second result table. Its column 2 is right-aligned here and is
        ' later named as the summary field.
        PC.Table = ds.Tables(1)
        PC.ColumnAlignment(2) = DosPrint.Align.Right

        PC(0) = 20
        PC(1) = 25
        PC(2) = 11
        PC(3) = 11

        PC.PrintTable()

        PC.ColumnDecimalDigits(2) = 1
        PC.SummaryFields = New Integer() {2}
        PC.InsertSummary(DosPrint.Align.Right)
        PC.NewLine()
        PC.Tab(PC.LeftMargin)

        ' The receiver's name comes from the logged-in user, not from a field of the receipt.
        PC.PrintString("Goods Received By : " & Trim(modCommon.gblUserDet.strUserName), PC.PageWidth, DosPrint.Align.Left, " ")
        PC.NewLine()
        PC.Tab(PC.LeftMargin)
        PC.NewLine()
        PC.Tab(PC.LeftMargin)
        PC.PrintString("Receive Material By ", PC.PageWidth, DosPrint.Align.Left, " ")
        PC.NewLine()
        PC.Tab(PC.LeftMargin)
        PC.NewLine()
        PC.Tab(PC.LeftMargin)
        ' The signature line splits the page width: one third for "Signature" on the left and two
        ' thirds for the authorised signatory on the right.
        PC.PrintString("Signature ", (PC.PageWidth / 3), DosPrint.Align.Left, " ")

        PC.PrintString("Authorised Signatory", PC.PageWidth * 2 / 3, DosPrint.Align.Right, " ")


        PC.EndPage()

        PS.Process(PC)

    End Sub
    Private Sub grdDetails_Advance(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_AdvanceEvent) Handles grdDetails.Advance

    End Sub
    ''' <summary>
    ''' Opens the supplier search limited to accounts of type 'O' and seeded with DefText. It copies
    ''' the returned name and id into the vendor box, then moves focus to the PO box if that box is
    ''' enabled.
    ''' </summary>
    Private Sub SupplierHelp(Optional ByVal DefText As String = "")
        Dim obj As New clsGblSearch
        Dim Result As New clsGblSearch.GenMasterType
        Dim Str As String
        Str = ""
        Str = Str & " And AccType in ('O') "
        Result = obj.GeneralMaster(Str, "Suppliers", Trim(DefText))
        txtVendor.Text = Trim(Result.AccName)
        txtVendor.Tag = Trim(Result.AccId)
        If txtPoNo.Enabled = True Then txtPoNo.Focus()
    End Sub
    ''' <summary>
    ''' Looks up an existing receipt and loads it for editing or deleting. It does nothing in New
    ''' mode and needs a unit. The filter narrows by unit and goods type, and by vendor, company and
    ''' PO only when their ids are non-zero. Only receipts against POs of type 'O' are offered.
    ''' </summary>
    Private Sub GrHelp()
        Dim obj1 As clsGblSearch
        Dim result As New clsGblSearch.OthGRType
        Dim StrSQL As String

        If OpType <> "New" Then
            If Val(txtUnit.Tag) = 0 Then
                MsgBox("Please Select the Unit", MsgBoxStyle.Critical, Me.Text)
                txtUnit.Focus()
                Exit Sub
            End If

            ' The filter pieces are joined into one extra condition string that is passed to the
            ' search.
            Dim Str(5) As String

            Str(0) = StrSQL
            Str(1) = " And P.ToUnit="
            Str(2) = Val(txtUnit.Tag)
            Str(3) = " and P.Type = '"
            Str(4) = Trim(lblGoods.Tag)
            Str(5) = "'"
            StrSQL = Str(0) & Str(1) & Str(2) & Str(3) & Str(4) & Str(5)

            If Val(txtVendor.Tag) <> 0 Then
                StrSQL = StrSQL & " And G.AccId = " & Val(txtVendor.Tag)
            End If
            If Val(lblCompany.Tag) <> 0 Then
                StrSQL = StrSQL & " and P.companyID = " & Val(lblCompany.Tag)
            End If

            If Val(txtPoNo.Tag) <> 0 Then
                StrSQL = StrSQL & " And P.PONO = " & Val(txtPoNo.Tag)
            End If

            StrSQL = StrSQL & " And P.POType='O'"
            obj1 = New clsGblSearch
            result = obj1.OthGRHelp(Trim(txtGrNo.Text), StrSQL)
            ' A found receipt fills the header. The display number goes to txtGrNo.Text and the
            ' internal number to txtGrNo.Tag, which RetrieveEdit, printing and Save read.
            If result.Ret = True Then
                txtPoNo.Text = Trim(result.PurNo)
                txtPoNo.Tag = Val(result.PONO)
                txtVendor.Text = Trim(result.Vendor)
                txtVendor.Tag = Val(result.VendorId)
                txtGrNo.Text = Val(result.Recsno)
                txtGrNo.Tag = Val(result.RecNo)
                txtDcNo.Text = Trim(result.DcNo)
                txtGrDt.Text = Trim(result.RecDt)
                txtDcDt.Text = Trim(result.DcDt)
                txtRemarks.Text = Trim(result.Remarks)
                obj1 = Nothing
                result = Nothing
                If OpType <> "New" Then
                    ' Loads the saved lines into the grid and switches the toolbar to its
                    ' edit-or-delete state.
                    RetrieveEdit(Val(txtGrNo.Tag))
                    ToolbarWhenEditOrDelete(tbrGeneral)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fetches the lines of receipt lngGrno from the service as XML, converts them to a DataSet and
    ''' hands it to LoadGrid. A service or parse error is shown and the grid is left unchanged.
    ''' </summary>
    Private Sub RetrieveEdit(ByVal lngGrno As Long)

        Dim dscheck As New DataSet
        Dim XmlData As New XmlDocument
        Dim W As New WovenServ.WovenService
        Dim lngRow As Long
        Dim objTblHdr As DataTable
        Dim objTblDtl As DataTable
        Dim StrSQL As String
        Dim dr As DataRow


        Try
            StrSQL = W.OthRetEdit(Val(lngGrno)).OuterXml
            Dim xmlstr As New XmlDocument
            xmlstr.LoadXml(StrSQL)
            dscheck = modCommon.cnvtToDs(xmlstr)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

        LoadGrid(dscheck)

    End Sub
    Function CreateHeaderTable() As DataTable
        'to create the columns of Header table

        Dim objTbl As New DataTable("tbldellog")
        With objTbl
            .Columns.Add("UserName", Type.GetType("System.String"))
            .Columns.Add("FormName", Type.GetType("System.String"))
            .Columns.Add("TranDesc", Type.GetType("System.String"))
            .Columns.Add("Machine", Type.GetType("System.String"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
            .Columns.Add("ReadFlag", Type.GetType("System.String"))
            .Columns.Add("ReadUser", Type.GetType("System.String"))
            .Columns.Add("Reason", Type.GetType("System.String"))
        End With
        CreateHeaderTable = objTbl

    End Function
    ''' <summary>
    ''' Adds one row describing the receipt about to be deleted: user, form, receipt and vendor,
    ''' machine, dates and numbers, an unread flag "N", and StrReason. It must therefore run after
    ''' the reason has been collected.
    ''' </summary>
    Function LoadHeadervalues(ByRef HeadDt As DataTable)
        'to assign values to table column while deleting
        Dim drnew As DataRow
        drnew = HeadDt.NewRow
        drnew("UserName") = gblUserDet.strUserName
        drnew("FormName") = "Other Receipt"
        drnew("TranDesc") = "RecNo:" & txtGrNo.Text & " Vendor:" & txtVendor.Text
        drnew("Machine") = System.Environment.MachineName
        drnew("Remarks") = "Rec Dt:" & txtGrDt.Text & " DcNo:" & txtDcNo.Text & " PoNo:" & txtPoNo.Text
        drnew("ReadFlag") = "N"
        drnew("ReadUser") = ""
        drnew("Reason") = StrReason
        HeadDt.Rows.Add(drnew)

    End Function

    ''' <summary>
    ''' Dispatches toolbar buttons by their Tag text. Function keys pressed on the form or in the
    ''' grid reach this handler through frmOthReceipt_KeyDown.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ' New mode makes everything editable except the receipt number, which the save
                ' call returns.
                ClearText()
                OpType = "New"
                Ena_Head(True)
                Ena_Det(True)
                txtGrNo.Enabled = False
                ToolbarWhenAdd(tbrGeneral)
                txtVendor.Focus()
            Case "Edit"
                ' Edit keeps vendor, PO and receipt number locked but opens the dates, remarks and
                ' grid. The receipt is expected to have been loaded through GrHelp beforehand.
                OpType = "Edit"
                Ena_Head(False)
                Ena_Det(True)
                txtGrDt.Enabled = True
                txtDcDt.Enabled = True
                txtRemarks.Enabled = True
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                OpType = "Delete"
                If MsgBox("Do U Want Delete? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Exit Sub
                End If

                Dim ObjSave As New WovenServ.WovenService
                ' A reason is required. The prompt repeats until text is entered, and because
                ' cancelling the input box returns an empty string, cancelling also repeats it.
                Do
                    StrReason = InputBox("Enter Reason", "Reason", "")
                    If StrReason = "" Then
                        MsgBox("Reason Should be Enter !", MsgBoxStyle.Information, Me.Text)
                    End If
                Loop Until StrReason <> ""

                Dim dsParameters As New DataSet
                Dim Str As String
                Dim objTblheader As DataTable = CreateHeaderTable()
                LoadHeadervalues(objTblheader)

                ' The history row travels as the dataset's XML in @HeaderDoc; @TranNO is sent as
                ' 0.
                dsParameters.Tables.Add(objTblheader)
                Dim P_HeadDoc As New WovenServ.SqlParameter
                P_HeadDoc.ParameterName = "@HeaderDoc"
                P_HeadDoc.DbType = WovenServ.DbType.String
                P_HeadDoc.Value = dsParameters.GetXml

                Dim P_TranNo As New WovenServ.SqlParameter
                P_TranNo.ParameterName = "@TranNO"
                P_TranNo.DbType = WovenServ.DbType.Int32
                P_TranNo.Value = 0
                Dim objParam() As WovenServ.SqlParameter = {P_HeadDoc, P_TranNo}

                Try
                    If ObjSave Is Nothing Then
                        ObjSave = New WovenServ.WovenService
                    End If
                    Str = ObjSave.ExecuteProcedure("MsaveDelhistory", objParam)
                    ' The procedure reports failure as text containing "Error:". In that case, or
                    ' on an exception, the receipt is not deleted.
                    If Str.IndexOf("Error:") >= 0 Then
                        MsgBox(Str, MsgBoxStyle.Critical, Me.Text)
                        Exit Sub
                    End If
                Catch ex As Exception
                    Str = ex.Message
                    MsgBox(Str, MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End Try
                ' Save runs with OpType "Delete" only after the history is written, and that mode
                ' skips validation.
                Save(0)
            Case "Exit"
                Me.Close()
            Case "Save"
                Save(1)
            Case "Mode"
                ' Mode discards the current screen after confirmation by running Init.
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Exit Sub
                End If
                Call Init()
            Case "Print"
                Try
                    ' Print catches its own errors, so this handler mainly covers failures that
                    ' occur outside it.
                    Print()
                Catch ex As Exception
                    Me.Cursor = Cursors.Default
                    MsgBox("Unable to Print", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End Try
            Case "Help"
                ' Help is the receipt lookup, and it does nothing in New mode.
                GrHelp()
        End Select
    End Sub
    ''' <summary>
    ''' The DOS choice prints the text slip and the Crystal choice shows the report. Errors are
    ''' shown rather than thrown.
    ''' </summary>
    Private Function Print()

        Try
            ' The dialog is configured each time before it is shown: both formats, Crystal as the
            ' Windows type, and the report name OtherRec.
            PS.ReportFormat = frmPrintSetting.Format.Both
            PS.TypeOfWindows = frmPrintSetting.WindowsType.Crystal
            PS.ReportName = "OtherRec"
            If PS.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Select Case PS.TypeOfReport
                    Case frmPrintSetting.ReportType.DOS
                        PrintFabReciept()
                        Exit Select
                    Case frmPrintSetting.ReportType.Crystal
                        Call DisplayReport()

                        Exit Select
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

    End Function
    ''' <summary>
    ''' Gets the receipt data from GetRegDs and writes it to OtherRec.xml under the report XML path.
    ''' It then loads OtherReceipt.rpt, sets the UserName parameter and hands the report to PS.
    ''' Fewer than two tables stops with a message.
    ''' </summary>
    Private Function DisplayReport()
        Dim ds As New DataSet
        Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim ParameterValues As CrystalDecisions.Shared.ParameterValues
        Dim ParameterDiscreteValue As CrystalDecisions.Shared.ParameterDiscreteValue

        ds = GetRegDs()
        If ds.Tables.Count < 2 Then
            MsgBox("Records not Found.", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        ' WriteXml to this fixed file name replaces any earlier file at that path.
        ds.WriteXml(modCommon.CryXmlPath & "\OtherRec.xml")
        rpt = New CrystalDecisions.CrystalReports.Engine.ReportDocument

        rpt.Load(CryFilePath & "\Receipt\OtherReceipt.rpt")

        'passing the username to the report
        ParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ParameterValues = New CrystalDecisions.Shared.ParameterValues
        ParameterDiscreteValue.Value = gblUserName
        ParameterValues.Add(ParameterDiscreteValue)
        rpt.DataDefinition.ParameterFields("UserName").ApplyCurrentValues(ParameterValues)

        PS.Process(rpt)

    End Function
    Private Function GetRegDs() As DataSet

        Dim P_RecNo As New WovenServ.SqlParameter
        Dim W As New WovenServ.WovenService
        Dim ds As New DataSet
        Dim XmlData As New System.Xml.XmlDocument
        Dim Str As String

        P_RecNo.ParameterName = "@RecNO"
        P_RecNo.DbType = WovenServ.DbType.Int64
        P_RecNo.Value = Val(txtGrNo.Tag)
        Dim obj() As WovenServ.SqlParameter = {P_RecNo}

        Str = W.FillDatasetFromProcedure("SH_OtherRecieptPrint", obj).OuterXml
        XmlData.LoadXml(Str)
        ds = cnvtToDs(XmlData)
        Return ds

    End Function
    ''' <summary>
    ''' Enables or disables the header fields together; callers then re-enable single fields as each
    ''' mode needs.
    ''' </summary>
    Private Sub Ena_Head(ByVal Ena As Boolean)
        txtVendor.Enabled = Ena
        txtPoNo.Enabled = Ena
        txtGrNo.Enabled = Ena
        txtDcDt.Enabled = Ena
        txtGrDt.Enabled = Ena

    End Sub
    ''' <summary>
    ''' Enables or disables the grid and the detail inputs, including the auto-fill check box.
    ''' </summary>
    Private Sub Ena_Det(ByVal Ena As Boolean)
        grdDetails.Enabled = Ena
        txtRemarks.Enabled = Ena
        txtDcNo.Enabled = Ena
        chkAuto.Enabled = Ena
    End Sub
    ''' <summary>
    ''' Resets the entry fields. Both dates become today, unit, goods type and company come from the
    ''' global defaults, and the ids held in Tag are cleared.
    ''' </summary>
    Private Sub ClearText()
        txtVendor.Text = ""
        txtVendor.Tag = ""
        txtPoNo.Text = ""
        txtPoNo.Tag = ""
        txtGrDt.Text = Today
        txtDcDt.Text = Today
        txtGrNo.Text = ""
        txtGrNo.Tag = ""
        txtDcNo.Text = ""
        txtRemarks.Text = ""
        txtUnit.Text = Trim(gblUnitDet.UnitName)
        txtUnit.Tag = Val(gblUnitDet.TypeId)
        lblGoods.Tag = Trim(gblUnitDet.Type)
        lblCompany.Text = Trim(gblCompDet.Company)
        lblCompany.Tag = Val(gblCompDet.CompanyId)


        ' Setting MaxRows to 0 first empties the grid, then 20 blank rows are restored for entry.
        ' LoadGrid later resizes the grid to the loaded row count.
        grdDetails.MaxRows = 0
        grdDetails.MaxRows = 20

    End Sub
    ''' <summary>
    ''' Returns the form to its idle state: no mode, cleared fields, and only the vendor, PO and
    ''' receipt-number lookups enabled. The allowance is reread for the current company.
    ''' </summary>
    Private Sub Init()
        OpType = ""
        ClearText()
        Ena_Head(False)
        Ena_Det(False)
        txtVendor.Enabled = True
        txtPoNo.Enabled = True
        txtGrNo.Enabled = True
        TrimRecAllow = gblParameterValue("TrimRecAllow", gblCompDet.CompanyId)

        ToolbarWhenLoad(tbrGeneral)
        txtVendor.Focus()
    End Sub
    ''' <summary>
    ''' Looks up an open 'O'-type PO for the chosen unit and goods type, narrowed by vendor and
    ''' company ids when they are non-zero. In New mode only POs with quantity still to receive are
    ''' offered, and the grid is filled from the chosen PO. In other modes only POs with some
    ''' receipt are offered, and focus moves to the receipt number.
    ''' </summary>
    Private Sub OthPOHelp()

        If Val(txtUnit.Tag) = 0 Then
            MsgBox("Please Select the Unit", MsgBoxStyle.Critical, Me.Text)
            txtUnit.Focus()
            Exit Sub
        End If
        Dim StrSQL As String
        Dim Str(5) As String
        Dim obj As clsGblSearch

        Str(0) = StrSQL
        Str(1) = " And PH.ToUnit="
        Str(2) = Val(txtUnit.Tag)
        Str(3) = " and PH.Type = '"
        Str(4) = Trim(lblGoods.Tag)
        Str(5) = "'"
        StrSQL = Str(0) & Str(1) & Str(2) & Str(3) & Str(4) & Str(5)

        If Val(txtVendor.Tag) <> 0 Then
            StrSQL = StrSQL & " And G.AccID = " & Val(txtVendor.Tag)
        End If
        If Val(lblCompany.Tag) <> 0 Then
            StrSQL = StrSQL & " And PH.CompanyID = " & Val(lblCompany.Tag)
        End If
        StrSQL = StrSQL & " And PoClose = 'N' And PoType='O'"
        If OpType = "New" Then
            StrSQL = StrSQL & " And nQty-Received > 0"
        Else
            StrSQL = StrSQL & " and Received > 0"
        End If
        obj = New clsGblSearch
        Dim result As New clsGblSearch.TrimPoHelp
        result = obj.GTrimPOHelp(Trim(txtPoNo.Text), StrSQL, True)
        If result.Ret = True Then
            txtPoNo.Text = Trim(result.PurNo)
            txtPoNo.Tag = Val(result.Pono)
            ' The PO date lands in DateTimePickerPoDt, which Save compares with the receipt date
            ' for new receipts.
            DateTimePickerPoDt.Value = CDate(Trim(result.Podt))
            txtVendor.Text = Trim(result.Vendor)
            txtVendor.Tag = Val(result.Vendorid)
            obj = Nothing
            result = Nothing
            If OpType = "New" Then
                RetrieveNew(Val(txtPoNo.Tag))
            ElseIf txtGrNo.Enabled = True Then
                txtGrNo.Focus()
            End If
        Else
            ' When nothing is chosen, the toolbar returns to its load state.
            ToolbarWhenLoad(tbrGeneral)
        End If
    End Sub
    ''' <summary>
    ''' Works like RetrieveEdit but fetches the open lines of PO lngPONO, then puts the cursor on
    ''' the first grid cell for entry.
    ''' </summary>
    Private Sub RetrieveNew(ByVal lngPONO As Integer)
        Dim dscheck As New DataSet
        Dim XmlData As New XmlDocument
        Dim W As New WovenServ.WovenService
        Dim lngRow As Long
        Dim objTblHdr As DataTable
        Dim objTblDtl As DataTable
        Dim StrSQL As String
        Dim dr As DataRow

        Try
            StrSQL = W.OthRetNew(Val(lngPONO)).OuterXml
            Dim xmlstr As New XmlDocument
            xmlstr.LoadXml(StrSQL)
            dscheck = modCommon.cnvtToDs(xmlstr)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

        LoadGrid(dscheck)
        grdDetails.SetActiveCell(1, 1)
        grdDetails.Focus()

    End Sub
    ''' <summary>
    ''' Fills one grid row per row of the first table. Rows start unticked in New mode and ticked
    ''' otherwise, so an edit or delete covers every loaded line unless the user unticks it. An
    ''' empty table leaves the grid untouched.
    ''' </summary>
    Private Sub LoadGrid(ByVal Ds As DataSet)

        Dim I As Integer
        Try
            If Ds.Tables(0).Rows.Count > 0 Then
                grdDetails.MaxRows = Ds.Tables(0).Rows.Count
                For I = 0 To Ds.Tables(0).Rows.Count - 1

                    Dim dtrow As DataRow
                    dtrow = Ds.Tables(0).Rows(I)
                    If OpType = "New" Then
                        grdDetails.SetText(COLSEL, I + 1, Val(0))
                    Else
                        grdDetails.SetText(COLSEL, I + 1, Val(1))
                    End If

                    ' The type column shows the TrimID text. chkAuto treats a blank in this column
                    ' as the end of the rows.
                    grdDetails.SetText(COLTYPE, I + 1, Trim(dtrow.Item("TrimID")))

                    grdDetails.SetText(COLDESC, I + 1, Trim(dtrow.Item("ItemDesc")))
                    grdDetails.SetText(COLORDQTY, I + 1, Val(dtrow.Item("POQty")))
                    grdDetails.SetText(COLALREC, I + 1, Val(dtrow.Item("AlRec")))
                    grdDetails.SetText(COLRECNOW, I + 1, Val(dtrow.Item("RecNow")))
                    grdDetails.SetText(COLBALQTY, I + 1, Val(dtrow.Item("BalQty")))
                    grdDetails.SetText(COLUNIT, I + 1, Trim(dtrow.Item("Unit")))
                    grdDetails.SetText(COLTRIMID, I + 1, Val(dtrow.Item("TrimID")))
                    ' The COLTRIMID cell tag keeps the saved line number RecslNo, which Save sends
                    ' back as RecSLNO in edit and delete.
                    grdDetails.Row = I + 1
                    grdDetails.Col = COLTRIMID
                    grdDetails.CellTag = Val(dtrow.Item("RecslNo"))
                    grdDetails.SetText(COLPOSLNO, I + 1, Val(dtrow.Item("POSLNO")))
                    dtrow = Nothing
                Next I
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try


    End Sub


    ''' <summary>
    ''' Builds and sends the save dataset. IntType is 1 from the Save button and 0 after a delete.
    ''' New and Edit are validated first; Delete is not.
    ''' </summary>
    Private Sub Save(ByVal IntType As Integer)
        Dim Str As String
        Dim Srl As Long
        Dim I As Long
        Dim GrSlno As Integer
        Dim ObjSave As WovenServ.WovenService

        Dim dsSave As DataSet
        Dim Hdr As DataTable
        Dim Det As DataTable
        Dim objhdr As DataRow
        Dim Strdate As String
        Dim ObjDetail As DataRow
        Dim StrResult As String
        Dim XmlData As New XmlDocument
        Dim Vlt As Boolean
        Dim ObjDTHdr As DataTable
        Dim ObjDTDet As DataTable

        'validation
        If OpType = "New" Or OpType = "Edit" Then
            Vlt = Valid_ToSave()
            If Vlt = False Then Exit Sub
        End If

        dsSave = New DataSet("tblOthRec")

        Srl = 0

        ObjSave = New WovenServ.WovenService
        Me.Cursor = Cursors.WaitCursor


        'Header table created
        Hdr = New DataTable("tblOthRecHdr")
        With Hdr
            .Columns.Add("PONo", Type.GetType("System.Int32"))
            .Columns.Add("RecsNo", Type.GetType("System.Int32"))
            .Columns.Add("Finyear", Type.GetType("System.Int32"))
            .Columns.Add("RecNo", Type.GetType("System.Int32"))
            .Columns.Add("RecDt", Type.GetType("System.String"))
            .Columns.Add("DCDt", Type.GetType("System.String"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
            .Columns.Add("DCNO", Type.GetType("System.String"))
            .Columns.Add("Optype", Type.GetType("System.String"))
        End With

        objhdr = Hdr.NewRow
        ' RecsNo carries the display number and RecNo the internal number. In New mode both are
        ' empty and are sent as 0.
        objhdr("RecsNo") = Val(txtGrNo.Text)
        objhdr("Finyear") = Val(Finyear)
        objhdr("RecNo") = Val(txtGrNo.Tag)
        objhdr("PONO") = Val(txtPoNo.Tag)

        If OpType = "New" And IsDate(txtGrDt.Text) = True Then
            ' The PO date must not be later than the receipt date. This check sits outside
            ' Valid_ToSave and runs only for new receipts, where the PO lookup sets the PO date.
            If CDate(DateTimePickerPoDt.Text) > CDate(txtGrDt.Text) Then
                MsgBox("Receipt Order Dt. Should be Less than PO Date", MsgBoxStyle.Critical, Me.Text)
                txtGrDt.Focus()
                If txtGrDt.Enabled = True Then txtGrDt.Focus()
                Dim ErrorMessage As String = "Receipt Order Dt. Should be Less than PO Date"
                ShowError(txtGrDt, ErrorMessage)
                txtGrDt.Focus()
                Exit Sub
            End If
        End If

        ' Dates are sent as yyyymmdd text with month and day zero-padded: the 5th day of the third
        ' month gives the year followed by "03" and "05".
        Strdate = DateAndTime.Year(txtGrDt.Text) & IIf(Month(txtGrDt.Text) < 10, "0" & DateAndTime.Month(txtGrDt.Text), DateAndTime.Month(txtGrDt.Text)) & IIf(DateAndTime.Day(txtGrDt.Text) < 10, "0" & DateAndTime.Day(txtGrDt.Text), DateAndTime.Day(txtGrDt.Text))

        objhdr("RecDt") = Strdate
        Str = DateAndTime.Year(txtDcDt.Text) & IIf(Month(txtDcDt.Text) < 10, "0" & DateAndTime.Month(txtDcDt.Text), DateAndTime.Month(txtDcDt.Text)) & IIf(DateAndTime.Day(txtDcDt.Text) < 10, "0" & DateAndTime.Day(txtDcDt.Text), DateAndTime.Day(txtDcDt.Text))
        objhdr("DcDt") = Str
        objhdr("Remarks") = Trim(txtRemarks.Text)
        objhdr("DCNO") = Trim(txtDcNo.Text)
        objhdr("OpType") = OpType
        Hdr.Rows.Add(objhdr)

        dsSave.Tables.Add(Hdr)

        'Detail table created
        Det = New DataTable("tblOthRecDtl")
        With Det
            .Columns.Add("RecNo", Type.GetType("System.Int32"))
            .Columns.Add("POSLNo", Type.GetType("System.Int32"))
            .Columns.Add("TRIMID", Type.GetType("System.Int32"))
            .Columns.Add("RecSLNO", Type.GetType("System.Int32"))     'Srl No
            .Columns.Add("RecQty", Type.GetType("System.Double"))
            .Columns.Add("Unit", Type.GetType("System.String"))
            .Columns.Add("PONo", Type.GetType("System.Int32"))
            .Columns.Add("OPType", Type.GetType("System.String"))
        End With

        GrSlno = 0

        ' Only rows ticked in COLSEL that also have a non-zero TrimID become detail rows.
        With grdDetails
            For I = 1 To .MaxRows
                .Row = I
                .Col = COLSEL
                If Val(.Text) = 1 Then
                    .Col = COLTRIMID
                    If Val(.Text) <> 0 Then
                        objhdr = Det.NewRow
                        With grdDetails
                            objhdr("RecNO") = Val(txtGrNo.Tag)
                            ' GrSlno counts the detail rows sent, so in New mode ticked rows 1 and
                            ' 3 get RecSLNO 1 and 2.
                            GrSlno = GrSlno + 1
                            .Row = I
                            .Col = COLTRIMID
                            If OpType = "New" Then
                                .CellTag = Val(GrSlno) 'Grid Serial No is Stored in .CellTag
                            End If
                            objhdr("RecSLNO") = Val(grdDetails.CellTag) 'If New = SerialNo : If Edit = Database SerialNo
                            ' GrSlno is reloaded from the cell tag, so in edit mode the counter
                            ' follows the stored number rather than the row count.
                            GrSlno = Val(grdDetails.CellTag)
                            .Row = I
                            .Col = COLPOSLNO
                            objhdr("POSLNO") = Val(.Text)
                            .Col = COLTRIMID
                            objhdr("TrimID") = Val(.Text)
                            .Col = COLRECNOW
                            objhdr("RecQty") = Val(.Text)
                            .Col = COLUNIT
                            objhdr("Unit") = Trim(.Text)
                            objhdr("PoNo") = Val(txtPoNo.Tag)
                            objhdr("OpType") = Trim(OpType)
                            Det.Rows.Add(objhdr)
                        End With
                    End If
                End If
            Next
        End With
        dsSave.Tables.Add(Det)


        Dim objOthRecSave As New WovenServ.WovenService
        Try
            ' The whole dataset goes as one XML document. The reply is either a receipt number or
            ' message text.
            StrResult = objOthRecSave.kOthRecSave(GetXMLDoc(dsSave))
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

        objOthRecSave.Dispose()
        Me.Cursor = Cursors.Default
        ' The returned value is stored once it is a numeric non-zero result. Print and DispPO read
        ' txtGrNo.Tag, so the slip printed after saving refers to the receipt just saved.
        If IntType = 1 Then
        End If
        If Val(StrResult) <> 0 Then
            txtGrNo.Tag = StrResult
            Me.Cursor = Cursors.Default

            ' A save shows a message and then prints; a delete only shows a message.
            If OpType <> "Delete" Then
                DispPO()
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Print()
            Else
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
            End If

        ElseIf Len(Trim(StrResult)) <> 0 Then
            ' A non-numeric reply is taken as an error message, and the form keeps its contents
            ' for correction. An empty or zero reply skips both branches and reaches Init with no
            ' message.
            MsgBox(StrResult, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        ' Init runs after every completed save or delete, clearing the receipt number that Print
        ' has just used.
        Call Init()
    End Sub
    ''' <summary>
    ''' Replaces the receipt box with the display number RecsNo, read from tblTrimRechdr for the
    ''' internal number in txtGrNo.Tag. Any failure, including a result with no rows, is swallowed
    ''' and leaves the box as it was.
    ''' </summary>
    Private Sub DispPO()
        Dim obj As New WovenServ.WovenService
        Dim StrSQL As String
        Dim ds As New DataSet
        Dim Str As String
        'since there is no reference for supplir Invoice No. I have shown it here

        Try

            StrSQL = "Select RecsNo from tblTrimRechdr where RecNo=" & Val(txtGrNo.Tag)
            Str = obj.ExecuteQuery(Trim(StrSQL)).OuterXml

            ds = modCommon.GetDataSet(Str)

            If ds.Tables.Count > 0 Then
                txtGrNo.Text = Trim(ds.Tables(0).Rows(0).Item("Recsno"))
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Maps function keys to toolbar buttons by position: F2 to button 0, F3 to 1, F6 to 2, F9 to
    ''' 4, F5 to 5 and F8 to 7. Each key works only while its button is visible, so hidden actions
    ''' can't be reached from the keyboard.
    ''' </summary>
    Private Sub frmOthReceipt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F2 Then
            Dim evt As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons.Item(0))
            If tbrGeneral.Buttons.Item(0).Visible = True Then
                Call tbrGeneral_ButtonClick(sender, evt)
            End If
        End If
        If e.KeyCode = Keys.F3 Then
            Dim evt As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons.Item(1))
            If tbrGeneral.Buttons.Item(1).Visible = True Then
                Call tbrGeneral_ButtonClick(sender, evt)
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            Dim evt As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons.Item(5))
            If tbrGeneral.Buttons.Item(5).Visible = True Then
                Call tbrGeneral_ButtonClick(sender, evt)
            End If
        End If
        If e.KeyCode = Keys.F6 Then
            Dim evt As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons.Item(2))
            If tbrGeneral.Buttons.Item(2).Visible = True Then
                Call tbrGeneral_ButtonClick(sender, evt)
            End If
        End If
        If e.KeyCode = Keys.F8 Then
            Dim evt As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons.Item(7))
            If tbrGeneral.Buttons.Item(7).Visible = True Then
                Call tbrGeneral_ButtonClick(sender, evt)
            End If
        End If
        If e.KeyCode = Keys.F9 Then
            Dim evt As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons.Item(4))
            If tbrGeneral.Buttons.Item(4).Visible = True Then
                Call tbrGeneral_ButtonClick(sender, evt)
            End If
        End If
    End Sub

    Private Sub txtVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown
        ' Enter or F2 in the vendor box opens the supplier search.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            SupplierHelp()
        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        ' Clicking the vendor caption label opens the same supplier search.
        SupplierHelp()
    End Sub

    Private Sub txtPoNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPoNo.KeyDown
        ' Enter or F2 in the PO box opens the PO lookup.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            OthPOHelp()
        End If
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        ' Clicking the PO caption label opens the same PO lookup.
        OthPOHelp()
    End Sub
    ''' <summary>
    ''' Checks the header fields in order and stops at the first failure, showing a message,
    ''' focusing the field and passing it to ShowError. It then checks every grid row for
    ''' over-receipt, requires a quantity on each ticked row, and requires at least one ticked row.
    ''' </summary>
    Private Function Valid_ToSave() As Boolean
        Dim AllowDays As Integer
        Dim TPOBal As Double
        Dim TReceived As Double
        Dim TRecNow As Double

        Dim Blnk As Short
        Dim RecPer As Double
        Dim PONow As Double
        Dim BalOrd As Double
        Dim i As Integer
        Dim blnsomeselect As Boolean
        Dim user_err_str As String
        Valid_ToSave = False
        ' The allowed past-day window TRecDays applies only when a company is chosen. With "For
        ' All Companies" it is 0 and the past-date check is skipped.
        If Val(lblCompany.Tag) > 0 Then
            AllowDays = gblParameterValue("TRecDays", Val(lblCompany.Tag))
        Else
            AllowDays = 0
        End If
        If Len(Trim(txtVendor.Tag)) = 0 Then
            MsgBox("Please Select the Vendor", MsgBoxStyle.Critical, Me.Text)
            If txtVendor.Enabled = True Then txtVendor.Focus()
            Dim ErrorMessage As String = "Please Select the Vendor"
            ShowError(txtVendor, ErrorMessage)
            Exit Function
        End If
        If Len(Trim(txtPoNo.Text)) = 0 Then
            MsgBox("Please Select the Purchase Order No.", MsgBoxStyle.Critical, Me.Text)
            If txtPoNo.Enabled = True Then txtPoNo.Focus()
            Dim ErrorMessage As String = "Please Select the Purchase Order No."
            ShowError(txtPoNo, ErrorMessage)
            Exit Function
        End If
        If Len(Trim(txtDcNo.Text)) = 0 Then
            MsgBox("Please Enter the DC. No. ", MsgBoxStyle.Critical, Me.Text)
            If txtDcNo.Enabled = True Then txtDcNo.Focus()
            Dim ErrorMessage As String = "Please Enter the DcNo."
            ShowError(txtDcNo, ErrorMessage)
            Exit Function
        End If
        If IsDate(txtGrDt.Text) = False Then
            MsgBox("Please Enter the Receipt Date", MsgBoxStyle.Critical, Me.Text)
            If txtGrDt.Enabled = True Then txtGrDt.Focus()
            Dim ErrorMessage As String = "Please Enter the Receipt Date"
            ShowError(txtGrDt, ErrorMessage)
            Exit Function
        End If
        If IsDate(txtGrDt.Text) = True Then
            ' A receipt date later than today is refused.
            If Today < txtGrDt.Text Then
                MsgBox("Future Date Not been Allowed", MsgBoxStyle.Critical, Me.Text)
                If txtGrDt.Enabled = True Then txtGrDt.Focus()
                Dim ErrorMessage As String = "Future Date Not been Allowed"
                ShowError(txtGrDt, ErrorMessage)
                Exit Function
            End If
        End If

        ' For new receipts only, the receipt date may be at most AllowDays before gDate. With
        ' AllowDays 7, a date eight days earlier is refused.
        If AllowDays > 0 And OpType = "New" Then
            If txtGrDt.Text < DateAdd(DateInterval.Day, -AllowDays, CDate(gDate)) Then
                MsgBox("Past Date Should not be allow More then " & AllowDays & " Days", MsgBoxStyle.Critical, Me.Text)
                If txtGrDt.Enabled = True Then txtGrDt.Focus()
                Dim ErrorMessage As String = "Past Date Not been Allowed"
                ShowError(txtGrDt, ErrorMessage)
                Exit Function
            End If
        End If

        If IsDate(txtDcDt.Text) = False Then
            MsgBox("Please Enter the Dc Date", MsgBoxStyle.Critical, Me.Text)
            If txtDcDt.Enabled = True Then txtDcDt.Focus()
            Dim ErrorMessage As String = "Please Enter the Dc Date"
            ShowError(txtDcDt, ErrorMessage)
            Exit Function
        End If
        ' The DC date may equal the receipt date but not follow it.
        If CDate(txtDcDt.Text) > CDate(txtGrDt.Text) Then
            MsgBox("DC. Date Should be Less than Goods Receipt Date ", MsgBoxStyle.Critical, Me.Text)
            If txtDcDt.Enabled = True Then txtDcDt.Focus()
            Dim ErrorMessage As String = "DC. Date Should be Less than Goods Receipt Date "
            ShowError(txtDcDt, ErrorMessage)
            Exit Function
        End If
        blnsomeselect = False
        With grdDetails
            For i = 1 To .MaxRows
                .Row = i
                .Col = COLORDQTY
                TPOBal = Val(.Text)
                .Col = COLALREC
                TReceived = Val(.Text)
                .Col = COLRECNOW
                TRecNow = Val(.Text)

                .Col = COLSEL
                Blnk = Val(.Text)

                ' The upper limit for this row is the order quantity plus the allowance share,
                ' minus what has already been received. With order 100, allowance 5 and 40
                ' received, the limit is 100 + 5 - 40 = 65, so 70 is refused. This check runs on
                ' every row, ticked or not.
                RecPer = TPOBal + (TPOBal * (TrimRecAllow / 100)) - Val(TReceived)

                If RecPer < TRecNow Then
                    MsgBox("Rec. Qty. Could not be more than " & Val(TrimRecAllow) & "% order Qty ", MsgBoxStyle.Critical, Me.Text)
                    ' Column 6 is COLRECNOW, so the cursor lands on the quantity that failed.
                    .SetActiveCell(6, i)
                    grdDetails.Focus()
                    Exit Function
                End If

                ' A ticked row must carry a non-zero receive quantity.
                If Blnk = 1 Then
                    blnsomeselect = True
                    If Val(TRecNow) = 0 Then
                        MsgBox("Please Enter Receive Qty", MsgBoxStyle.Critical, Me.Text)
                        .SetActiveCell(6, i)
                        .Focus()
                        Exit Function
                    End If
                End If
                PONow = Val(TPOBal)
                BalOrd = Val(TReceived) + Val(TRecNow)

            Next i


        End With

        ' At least one ticked row is required before the save goes ahead.
        If blnsomeselect = False Then
            MsgBox("Select atleast one item to save", MsgBoxStyle.Information, Me.Text)
            grdDetails.SetActiveCell(1, 1)
            Exit Function
        End If
        Valid_ToSave = True
    End Function

    Private Sub txtGrNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGrNo.KeyDown
        ' Enter or F2 in the receipt box opens the receipt lookup.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            GrHelp()
        End If
    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
        ' Clicking the receipt caption label opens the same receipt lookup.
        GrHelp()
    End Sub

    ''' <summary>
    ''' Every key release in the vendor box sets the id to 0, which the PO and receipt lookups treat
    ''' as no vendor filter. Only SupplierHelp and the lookups set a real id.
    ''' </summary>
    Private Sub txtVendor_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyUp
        If Len(txtVendor.Text) = 0 Then
            txtVendor.Text = ""
        End If
        txtVendor.Tag = 0
    End Sub

    Private Sub txtVendor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.GotFocus
        ' Focused lookup boxes are tinted and reset to white when focus leaves. The receipt-number
        ' box is tinted only outside New mode, where it stays disabled.
        txtVendor.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtVendor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.LostFocus
        Call DisposeError()
        txtVendor.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub
    Private Sub txtPoNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPoNo.GotFocus
        txtPoNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtPoNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPoNo.LostFocus
        txtPoNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub
    Private Sub txtGrNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGrNo.GotFocus
        If OpType <> "New" Then
            txtGrNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
        End If
    End Sub

    Private Sub txtGrNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGrNo.LostFocus
        txtGrNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub txtGrDt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGrDt.LostFocus
        Call DisposeError()
    End Sub
    Private Sub txtDcDt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDcDt.LostFocus
        Call DisposeError()
    End Sub
    ''' <summary>
    ''' Fills or empties the receive quantities of all rows at once, stopping at the first row whose
    ''' type column (2) is blank. Checking moves each balance into the receive column and ticks the
    ''' row; unchecking moves the receive quantity back into the balance and unticks it. For
    ''' example, balance 30 and receive 0 become receive 30.00 and balance 0, and unchecking
    ''' restores balance 30.00.
    ''' </summary>
    Private Sub chkAuto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAuto.CheckedChanged
        Dim FabPer As Double
        If chkAuto.Checked = False Then
            grdDetails.Col = 2
            grdDetails.Row = 1
            Do While Trim(grdDetails.Text) <> ""
                grdDetails.Col = COLRECNOW
                FabPer = Val(grdDetails.Text)
                grdDetails.Text = 0
                grdDetails.Col = COLBALQTY
                grdDetails.Text = Format(Val(grdDetails.Text) + Val(FabPer), "#0.00")

                blnlostfocus = True
                grdDetails.Col = COLSEL
                grdDetails.Value = 0
                blnlostfocus = False
                grdDetails.Row = grdDetails.Row + 1
                grdDetails.Col = COLTYPE
            Loop
        Else
            grdDetails.Col = 2
            grdDetails.Row = 1
            Do While Trim(grdDetails.Text) <> ""
                grdDetails.Col = COLBALQTY
                FabPer = Val(grdDetails.Text)

                grdDetails.Text = 0
                grdDetails.Col = COLRECNOW
                grdDetails.Text = Format(Val(FabPer) + Val(grdDetails.Text), "#0.00")

                blnlostfocus = True
                grdDetails.Col = COLSEL
                grdDetails.Value = 1
                blnlostfocus = False
                grdDetails.Row = grdDetails.Row + 1
                grdDetails.Col = COLTYPE
            Loop

        End If
    End Sub


    ''' <summary>
    ''' Runs each time the form is activated. It rereads the financial year used by the save header
    ''' and keeps the two key columns hidden at width 0.
    ''' </summary>
    Private Sub frmOthReceipt_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Finyear = gblParameterValue("FinYear", gblCompDet.CompanyId)
        With grdDetails
            .set_ColWidth(COLTRIMID, 0)
            .set_ColWidth(COLPOSLNO, 0)
        End With
        txtVendor.Focus()
    End Sub

    Private Sub txtDcNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDcNo.LostFocus
        Call DisposeError()
    End Sub

    ''' <summary>
    ''' Emptying the PO text drops its id, so a later lookup or save sees no PO.
    ''' </summary>
    Private Sub txtPoNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPoNo.KeyUp
        If Len(txtPoNo.Text) = 0 Then
            txtPoNo.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Acts as a toggle. With a company chosen, a click clears it to "For All Companies" with an
    ''' empty id, so the lookups drop the company filter and Valid_ToSave skips the past-date limit.
    ''' With none chosen, it opens the company search.
    ''' </summary>
    Private Sub lblCompany_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblCompany.LinkClicked
        If Val(lblCompany.Tag) <> 0 Then
            lblCompany.Text = ""
            lblCompany.Tag = ""
            lblCompany.Text = "For All Companies"
            Exit Sub
        End If
        CompanyHelp()
    End Sub
    ''' <summary>
    ''' Opens the company search and copies the choice only when one was made.
    ''' </summary>
    Private Sub CompanyHelp()
        Dim Result As New clsGblSearch.CompanyType
        Dim Obj As New clsGblSearch
        Result = Obj.CompanyHelp()
        If Result.Ret = True Then
            lblCompany.Text = Trim(Result.Company)
            lblCompany.Tag = (Val(Result.CompanyId))
        End If

    End Sub

    ''' <summary>
    ''' Key releases in the grid are forwarded to the form's key handler so the function-key
    ''' shortcuts also work while editing cells.
    ''' </summary>
    Private Sub grdDetails_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyUpEvent) Handles grdDetails.KeyUpEvent
        Dim evtae As New KeyEventArgs(CType(e.keyCode, System.Windows.Forms.Keys))
        frmOthReceipt_KeyDown(sender, evtae)
    End Sub
    ''' <summary>
    ''' Picks the unit. Its type id goes into txtUnit.Tag and its goods type into lblGoods.Tag, and
    ''' both serve as filters in the PO and receipt lookups.
    ''' </summary>
    Private Sub PurUnitHelp()
        Dim obj As New clsGblSearch
        Dim result As New clsGblSearch.FabPurUnitType
        result = obj.FabPurUnit(Trim(txtUnit.Text))
        If result.Ret = True Then
            txtUnit.Text = Trim(result.UnitName)
            lblGoods.Tag = Trim(result.Type)
            txtUnit.Tag = Val(result.TypeId)
        End If
    End Sub

    Private Sub txtUnit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUnit.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            PurUnitHelp()
        End If
    End Sub

    Private Sub lblGoods_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGoods.Click
        ' Clicking the goods label also opens the unit search.
        PurUnitHelp()
    End Sub

    ''' <summary>
    ''' Clearing the unit text clears its id, so the lookups then ask for a unit.
    ''' </summary>
    Private Sub txtUnit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUnit.KeyUp
        If Len(txtUnit.Text) = 0 Then
            txtUnit.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the balance while the receive column (6) is typed: balance = column 4 - (column 6
    ''' + column 5). The local names don't match the columns: AlRec holds the order quantity and
    ''' RecDate the amount already received. With order 100, already received 40 and 25 typed, the
    ''' balance is 100 - (25 + 40) = 35.
    ''' </summary>
    Private Sub grdDetails_EditChange(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_EditChangeEvent) Handles grdDetails.EditChange
        Dim TtlRec As Double = 0
        grdDetails.Row = grdDetails.ActiveRow
        Select Case grdDetails.ActiveCol
            Case 6
                Dim VQty As Double
                Dim AlRec As Double
                Dim RecDate As Double
                Dim balqty As Double
                grdDetails.Col = 6
                VQty = Val(grdDetails.Text)
                grdDetails.Col = 4
                AlRec = Val(grdDetails.Text)
                grdDetails.Col = 5
                RecDate = Val(grdDetails.Text)

                grdDetails.Col = 7
                balqty = Val(AlRec)
                grdDetails.Text = Val(balqty - (VQty + RecDate))


        End Select

    End Sub

End Class
