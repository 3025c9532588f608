' Performs order transfers and color transfers from the report selection form, with the form's Tag
' choosing the mode ("OT" or "CT"). A Change click validates the inputs. TransferReason then asks
' for confirmation and a reason, builds a one-row log table through CreateHeaderTable_New and
' LoadHeadervalues, and sends it as XML to a logging procedure. Only when that succeeds does the
' web service perform the order or color transfer. Text boxes keep selected ids in their Tag,
' where zero or blank means nothing is chosen, and key and link handlers open search dialogs to
' fill them. A link handler also works out planned per-day output against actual quantities for
' the selected order.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Target.WovenServ



Partial Public Class FrmReportSel

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds an empty table named tbldellog with eight string columns. The names must match what
    ''' LoadHeadervalues writes, because DataRow.Item throws on an unknown column.
    ''' </summary>
    Public Function CreateHeaderTable_New() As DataTable
        Dim headDT As New DataTable("tbldellog")
        With headDT
            .Columns.Add("UserName", System.Type.GetType("System.String"))
            .Columns.Add("FormName", System.Type.GetType("System.String"))
            .Columns.Add("TranDesc", System.Type.GetType("System.String"))
            .Columns.Add("Machine", System.Type.GetType("System.String"))
            .Columns.Add("Remarks", System.Type.GetType("System.String"))
            .Columns.Add("ReadFlag", System.Type.GetType("System.String"))
            .Columns.Add("ReadUser", System.Type.GetType("System.String"))
            .Columns.Add("Reason", System.Type.GetType("System.String"))

        End With
        Return headDT
    End Function

    ''' <summary>
    ''' Adds one row describing the pending transfer to HeadDt. It relies on StrReason already being
    ''' set by TransferReason. For a form Tag other than "OT" or "CT", TranDesc, Remarks and
    ''' FormName are left as DBNull.
    ''' </summary>
    Public Function LoadHeadervalues(ByRef HeadDt As DataTable)
        Dim Hrow As DataRow
        Dim strRemarks As String
        Hrow = HeadDt.NewRow
        Hrow.Item("UserName") = gblUserDet.strUserName
        ' For an order transfer, Remarks holds only the parts that change. With a blank new
        ' company and a filled new buyer, the text starts with a space, which the Trim below
        ' removes.
        If Me.Tag = "OT" Then
            Hrow.Item("TranDesc") = "IPONO:" & TxtIpono.Text & "   OrderNo:" & TxtOrderNo.Text
            strRemarks = ""
            If Not Trim(txtNewCompany.Text) = "" Then
                strRemarks = "OldCompany:" & txtCompany.Text & " NewCompany:" & txtNewCompany.Text
            End If
            ' If both a new company and a new buyer are entered, the buyer change is appended to
            ' the company text, so Remarks keeps both.
            If Not Trim(txtNewBuyer.Text) = "" Then
                strRemarks = strRemarks & " OldBuyer:" & txtBuyerName.Text & " NewBuyer:" & txtNewBuyer.Text
            End If
            Hrow.Item("Remarks") = Trim(strRemarks)
            Hrow.Item("FormName") = "Order Transfer "
        ElseIf Me.Tag = "CT" Then
            Hrow.Item("TranDesc") = "IPONO:" & TxtIpono.Text & "   OrderNo:" & TxtOrderNo.Text
            ' In color mode the two "new" text boxes are reused for the old and new color, so the
            ' old color comes from txtNewCompany.
            Hrow.Item("Remarks") = "OldColor:" & txtNewCompany.Text & "   NewColor:" & txtNewBuyer.Text
            Hrow.Item("FormName") = "Color Transfer "
        End If
        Hrow.Item("Machine") = System.Environment.MachineName
        Hrow.Item("ReadFlag") = "N"
        Hrow.Item("ReadUser") = ""
        Hrow.Item("Reason") = StrReason

        HeadDt.Rows.Add(Hrow)
    End Function

    ''' <summary>
    ''' Dispatches by mode. In both modes the log write inside TransferReason comes before the
    ''' update, so a declined confirmation or a failed log stops the transfer. After an update, the
    ''' form and the new-value boxes are cleared whatever the service returned.
    ''' </summary>
    Private Sub CmdChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdChange.Click
        Select Case Me.Tag
            Case "OT"
                If ChangeValidate() = False Then Exit Sub
                If TransferReason() = False Then Exit Sub
                ' The ids come from the Tags set by the search dialogs, and ChangeValidate has
                ' already required each of them to be nonzero.
                UpdateChange(Val(txtNewCompany.Tag), Val(txtNewBuyer.Tag), Val(Me.TxtIpono.Text))
                Me.Clear()
                Change_Clear()
            Case "CT"
                ' TxtOrderNo.Tag holds the order id picked for the IPO number. Val of an empty Tag
                ' gives 0, which means nothing is selected.
                If Val(TxtOrderNo.Tag) = 0 Then
                    MsgBox("Please Select IPONO")
                    TxtIpono.Focus()
                    Exit Sub
                End If
                If Trim(txtNewCompany.Text) = "" Then
                    MsgBox("Please Enter Old Color")
                    txtNewCompany.Focus()
                    Exit Sub
                End If
                If Trim(txtNewBuyer.Text) = "" Then
                    MsgBox("Please Enter New Color")
                    txtNewBuyer.Focus()
                    Exit Sub
                End If
                If TransferReason() = False Then Exit Sub
                UpdateColorTransfer(Val(TxtOrderNo.Tag), Trim(txtNewCompany.Text), Trim(txtNewBuyer.Text))
                Me.Clear()
                Change_Clear()
        End Select

    End Sub
    ''' <summary>
    ''' Returns False when the user answers No (the function's default value), when the log
    ''' procedure reports an error, or when the call throws. It returns True only after the log row
    ''' is saved.
    ''' </summary>
    Public Function TransferReason() As Boolean
        If MsgBox("Do U Want Transfer? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
            Exit Function
        End If

        ' Repeats until a non-empty reason is typed. InputBox returns an empty string on Cancel,
        ' so Cancel just brings the prompt back.
        Do
            StrReason = InputBox("Enter Transfer Reason", "Reason", "")
            If StrReason = "" Then
                MsgBox("Transfer Reason Should be Enter !", MsgBoxStyle.Information, Me.Text)
            End If
        Loop While StrReason = ""

        Dim svc As New WovenService
        Dim ds As DataSet = New DataSet
        Dim strMsg As String

        '***** <header> Information
        Dim HeadDT As DataTable
        ' StrReason must be set before this point, because LoadHeadervalues copies it into the
        ' Reason column.
        HeadDT = CreateHeaderTable_New()
        LoadHeadervalues(HeadDT)
        ds.Tables.Add(HeadDT)

        Dim Param1 As SqlParameter = New SqlParameter
        Param1.ParameterName = "@HeaderDoc"
        Param1.DbType = WovenServ.DbType.String
        ' The header table is sent as the DataSet's XML, with each row as an element named
        ' tbldellog.
        Param1.Value = ds.GetXml

        Dim Param2 As SqlParameter = New SqlParameter
        Param2.ParameterName = "@TranNO"
        Param2.DbType = WovenServ.DbType.Int32
        ' Zero is passed as the transaction number.
        Param2.Value = 0

        Dim Params(1) As SqlParameter
        Params(0) = Param1
        Params(1) = Param2

        Try
            If svc Is Nothing Then
                svc = New WovenService
            End If
            strMsg = svc.ExecuteProcedure("MsaveDelhistory", Params)
            ' The service reports failure through its returned text. Any message containing
            ' "Error:" counts as a failed save even though no exception was raised.
            If strMsg.IndexOf("Error:") >= 0 Then
                MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
                Return False
            End If

        Catch ex As Exception
            strMsg = ex.Message
            MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' A blank reply from the service means success, and any other text is shown as the error.
    ''' </summary>
    Public Sub UpdateColorTransfer(ByVal orderid As Integer, ByVal oldcol As String, ByVal newcol As String)
        Dim M_strValue As String
        Dim M_Svc As New WovenService
        M_strValue = M_Svc.ColorTranfer(orderid, oldcol, newcol)
        If Trim(M_strValue) = "" Then
            MsgBox("Record Transfered", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(M_strValue, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub
    ''' <summary>
    ''' Checks the selected ids in order and stops at the first missing one, focusing that box. Exit
    ''' Function leaves the default False. Both the new company and the new buyer are required here.
    ''' </summary>
    Private Function ChangeValidate() As Boolean
        If Val(TxtOrderNo.Tag) = 0 Then
            MsgBox("Please Select the Order No", MsgBoxStyle.Critical, Me.Text)
            TxtOrderNo.Focus()
            Exit Function
        End If
        If Val(txtCompany.Tag) = 0 Then
            txtCompany.Focus()
            MsgBox("Please Select the Company", MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End If
        If Val(txtBuyerName.Tag) = 0 Then
            txtBuyerName.Focus()
            MsgBox("Please Select Buyer", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        If Val(txtNewCompany.Tag) = 0 Then
            txtNewCompany.Focus()
            MsgBox("Please Select the New Company", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        If Val(txtNewBuyer.Tag) = 0 Then
            txtNewBuyer.Focus()
            MsgBox("Please Select the New Buyer ", MsgBoxStyle.Information, Me.Text)

            Exit Function
        End If
        Return True
    End Function
    ''' <summary>
    ''' Resets the text and Tag of the two new-value boxes, so a later ChangeValidate treats them as
    ''' unselected.
    ''' </summary>
    Private Function Change_Clear()
        txtNewCompany.Text = ""
        txtNewCompany.Tag = ""
        txtNewBuyer.Text = ""
        txtNewBuyer.Tag = ""
    End Function

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Clear()
        Change_Clear()
    End Sub

    ''' <summary>
    ''' Uses the same success rule as UpdateColorTransfer: a blank reply means the order moved to
    ''' the new company and buyer.
    ''' </summary>
    Private Function UpdateChange(ByVal lngCompanyId As Long, ByVal lngBuyerId As Long, ByVal lngIpono As Long) As Object
        Dim M_strValue As String
        Dim M_Svc As New WovenService
        M_strValue = M_Svc.OrderTranfer(Val(lngCompanyId), Val(lngBuyerId), Val(lngIpono))
        If Trim(M_strValue) = "" Then

            MsgBox("Record Transfered", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(M_strValue, MsgBoxStyle.Critical, Me.Text)
        End If
    End Function
    ''' <summary>
    ''' The link opens the search only while no company is chosen. To pick another, the box must
    ''' first be emptied, which clears its Tag through the KeyUp handler.
    ''' </summary>
    Private Sub lilblNewCompany_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lilblNewCompany.LinkClicked
        If Val(txtNewCompany.Tag) = 0 Then
            NewCompanyHelp()
        End If
    End Sub
    Private Sub lilblNewBuyer_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lilblNewBuyer.LinkClicked
        If Val(txtNewBuyer.Tag) = 0 Then
            NewBuyerHelp()
        End If
    End Sub
    Private Sub txtNewCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNewCompany.KeyDown
        ' In color mode, Enter or F2 opens the IPO search instead of the company search, because
        ' this box holds the old color there.
        If Val(txtNewCompany.Tag) = 0 And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2) Then
            If Me.Tag = "CT" Then
                ShipIPOHelp()
            Else
                NewCompanyHelp()
            End If
        End If
    End Sub
    Private Sub txtNewCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNewCompany.KeyUp
        ' Emptying the text drops the stored id, so a cleared box cannot keep an old selection.
        If Trim(txtNewCompany.Text) = "" Then
            txtNewCompany.Tag = ""
        End If
    End Sub
    Private Sub txtNewBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNewBuyer.KeyDown
        ' The new-buyer box has no search in color mode, so the new color is typed freely.
        If Me.Tag = "CT" Then
            Exit Sub
        End If
        If Val(txtNewBuyer.Tag) = 0 And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2) Then
            NewBuyerHelp()
        End If
    End Sub
    Private Sub txtNewBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNewBuyer.KeyUp
        If Trim(txtNewBuyer.Text) = "" Then
            txtNewBuyer.Tag = ""
        End If
    End Sub
    Private Sub NewBuyerHelp()
        Dim resType As clsGblSearch.BuyerType
        Dim objGblSearch As New clsGblSearch

        ' The box is filled only when the search returned a choice (Ret True); otherwise its text
        ' and Tag stay as they were.
        resType = objGblSearch.BuyerHelp(Trim(txtNewBuyer.Text), True, 0)
        If resType.Ret = False Then Exit Sub
        txtNewBuyer.Text = resType.Buyer
        txtNewBuyer.Tag = resType.BuyerId
    End Sub

    Private Sub NewCompanyHelp()
        Dim resType As New clsGblSearch.CompanyType
        Dim objGblSearch As New clsGblSearch
        resType = objGblSearch.CompanyHelp(Trim(txtNewCompany.Text))
        If resType.Ret = True Then
            txtNewCompany.Text = Trim(resType.Company)
            ' Focus moves to the buyer box only when it is enabled, since focusing a disabled
            ' control has no effect.
            txtNewCompany.Tag = Val(resType.CompanyId)
            If txtNewBuyer.Enabled = True Then txtNewBuyer.Focus()
        End If
    End Sub

    Private Sub TxtIpono_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtIpono.TextChanged

    End Sub

''' <summary>
''' Compares planned daily output with actual production for the selected order. The ProdQty result
''' is read as follows: table 0 holds actual rows with ProdDt and TotQty, table 1 holds the plan's
''' per-day quantity and start and end dates, and an optional table 2 holds the efficiency list.
''' Fewer than two tables means the order is not planned.
''' </summary>
Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            Dim flag As Boolean = False
            Dim WorkProg() As Integer
            Dim StrProEfficiency As String
            Dim ProEfficiencySplit() As String

            Dim StrHeading As String
            Dim Prodf() As String
            Dim ExFact() As Integer
            Dim dsActProg As DataSet
            Dim i, PriProgSum As Integer
            Dim PlanStartdt, PlanEndDt As Date

            If Val(TxtOrderNo.Tag) = 0 Then
                MsgBox("Please Select An IPO NO !", MsgBoxStyle.Exclamation, Me.Text)
                TxtIpono.Focus()
                Exit Sub
            End If
            dsActProg = New DataSet
            dsActProg = ProdQty(Val(TxtOrderNo.Tag), 4)
            If dsActProg.Tables.Count < 2 Then
                MsgBox("Not Planned  !", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            Else
                PriProgSum = dsActProg.Tables(1).Rows(0)("PerDayProd")
                PlanStartdt = dsActProg.Tables(1).Rows(0)("PlanStartDt")
                PlanEndDt = dsActProg.Tables(1).Rows(0)("PlanEndDt")
            End If

            StrProEfficiency = ""
            If Not dsActProg Is Nothing Then
                If dsActProg.Tables.Count > 2 Then
                    If dsActProg.Tables(2).Rows.Count >= 1 Then
                        StrProEfficiency = dsActProg.Tables(2).Rows(0)("ProEfficiency")
                    End If

                End If
            End If

            ' ProEfficiency is a dash-separated list of percentages for successive sewing days. An
            ' empty string gives none, so every day is padded.
            ProEfficiencySplit = StrProEfficiency.Split("-")

            ' Splitting an empty string still gives one empty element, so the count is forced to 0
            ' and treated as no values. Each of the first five positions beyond the count is then
            ' set to 100.
            Dim SplitLength As Integer = IIf(StrProEfficiency = "", 0, ProEfficiencySplit.Length)
            If SplitLength < 5 Then ReDim Preserve ProEfficiencySplit(4)
            For i = SplitLength To 4
                ProEfficiencySplit(i) = "100"
            Next

            Prodf = GetSewingDates(PlanStartdt, PlanEndDt)
            ReDim WorkProg(Prodf.Length - 1)

            ' Days 0 to 3 use their own percentage and every later day uses the fifth. For
            ' example, PerDayProd 200 with "90-95" gives 180 and 190, then 200 from day 2 on.
            ' Integer division truncates, so 333 at 95 gives 31635 \ 100 = 316.
            For i = 0 To Prodf.Length - 1
                Select Case i
                    Case 0
                        WorkProg(i) = (PriProgSum * Val(ProEfficiencySplit(0))) \ 100
                    Case 1
                        WorkProg(i) = (PriProgSum * Val(ProEfficiencySplit(1))) \ 100
                    Case 2
                        WorkProg(i) = (PriProgSum * Val(ProEfficiencySplit(2))) \ 100
                    Case 3
                        WorkProg(i) = (PriProgSum * Val(ProEfficiencySplit(3))) \ 100
                    Case Else
                        WorkProg(i) = (PriProgSum * Val(ProEfficiencySplit(4))) \ 100
                End Select
            Next

            ReDim ExFact(Prodf.Length - 1)

            If dsActProg Is Nothing Then
                For i = 0 To ExFact.Length - 1
                    ExFact(i) = 0
                Next
            Else
                If dsActProg.Tables.Count = 0 Then
                    For i = 0 To ExFact.Length - 1
                        ExFact(i) = 0
                    Next
                Else
                    ' For each sewing date, scans the actual rows for the same ProdDt and takes
                    ' its TotQty. ExFact starts at zero from ReDim, so a date with no matching row
                    ' keeps 0.
                    For FR As Integer = 0 To ExFact.Length - 1
                        For j As Integer = 0 To dsActProg.Tables(0).Rows.Count - 1
                            If Prodf.Length = j Then Exit For
                            If CDate(Prodf(FR)) = dsActProg.Tables(0).Rows(j)("ProdDt") Then
                                ExFact(FR) = dsActProg.Tables(0).Rows(j)("TotQty")
                                flag = True
                                Exit For
                            End If
                        Next
                        If flag = False Then
                            ExFact(FR) = 0
                        End If
                    Next

                End If
            End If

            ' The heading joins the order number with the style and article number, separated by a
            ' slash.
            StrHeading = "Planned Vs Actual For Order No: " & TxtOrderNo.Text & "   Style/ArtNo: " & TxtStyle.Text & "/" & TxtArtNo.Text

        Catch ex As Exception
            ' Any exception in the calculation is shown as a plain message, and the click handler
            ' returns without passing it on.
            MsgBox(ex.Message)
        End Try
    End Sub


End Class
