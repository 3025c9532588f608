' Drives the toolbar, function keys and lookups of the trim receipt form. Each action sets the
' shared OpType and switches which header fields and which grid are editable. Printing asks the
' print-settings form for DOS or Crystal output, fetches a dataset from a web-service stored
' procedure and hands a loaded report to PS.Process. Deleting first checks the grid for QC-marked
' rows, then asks for a reason and logs it through a history procedure, and only then deletes the
' receipt. The form is reset through Init only when the delete call returns an empty string.
Option Strict Off
Option Explicit On

Imports System.Xml
Partial Public Class frmTrimReceipt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the form to its idle state: OpType is emptied, fields are cleared, header and grid
    ''' are disabled, and then only vendor, unit, PO number and GR number are re-enabled. It also
    ''' reloads TrimRecAllow for the current company from the parameter table.
    ''' </summary>
    Private Sub Init()
        OpType = ""
        ClearText()
        Ena_Head(False)
        Ena_Det(False)
        ' These must come after Ena_Head(False), which disables the same controls; swapping the
        ' order would leave every header field locked.
        txtVendor.Enabled = True
        txtUnit.Enabled = True
        lblUnit.Enabled = True
        txtPoNo.Enabled = True
        txtGrNo.Enabled = True
        grpConvert.Visible = False
        grpConvert1.Visible = False
        TrimRecAllow = gblParameterValue("TrimRecAllow", gblCompDet.CompanyId)
        PanFix.Visible = False
        ToolbarWhenLoad(tbrGeneral)
        txtVendor.Focus()
        OptGeneral.Checked = True

    End Sub

    ''' <summary>
    ''' Receipt and DC dates default to today. Unit fields are refilled from gblUnitDet, so a
    ''' cleared form still carries the user's current unit.
    ''' </summary>
    Private Sub ClearText()
        txtVendor.Text = "" : txtVendor.Tag = ""
        txtPoNo.Text = "" : txtPoNo.Tag = ""
        txtPoDt.Text = ""
        txtReqdelDt.Text = ""
        txtRecDt.Text = Today
        txtDcDt.Text = Today
        txtGrNo.Text = "" : txtGrNo.Tag = ""
        txtDcNo.Text = ""
        txtRemarks.Text = ""
        txtOrdQty.Text = ""
        txtActRecQty.Text = ""
        txtBalQty.Text = ""
        txtUnit.Text = "" : txtUnit.Tag = "" : lblUnit.Tag = ""
        ' txtUnit.Tag holds the numeric TypeId (Val gives 0 for an empty or non-numeric value) and
        ' lblUnit.Tag holds the trimmed type text; the clears on the line above are overwritten
        ' here.
        txtUnit.Text = Trim(gblUnitDet.UnitName) : txtUnit.Tag = Val(gblUnitDet.TypeId) : lblUnit.Tag = Trim(gblUnitDet.Type)
        ' Setting MaxRows to 0 removes every detail row, which also makes Valid_ToDelete and
        ' DeleteDet loop zero times.
        grdDetails.MaxRows = 0
    End Sub

    ''' <summary>
    ''' Toggles the editable header fields together; PO date, required delivery date and DC number
    ''' are not touched here and keep whatever state they had.
    ''' </summary>
    Private Sub Ena_Head(ByVal Ena As Boolean)
        txtVendor.Enabled = Ena
        txtUnit.Enabled = Ena
        lblUnit.Enabled = Ena
        txtPoNo.Enabled = Ena
        txtGrNo.Enabled = Ena
        txtRecDt.Enabled = Ena
        txtDcDt.Enabled = Ena
        txtRemarks.Enabled = Ena
    End Sub

    Private Sub Ena_Det(ByVal Ena As Boolean)
        grdDetails.Enabled = Ena
    End Sub

    ''' <summary>
    ''' Maps keys to toolbar button indexes: F1 to 0, F3 to 1, F6 to 2, F9 to 4, F5 to 5, F8 to 7
    ''' and F7 to 9. A key fires only while its button is visible, so the keys follow whatever the
    ''' ToolbarWhen routines have shown.
    ''' </summary>
    Private Sub frmTrimReceipt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            If tbrGeneral.Buttons(0).Visible = True Then tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(0)))
        End If
        If e.KeyCode = Keys.F3 Then
            If tbrGeneral.Buttons(1).Visible = True Then tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(1)))
        End If
        If e.KeyCode = Keys.F5 Then
            If tbrGeneral.Buttons(5).Visible = True Then tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(5)))
        End If
        If e.KeyCode = Keys.F6 Then
            If tbrGeneral.Buttons(2).Visible = True Then tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(2)))
        End If
        If e.KeyCode = Keys.F8 Then
            If tbrGeneral.Buttons(7).Visible = True Then tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(7)))
        End If
        If e.KeyCode = Keys.F9 Then
            If tbrGeneral.Buttons(4).Visible = True Then tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(4)))
        End If
        If e.KeyCode = Keys.F7 Then
            If tbrGeneral.Buttons(9).Visible = True Then tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(9)))
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on the button's Tag string; a Tag matching no case does nothing.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                OpType = "New"
                ClearText()
                Ena_Head(True)
                Ena_Det(True)
                ' In add mode PO date and required delivery date stay read-only, and the GR number
                ' is locked while the rest of the header opens.
                txtPoDt.Enabled = False
                txtReqdelDt.Enabled = False
                txtGrNo.Enabled = False
                txtVendor.Enabled = True
                ToolbarWhenAdd(tbrGeneral)
                txtVendor.Focus()
            Case "Edit"
                OpType = "Edit"
                ' Edit keeps vendor, unit, PO and GR locked so the receipt's identity cannot
                ' change; only dates, remarks and the grid open.
                Ena_Head(False)
                Ena_Det(True)
                txtRecDt.Enabled = True
                txtDcDt.Enabled = True
                txtRemarks.Enabled = True
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                ' OpType is set before the confirmation, so answering No still leaves OpType as
                ' "Delete".
                OpType = "Delete"
                If MsgBox("Do U Want Delete? ", MsgBoxStyle.YesNo, Text) = vbNo Then Exit Sub
                Delete()
            Case "Exit" : Me.Close()
            Case "Save" : Save()
            Case "Mode"
                ' Mode discards the current entry only after a Yes answer, then Init resets the
                ' fields and toolbar.
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Text) = vbNo Then Exit Sub
                Init()
            Case "Print" : Print()
            Case "Help" : GrHelp()

        End Select
    End Sub

    Private Function Print()
        Try

            ' The general option uses the "TrimGen" report set, and the other option uses
            ' "TrimReg". DOS and Crystal map to different routines in each set.
            If OptGeneral.Checked = True Then


                ' Both branches use the same format and window settings; only ReportName differs,
                ' and it picks which report set the dialog offers.
                PS.ReportFormat = frmPrintSetting.Format.Both
                PS.TypeOfWindows = frmPrintSetting.WindowsType.Crystal
                PS.ReportName = "TrimGen"

                If PS.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Select Case PS.TypeOfReport
                        Case frmPrintSetting.ReportType.DOS
                            PrintTrimGenReceipt()
                        Case frmPrintSetting.ReportType.Crystal
                            DisplayReport2()
                    End Select
                End If
            Else
                PS.ReportFormat = frmPrintSetting.Format.Both
                PS.TypeOfWindows = frmPrintSetting.WindowsType.Crystal
                PS.ReportName = "TrimReg"

                If PS.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Select Case PS.TypeOfReport
                        Case frmPrintSetting.ReportType.DOS
                            PrintTrimReceipt()
                        Case frmPrintSetting.ReportType.Crystal
                            DisplayReport1()
                    End Select
                End If
            End If

        Catch ex As Exception
            ' Any exception from the dialog or the report routines is shown here and not rethrown.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Function

    ''' <summary>
    ''' Builds the register-style Crystal report for the current receipt. A result with fewer than
    ''' two tables is treated as no records, so the procedure's output is expected to carry at least
    ''' two tables.
    ''' </summary>
    Private Function DisplayReport1()
        Dim DsRep As New DataSet
        DsRep = GetRegDs1()
        If DsRep.Tables.Count < 2 Then
            MsgBox("Records not Found.", MsgBoxStyle.Information, Me.Text)
        Else


            ' Nothing is written or loaded unless CreateDirectory returns True.
            If CreateDirectory() = True Then

                Dim Rd As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                ' The item-wise check box chooses both the XML file name and the .rpt file, so the
                ' two always change together.
                If chkItemWise.Checked = True Then
                    DsRep.WriteXml(CryXmlPath & "\TrimReceiptItem.xml")
                    Rd.Load(CryFilePath & "\Receipt\TrimReceiptItem.rpt")
                Else
                    DsRep.WriteXml(CryXmlPath & "\TrimReceipt.xml")
                    Rd.Load(CryFilePath & "\Receipt\TrimReceipt.rpt")
                End If
                Dim ObjPv As CrystalDecisions.Shared.ParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                Dim ObjPvs As CrystalDecisions.Shared.ParameterValues = New CrystalDecisions.Shared.ParameterValues
                ObjPv.Value = gblUserName
                ObjPvs.Add(ObjPv)
                ' The report must declare a parameter named "UserName"; it receives gblUserName
                ' before PS.Process takes the document.
                Rd.DataDefinition.ParameterFields.Item("UserName").ApplyCurrentValues(ObjPvs)

                PS.Process(Rd)

            End If
        End If
    End Function

    ''' <summary>
    ''' Calls Sh_CryTrimRecPrint with two parameters and converts the XML result to a DataSet
    ''' through cnvtToDs.
    ''' </summary>
    Private Function GetRegDs1() As DataSet
        Dim WsAsh As New WovenServ.WovenService
        Dim XmlDoc As New XmlDocument
        Dim DsRep As New DataSet
        Dim Str As String

        Dim SqlParam(1) As WovenServ.SqlParameter
        Dim ParamTrader As New WovenServ.SqlParameter
        Dim ParamDetailed As New WovenServ.SqlParameter
        ParamTrader.ParameterName = "@RecNO"
        ParamTrader.DbType = WovenServ.DbType.Int64
        ' The receipt number comes from txtGrNo.Tag, not its Text; an empty Tag passes 0.
        ParamTrader.Value = Val(txtGrNo.Tag)

        ParamDetailed.ParameterName = "@ItemWise"
        ParamDetailed.DbType = WovenServ.DbType.String
        If chkItemWise.Checked Then
            ' The procedure receives the item-wise choice as a one-letter flag: "T" when checked,
            ' "F" otherwise.
            ParamDetailed.Value = "T"
        Else
            ParamDetailed.Value = "F"
        End If

        SqlParam(0) = ParamTrader
        SqlParam(1) = ParamDetailed

        ' The web-service result is turned into its OuterXml string and reparsed into an
        ' XmlDocument for cnvtToDs.
        Str = WsAsh.FillDatasetFromProcedure("Sh_CryTrimRecPrint", SqlParam).OuterXml
        XmlDoc.LoadXml(Str)
        DsRep = cnvtToDs(XmlDoc)

        Return DsRep
    End Function

    ''' <summary>
    ''' Same flow as DisplayReport1, but for the general receipt: one fixed XML file and report,
    ''' with no item-wise option.
    ''' </summary>
    Private Function DisplayReport2()
        Dim DsRep As New DataSet
        DsRep = GetRegDs2()
        If DsRep.Tables.Count < 2 Then
            MsgBox("Records not Found.", MsgBoxStyle.Information, Me.Text)
        Else
            If CreateDirectory() = True Then

                DsRep.WriteXml(CryXmlPath & "\TrimGenRec.xml")
                Dim Rd As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                Rd.Load(CryFilePath & "\Receipt\TrimGenReceipt.rpt")


                Dim ObjPv As CrystalDecisions.Shared.ParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                Dim ObjPvs As CrystalDecisions.Shared.ParameterValues = New CrystalDecisions.Shared.ParameterValues
                ObjPv.Value = gblUserName
                ObjPvs.Add(ObjPv)
                Rd.DataDefinition.ParameterFields.Item("UserName").ApplyCurrentValues(ObjPvs)
                PS.Process(Rd)

            End If
        End If
    End Function

    Private Function GetRegDs2() As DataSet
        Dim WsAsh As New WovenServ.WovenService
        Dim XmlDoc As New XmlDocument
        Dim DsRep As New DataSet
        Dim Str As String

        Dim SqlParam(0) As WovenServ.SqlParameter
        Dim ParamTrader As New WovenServ.SqlParameter

        ParamTrader.ParameterName = "@RecNO"
        ParamTrader.DbType = WovenServ.DbType.Int64
        ParamTrader.Value = Val(txtGrNo.Tag)


        SqlParam(0) = ParamTrader
        Str = WsAsh.FillDatasetFromProcedure("Sh_CryTrimGenRecPrint", SqlParam).OuterXml

        XmlDoc.LoadXml(Str)
        DsRep = cnvtToDs(XmlDoc)

        Return DsRep
    End Function

    Public Function CreateHeaderTable() As DataTable
        Dim TblHead As New DataTable("tbldellog")
        With TblHead
            .Columns.Add("UserName", Type.GetType("System.String"))
            .Columns.Add("FormName", Type.GetType("System.String"))
            .Columns.Add("TranDesc", Type.GetType("System.String"))
            .Columns.Add("Machine", Type.GetType("System.String"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
            .Columns.Add("ReadFlag", Type.GetType("System.String"))
            .Columns.Add("ReadUser", Type.GetType("System.String"))
            .Columns.Add("Reason", Type.GetType("System.String"))
        End With
        Return TblHead
    End Function

    ''' <summary>
    ''' Adds one log row built from the form's current text. StrReason must be set before the call,
    ''' as Delete does. For example, GR "125" and vendor "X" give TranDesc "RecNo:125 Vendor:X".
    ''' </summary>
    Public Function LoadHeadervalues(ByRef HeadDt As DataTable)
        Dim Row As DataRow
        Row = HeadDt.NewRow
        Row("UserName") = gblUserDet.strUserName
        Row("FormName") = "TrimRec-Reg"
        Row("TranDesc") = "RecNo:" & txtGrNo.Text & " Vendor:" & txtVendor.Text
        Row("Machine") = Environment.MachineName
        Row("Remarks") = "Rec Dt:" + txtRecDt.Text + " DcNo:" + txtDcNo.Text + " PoNo:" + txtPoNo.Text
        ' New log rows start unread: ReadFlag "N" and an empty ReadUser.
        Row("ReadFlag") = "N"
        Row("ReadUser") = ""
        Row("Reason") = StrReason
        HeadDt.Rows.Add(Row)
    End Function

    ''' <summary>
    ''' Order matters: the QC check, then a required reason, then the history log, then the actual
    ''' delete; a failure in the log step stops before anything is deleted.
    ''' </summary>
    Private Sub Delete()
        If Not Valid_ToDelete() Then Exit Sub
        Dim DsHead As DataSet
        Dim DtHead As DataTable
        Dim ObjSave As New WovenServ.WovenService
        Dim ObjWs As New WovenServ.WovenService
        ' Loops until a non-empty reason is typed; InputBox returns an empty string on Cancel too,
        ' so Cancel does not leave the loop.
        While True
            StrReason = InputBox("Enter Reason", "Reason", "")
            If StrReason = "" Then
                MsgBox("Reason Should be Enter !", MsgBoxStyle.Information, Me.Text)
            Else
                Exit While
            End If
        End While

        DsHead = New DataSet
        DtHead = CreateHeaderTable()
        LoadHeadervalues(DtHead)
        DsHead.Tables.Add(DtHead)

        Dim [ParamArray](1) As WovenServ.SqlParameter
        Dim Str As String
        Dim Param() As WovenServ.SqlParameter
        Dim HeadParam As WovenServ.SqlParameter

        HeadParam = New WovenServ.SqlParameter
        HeadParam.ParameterName = "@HeaderDoc"
        HeadParam.DbType = WovenServ.DbType.String
        HeadParam.Value = DsHead.GetXml

        Dim TranNO As New WovenServ.SqlParameter
        TranNO.ParameterName = "@TranNO"
        TranNO.DbType = WovenServ.DbType.Int32
        ' @TranNO is sent as 0 with the header XML.
        TranNO.Value = 0

        [ParamArray](0) = HeadParam
        [ParamArray](1) = TranNO
        Param = [ParamArray]
        Try
            If ObjWs Is Nothing Then
                ObjWs = New WovenServ.WovenService
            End If
            Str = ObjWs.ExecuteProcedure("MsaveDelhistory", Param)
            ' If the log call reports an error, the receipt is not deleted. If the call throws
            ' or returns nothing, the error is shown and the receipt is not deleted either.
            If Str.IndexOf("Error:") >= 0 Then MsgBox(Str, MsgBoxStyle.Critical, Me.Text) : Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        Try
            ' Both keys come from the Tags set by lookups, not from the text boxes; Val turns an
            ' empty Tag into 0.
            Dim GrNo As Long = Val(txtGrNo.Tag)
            Dim PoNo As Long = Val(txtPoNo.Tag)
            Dim Str1 As String = ObjSave.DeleteReceipt(GrNo, PoNo, 0)
            ' An empty string from DeleteReceipt means success; any other text is shown as the
            ' error and the form keeps its data.
            If Str1 = "" Then
                MsgBox("Deleted !", MsgBoxStyle.Information)
                Init()
            Else
                MsgBox(Str1, MsgBoxStyle.Critical, Me.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Blocks deletion when any grid row has a non-zero CellTag in the COLUNIT column, which the
    ''' message treats as QC pass already done. An empty grid passes.
    ''' </summary>
    Private Function Valid_ToDelete() As Boolean
        Dim Row As Integer
        For Row = 1 To grdDetails.MaxRows
            grdDetails.Row = Row
            grdDetails.Col = COLUNIT
            If Val(grdDetails.CellTag) <> 0 Then
                MsgBox("QcPass Alreayd Done,Can't Delete", MsgBoxStyle.Critical, Me.Text)
                Return False
            End If

        Next
        Valid_ToDelete = True
    End Function

    Private Sub txtVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown
        ' Enter or F2 in the vendor box opens the vendor lookup.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then VendorHelp()
    End Sub

    Private Sub VendorHelp()
        Dim StrCondition As String
        Dim Retnarration As String
        Dim ClsObje As New clsGblSearch
        Dim PartyDet As clsGblSearch.GenMasterType
        PartyDet = New clsGblSearch.GenMasterType
        ' StrCondition starts as Nothing, and += treats it as empty, so the condition becomes only
        ' the AccType filter for types T and P.
        StrCondition += " And AccType in ('T','P')"
        PartyDet = ClsObje.GeneralMaster(StrCondition, "Vendor Help", Trim(txtVendor.Text))
        txtVendor.Text = Trim(PartyDet.AccName)
        ' The chosen account's name goes to Text and its numeric id to Tag, which later code reads
        ' as the vendor key.
        txtVendor.Tag = Val(PartyDet.AccId)
        If txtPoNo.Enabled = True Then txtPoNo.Focus()
    End Sub

    ''' <summary>
    ''' For each grid row whose column 1 value is 0, it reverses the received quantity on the PO
    ''' detail line and gathers the row numbers. It then deletes those detail rows from the receipt.
    ''' </summary>
    Private Sub DeleteDet()
        Dim Str As String
        Dim ForQuery As String
        Dim cnt As Integer
        Dim Cnt1 As Integer
        Dim ObjWs As New WovenServ.WovenService
        Dim Row As Integer
        Dim PoSlNo As Integer
        Dim SpNo As Integer
        Dim RecQty As Double
        Dim ActRecQty As Double
        Dim WhereClause As String
        Dim Damage As Double
        Dim Tmpstr As String
        Dim ForQuery2 As String

        For Row = 1 To grdDetails.MaxRows
            With grdDetails
                .Row = Row
                .Col = 1
                If Val(.Text) = 0 Then

                    ForQuery = ForQuery & Row & ","

                    grdDetails.Row = Row
                    grdDetails.Col = 11
                    ' The received quantity is read from column 11, and the PO serial and spec
                    ' number from their named columns.
                    RecQty = Val(grdDetails.Text)

                    grdDetails.Col = COLPOSLNO
                    PoSlNo = Val(grdDetails.Text)

                    grdDetails.Col = COLSPNO
                    SpNo = Val(grdDetails.Text)

                    ' The PO line is matched on Val(txtPoNo.Text) and the row's PO serial, and the
                    ' quantities are subtracted from its running totals.
                    Str = "Update tblTrimPurDtl set  Received= Received -" & Val(RecQty) & ",ActReceived=ActReceived-" & Val(ActRecQty) & ",Damage=Damage - " & Val(Damage) & " Where PONo=" & Val(txtPoNo.Text) _
                            & " And POSLNO = " & Val(PoSlNo)


                    Tmpstr = ObjWs.ExecuteQuery(Trim(Str)).OuterXml

                    ForQuery2 = "Update tblTrimSpec Set Received=Received - "

                End If
            End With
        Next

        ' Drops the trailing comma: rows 2 and 5 give "2,5," and then "2,5".
        ForQuery = Mid(ForQuery, 1, Len(Trim(ForQuery)) - 1)
        ' Grid row numbers are used as RecSLNO values, and the receipt is keyed on
        ' Val(txtGrNo.Text) rather than its Tag.
        StrQuery = "Delete from tblTrimRecDtl where RecNo=" & Val(txtGrNo.Text) & " And RecSLNO in (" & ForQuery & ")"
        Str = ObjWs.ExecuteQuery(Trim(StrQuery)).OuterXml
    End Sub

End Class
