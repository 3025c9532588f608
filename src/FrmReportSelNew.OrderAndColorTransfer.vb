' Runs the order-transfer and color-transfer modes of the report selection form, chosen by the
' form's Tag ("OT" or "CT"); the txtNewCompany and txtNewBuyer boxes hold either the new company
' and buyer or the old and new color. CmdChange validates the input, then TransferReason asks for
' confirmation, stores a reason in the shared StrReason field, and saves a log row as XML through
' the WovenService. The log row is built by CreateHeaderTable_New and LoadHeadervalues, and the
' transfer is sent to the service only after that save succeeds; the form is then cleared. Lookup
' helpers put a name in a text box and the selected id in its Tag, where a Tag of 0 or blank means
' nothing is selected. A link also works out planned against actual daily production for the
' selected order.
Imports Microsoft.Office

Imports Target.WovenServ

Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmReportSelNew

    Inherits System.Windows.Forms.Form

#Region " Import tables for remove dulication "
    ''' <summary>
    ''' Builds an empty all-string table named "tbldellog" that holds one log row. The table and
    ''' column names become element names when the data set is turned into XML, so renaming any of
    ''' them changes what the stored procedure receives.
    ''' </summary>
    Public Function CreateHeaderTable_New() As DataTable

        Dim ds As New DataTable("tbldellog")
        With ds
            .Columns.Add("UserName", System.Type.GetType("System.String"))
            .Columns.Add("FormName", System.Type.GetType("System.String"))
            .Columns.Add("TranDesc", System.Type.GetType("System.String"))
            .Columns.Add("Machine", System.Type.GetType("System.String"))
            .Columns.Add("Remarks", System.Type.GetType("System.String"))
            .Columns.Add("ReadFlag", System.Type.GetType("System.String"))
            .Columns.Add("ReadUser", System.Type.GetType("System.String"))
            .Columns.Add("Reason", System.Type.GetType("System.String"))
        End With
        Return ds

    End Function


    ''' <summary>
    ''' Adds exactly one row to HeadDt. It reads StrReason, so it must run after TransferReason has
    ''' set it. If Tag is neither "OT" nor "CT", TranDesc, Remarks and FormName stay unset.
    ''' </summary>
    Public Function LoadHeadervalues(ByRef HeadDt As DataTable)
        Dim ro As DataRow
        ro = HeadDt.NewRow
        Dim StrRemarks As String
        ro("UserName") = gblUserDet.strUserName

        If Me.Tag = "OT" Then
            ro("TranDesc") = "IPONO:" & TxtIpono.Text & "   OrderNo:" & TxtOrderNo.Text
            StrRemarks = ""
            If Trim(txtNewCompany.Text) <> "" Then StrRemarks = "OldCompany:" & txtCompany.Text & " NewCompany:" & txtNewCompany.Text
            ' When both a new company and a new buyer are filled, the buyer change is appended to
            ' the company text, so Remarks keeps both.
            If Trim(txtNewBuyer.Text) <> "" Then StrRemarks = StrRemarks & " OldBuyer:" & txtBuyerName.Text & " NewBuyer:" & txtNewBuyer.Text

            ' Trim drops the leading space when only the buyer changed, so "OldBuyer:A NewBuyer:B"
            ' is stored instead of " OldBuyer:A NewBuyer:B".
            ro("Remarks") = Trim(StrRemarks)
            ro("FormName") = "Order Transfer "
        ElseIf Me.Tag = "CT" Then
            ro("TranDesc") = "IPONO:" & TxtIpono.Text & "   OrderNo:" & TxtOrderNo.Text
            ' In color-transfer mode the company box holds the old color and the buyer box holds
            ' the new color.
            ro("Remarks") = "OldColor:" & txtNewCompany.Text & "   NewColor:" & txtNewBuyer.Text
            ro("FormName") = "Color Transfer "
        End If
        ro("Machine") = System.Environment.MachineName
        ro("ReadFlag") = "N"
        ro("ReadUser") = ""
        ro("Reason") = StrReason
        HeadDt.Rows.Add(ro)

    End Function

#End Region

    ''' <summary>
    ''' In both modes the order is the same: check the input, log the reason, transfer, then clear.
    ''' A failed check, a declined confirmation or a failed log save stops the transfer before the
    ''' service is called.
    ''' </summary>
    Private Sub CmdChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdChange.Click
        Select Case Me.Tag
            Case "OT"
                If ChangeValidate() = False Then Exit Sub
                If TransferReason() = False Then Exit Sub
                ' The company and buyer Tags hold the ids chosen through the lookups. The third
                ' argument is the IPO number typed in TxtIpono, not the order id held in
                ' TxtOrderNo.Tag.
                UpdateChange(Val(txtNewCompany.Tag), Val(txtNewBuyer.Tag), Val(TxtIpono.Text))
                Clear()
                Change_Clear()
            Case "CT"
                ' Color transfer needs a selected order (a nonzero Tag) and both colors typed as
                ' free text. Each failed check shows a message, moves the focus and exits.
                If Val(TxtOrderNo.Tag) = 0 Then MsgBox("Please Select IPONO") : TxtIpono.Focus() : Exit Sub
                If Trim(txtNewCompany.Text) = "" Then MsgBox("Please Enter Old Color") : txtNewCompany.Focus() : Exit Sub
                If Trim(txtNewBuyer.Text) = "" Then MsgBox("Please Enter New Color") : txtNewBuyer.Focus() : Exit Sub
                If TransferReason() = False Then Exit Sub
                UpdateColorTransfer(Val(TxtOrderNo.Tag), Trim(txtNewCompany.Text), Trim(txtNewBuyer.Text))
                Clear()
                Change_Clear()
        End Select
    End Sub

    ''' <summary>
    ''' Returns True only after the log row is saved. Answering No exits with the default False, so
    ''' the caller skips the transfer.
    ''' </summary>
    Public Function TransferReason() As Boolean
        Dim strRecCount As String
        If MsgBox("Do U Want Transfer? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Function
        ' Keeps asking until a non-empty reason is entered, so the transfer can't go ahead with a
        ' blank reason.
        Do
            StrReason = InputBox("Enter Transfer Reason", "Reason")
            If StrReason = "" Then MsgBox("Transfer Reason Should be Enter !", MsgBoxStyle.Information, Me.Text)
        Loop Until StrReason <> ""

        Dim objWovenService As New WovenService
        Dim dsHead As New DataSet
        Dim dtHead As DataTable
        dtHead = CreateHeaderTable_New()

        LoadHeadervalues(dtHead)
        dsHead.Tables.Add(dtHead)

        ' The whole one-table data set goes to the procedure as a single XML string.
        Dim HeaderDoc As New SqlParameter
        HeaderDoc.ParameterName = "@HeaderDoc"
        HeaderDoc.DbType = DbType.String
        HeaderDoc.Value = dsHead.GetXml


        Dim TranNo As New SqlParameter
        TranNo.ParameterName = "@TranNO"
        TranNo.DbType = DbType.Int32
        ' @TranNO is always sent as 0 from here.
        TranNo.Value = 0


        Dim params() As SqlParameter = {HeaderDoc, TranNo}


        Try
            If objWovenService Is Nothing Then
                objWovenService = New WovenService
            End If

            strRecCount = objWovenService.ExecuteProcedure("MsaveDelhistory", params)
            ' The service reports failure by returning text that contains "Error:" instead of
            ' throwing, so this substring check is the only failure test on that path. Exceptions
            ' are caught separately below.
            If strRecCount.IndexOf("Error:") >= 0 Then
                MsgBox(strRecCount, MsgBoxStyle.Critical, Me.Text)
                Return False
            End If
            Return True
        Catch e As Exception
            strRecCount = e.Message
            MsgBox(strRecCount, MsgBoxStyle.Critical, Me.Text)
            Return False

        End Try


    End Function

    ''' <summary>
    ''' Sends the order id and the trimmed old and new colors to the service. A blank reply means
    ''' success, and any other text is shown as an error.
    ''' </summary>
    Public Sub UpdateColorTransfer(ByVal orderid As Integer, ByVal oldcol As String, ByVal newcol As String)
        Dim objWoven As New WovenServ.WovenService
        Dim strDoc As String = objWoven.ColorTranfer(orderid, oldcol, newcol)
        If Trim(strDoc) = "" Then
            MsgBox("Record Transfered", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(strDoc, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Checks each required field in turn and stops at the first one whose Tag is 0 or blank. It
    ''' shows a message, moves the focus there and returns the default False.
    ''' </summary>
    Private Function ChangeValidate() As Boolean
        'Validation to check Company and Buyer are selected for all lines 

        If Val(TextBoxOrdernoNew.Tag) = 0 Then
            MsgBox("Please Select the Order No", MsgBoxStyle.Critical, Me.Text)
            TextBoxIponoNew.Focus()
            Exit Function
        End If

        If Val(Me.TextBoxComanyNew.Tag) = 0 Then
            MsgBox("Please Select the Company", MsgBoxStyle.Critical, Me.Text)
            Me.TextBoxComanyNew.Focus()
            Exit Function
        End If

        If Val(TextBoxBuyerNew.Tag) = 0 Then
            MsgBox("Please Select Buyer", MsgBoxStyle.Information, Me.Text)
            TextBoxBuyerNew.Focus()
            Exit Function
        End If
        If Val(TextBoxColorOld.Tag) = 0 Then
            MsgBox("Please Select the New Company", MsgBoxStyle.Information, Me.Text)
            TextBoxColorOld.Focus()
            Exit Function
        End If
        If Val(TextBoxColorNew.Tag) = 0 Then
            MsgBox("Please Select the New Buyer ", MsgBoxStyle.Information, Me.Text)
            TextBoxColorNew.Focus()
            Exit Function
        End If
        Return True
    End Function

    ''' <summary>
    ''' Setting the Tags to "" makes Val read them as 0, so the link labels and key handlers will
    ''' open the lookups again.
    ''' </summary>
    Private Function Change_Clear()
        txtNewCompany.Text = ""
        txtNewCompany.Tag = ""
        txtNewBuyer.Text = ""
        txtNewBuyer.Tag = ""
    End Function

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Clear()
        Change_Clear()
    End Sub

    ''' <summary>
    ''' Like UpdateColorTransfer, a blank reply from the service means the transfer went through,
    ''' and any other text is shown as an error.
    ''' </summary>
    Private Function UpdateChange(ByVal lngCompanyId As Long, ByVal lngBuyerId As Long, ByVal lngIpono As Long)
        Dim strRecCount As String
        Dim objWoven As New WovenServ.WovenService
        strRecCount = objWoven.OrderTranfer(Val(lngCompanyId), Val(lngBuyerId), Val(lngIpono))
        If Trim(strRecCount) = "" Then
            MsgBox("Record Transfered", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(strRecCount, MsgBoxStyle.Critical, Me.Text)
        End If
    End Function


    ''' <summary>
    ''' The lookup opens only while no company is selected, so a chosen company is not replaced by
    ''' clicking the link.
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

    ''' <summary>
    ''' Enter or F2 opens a lookup only while nothing is selected. In color mode this box shows the
    ''' shipment IPO lookup instead of the company list.
    ''' </summary>
    Private Sub txtNewCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNewCompany.KeyDown
        If Val(txtNewCompany.Tag) = 0 And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2) Then
            If Me.Tag = "CT" Then
                ShipIPOHelp()
            Else
                NewCompanyHelp()
            End If
        End If
    End Sub

    Private Sub txtNewCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNewCompany.KeyUp
        ' Clearing the text also clears the stored id, so a stale id isn't used and the lookup can
        ' reopen.
        If Trim(txtNewCompany.Text) = "" Then txtNewCompany.Tag = ""
    End Sub

    Private Sub txtNewBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNewBuyer.KeyDown
        ' In color mode the new color is typed freely, so no buyer lookup is offered.
        If Me.Tag = "CT" Then Exit Sub
        If Val(txtNewBuyer.Tag) = 0 And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2) Then
            NewBuyerHelp()
        End If
    End Sub

    Private Sub txtNewBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNewBuyer.KeyUp
        If Trim(txtNewBuyer.Text) = "" Then txtNewBuyer.Tag = ""
    End Sub

    Private Sub NewBuyerHelp()
        Dim objSelect As New clsGblSearch
        Dim BuyerVal As clsGblSearch.BuyerType
        BuyerVal = objSelect.BuyerHelp(Trim(txtNewBuyer.Text), True, 0)
        ' If the lookup returns Ret False, the box keeps its current text and Tag.
        If BuyerVal.Ret = False Then Exit Sub
        txtNewBuyer.Text = BuyerVal.Buyer
        txtNewBuyer.Tag = BuyerVal.BuyerId
    End Sub

    Private Sub NewCompanyHelp()
        'Selecting Any Company For b2b
        Dim objSelect As New clsGblSearch
        Dim CompanyVal As clsGblSearch.CompanyType
        CompanyVal = New clsGblSearch.CompanyType
        CompanyVal = objSelect.CompanyHelp(Trim(txtNewCompany.Text))

        If CompanyVal.Ret = True Then
            txtNewCompany.Text = Trim(CompanyVal.Company)
            ' The Tag stores the numeric id, which CmdChange later passes to the transfer.
            txtNewCompany.Tag = Val(CompanyVal.CompanyId)
            If txtNewBuyer.Enabled Then txtNewBuyer.Focus()
        End If
    End Sub

    Private Sub TxtIpono_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtIpono.TextChanged

    End Sub

    ''' <summary>
    ''' Works out the planned quantity for each sewing day and the actual quantity for each day. Any
    ''' failure, such as a missing plan row, is caught and shown as a message.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try

            Dim flag As Boolean
            Dim intProdQty As Integer()
            Dim arrStr As String()
            If Val(TxtOrderNo.Tag) = 0 Then
                MsgBox("Please Select An IPO NO !", MsgBoxStyle.Exclamation, Me.Text)
                TxtIpono.Focus()
                Exit Sub
            End If
            Dim ds2 As New DataSet
            ' The shown code uses table 0 for daily actuals (ProdDt and TotQty), table 1 for the
            ' plan (taken from its first row) and an optional table 2 for the efficiency string.
            ds2 = ProdQty(Val(TxtOrderNo.Tag), 4)
            ' Without the plan table there is nothing to compare, so the method stops here.
            If ds2.Tables.Count < 2 Then MsgBox("Not Planned  !", MsgBoxStyle.Exclamation, Me.Text) : Exit Sub
            Dim prodQtyPerDay As Integer = ds2.Tables(1).Rows(0).Item("PerDayProd")
            Dim PlanStartDt As Date = ds2.Tables(1).Rows(0).Item("PlanStartDt")
            Dim PlanEndDt As Date = ds2.Tables(1).Rows(0).Item("PlanEndDt")

            Dim TempPercntageVal As String = ""
            If ds2 IsNot Nothing Then
                If ds2.Tables.Count > 2 Then
                    If ds2.Tables(2).Rows.Count >= 1 Then TempPercntageVal = ds2.Tables(2).Rows(0).Item("ProEfficiency")
                End If
            End If
            ' The efficiency is a dash-separated list of percentages for the first days of
            ' production.
            arrStr = TempPercntageVal.Split("-")

            ' Given is how many percentages were supplied; an empty string counts as 0. Slots from
            ' Given up to 4 are filled with 100 after the array is padded to five. For example,
            ' "60-80" gives 60, 80, 100, 100, 100.
            Dim Given As Integer = IIf(TempPercntageVal = "", 0, arrStr.Length)
            If arrStr.Length < 5 Then ReDim Preserve arrStr(4)
            For I As Integer = Given To 4
                arrStr(I) = 100
            Next

            ' One planned quantity is made for each sewing date between the plan start and end
            ' dates.
            Dim sewDates() As String = GetSewingDates(PlanStartDt, PlanEndDt)
            ReDim intProdQty(sewDates.Length - 1)

            For i = 0 To sewDates.Length - 1
                Select Case i
                    Case 0
                        ' Integer division truncates the result. For example, 500 per day at 60%
                        ' gives 300, and at 80% gives 400. Days from the fifth onward all use the
                        ' fifth percentage.
                        intProdQty(i) = (prodQtyPerDay * Val(arrStr(0))) \ 100
                    Case 1
                        intProdQty(i) = (prodQtyPerDay * Val(arrStr(1))) \ 100
                    Case 2
                        intProdQty(i) = (prodQtyPerDay * Val(arrStr(2))) \ 100
                    Case 3
                        intProdQty(i) = (prodQtyPerDay * Val(arrStr(3))) \ 100
                    Case Else
                        intProdQty(i) = (prodQtyPerDay * Val(arrStr(4))) \ 100
                End Select
            Next

            Dim CekProdDt(sewDates.Length - 1) As Integer

            If ds2 Is Nothing Then
                For I As Integer = 0 To CekProdDt.Length - 1
                    CekProdDt(I) = 0
                Next
            ElseIf ds2.Tables.Count = 0 Then
                For I As Integer = 0 To CekProdDt.Length - 1
                    CekProdDt(I) = 0
                Next
            Else
                ' Each sewing date takes TotQty from the first actual row whose ProdDt is equal to
                ' it.
                For i As Integer = 0 To CekProdDt.Length - 1
                    For j As Integer = 0 To ds2.Tables(0).Rows.Count - 1
                        ' The rows scanned for each date are capped at the number of sewing dates.
                        If sewDates.Length = j Then Exit For
                        If CDate(sewDates(i)) = ds2.Tables(0).Rows(j).Item("ProdDt") Then
                            CekProdDt(i) = ds2.Tables(0).Rows(j).Item("TotQty")
                            flag = True
                            Exit For
                        End If
                    Next
                    If flag = False Then
                        CekProdDt(i) = 0
                    End If
                Next
            End If

            ' Caption text made up of the order number, style and art number.
            Dim str As String = "Planned Vs Actual For Order No: " & TxtOrderNo.Text & "   Style/ArtNo: " & TxtStyle.Text & "/" & TxtArtNo.Text

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
