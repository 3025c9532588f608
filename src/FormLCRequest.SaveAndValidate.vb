Option Strict Off
Option Explicit On

Imports BarcodeLib.Barcode.Linear
Imports System.Drawing.Printing
Imports System.Text
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.OleDb


Partial Public Class FormLCRequest
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Save collects the header fields and the ticked grid lines into a two-table DataSet, sends it
    ''' as XML to the web service, and then runs the follow-up steps for the current OpType ("New",
    ''' "Edit" or "Delete"). Any early exit inside the Try still passes through the Finally block,
    ''' which disposes the service objects.
    ''' </summary>
    Private Function Save()
        Dim SlNo As Integer, strReason As String
        Dim r As Short
        Dim DRow As DataRow
        Dim strToday As String = DtToYMD(Today)
        Dim rsSaveHdr As New DataSet
        Dim rsSaveDet As New DataTable
        Dim StrCond As String = ""
        Dim strSaveVal As String
        Dim objWovenService As WovenServ.WovenService
        Dim xmlDoc As System.Xml.XmlDocument
        Dim dsTo As DataSet
        Dim strToAdd As String, strto As String
        Dim dtlTo As DataTable
        Dim strMailTo As String
        Dim objMailService As WovenServ.WovenService
        Dim dstTo As DataSet
        Dim strsql As String
        Try

            ' Delete skips both validations, so a delete is sent with whatever values the form
            ' holds.
            If Not OpType = "Delete" Then

                ' Header checks run before detail checks. The first failure shows its own message,
                ' and Save stops without calling the service.
                If Not HeaderValidate_ToSave() Then GoTo Do_Exit
                If Not DetailValidate_ToSave() Then GoTo Do_Exit

            End If


            ' Both totals are recalculated for every operation, including Delete, before any value
            ' is copied into the rows.
            CalculateBuyerTotal()
            CalculateFactoryTotal()

            ' Set the TableName 
            rsSaveHdr = New DataSet("tblLCRequestHdr")
            ' The header table takes the same name as the DataSet. Its columns are typed, so IDs
            ' and the LC value go out as numbers and dates go out as DtToYMD text.
            rsSaveDet = New DataTable("tblLCRequestHdr")
            With rsSaveDet
                .Columns.Add("LCRequestID", System.Type.GetType("System.Int64"))
                .Columns.Add("LCRequestDate", System.Type.GetType("System.String"))
                .Columns.Add("CompanyId", System.Type.GetType("System.Int64"))
                .Columns.Add("FactoryId", System.Type.GetType("System.Int64"))
                .Columns.Add("LCExpiryDateNeeded", System.Type.GetType("System.String"))
                .Columns.Add("Currency", System.Type.GetType("System.String"))
                .Columns.Add("LCValue", System.Type.GetType("System.Double"))
                .Columns.Add("ShipDate", System.Type.GetType("System.String"))
                .Columns.Add("PresentationPeriod", System.Type.GetType("System.String"))
                .Columns.Add("BankId", System.Type.GetType("System.Int64"))
                .Columns.Add("GoodsDesc", System.Type.GetType("System.String"))
                .Columns.Add("AttnPerson", System.Type.GetType("System.String"))
                .Columns.Add("Payment", System.Type.GetType("System.String"))
                .Columns.Add("BuyerBankId", System.Type.GetType("System.Int64"))
                .Columns.Add("Header", System.Type.GetType("System.String"))
                .Columns.Add("Footer", System.Type.GetType("System.String"))
                .Columns.Add("Subject", System.Type.GetType("System.String"))
                .Columns.Add("CreatedBy", System.Type.GetType("System.String"))
                .Columns.Add("CreatedDate", System.Type.GetType("System.String"))
                .Columns.Add("ModifiedBy", System.Type.GetType("System.String"))
                .Columns.Add("ModifiedDate", System.Type.GetType("System.String"))
                .Columns.Add("BuyerId", System.Type.GetType("System.Int64"))
                .Columns.Add("LCRequestRcd", System.Type.GetType("System.String"))
                .Columns.Add("StrCond", System.Type.GetType("System.String"))
                .Columns.Add("OpType", System.Type.GetType("System.String"))

            End With

            ' Pass the Header Values
            DRow = rsSaveDet.NewRow

            ' For a new request this Tag is 0 from ClearControls, so the header goes out with ID
            ' 0, and the ID returned by the service becomes the request number.
            DRow("LCRequestID") = Val(TextBoxLCReqNo.Tag)
            DRow("LCRequestDate") = DtToYMD(DateTimePickerLCReqDate.Value)
            DRow("CompanyId") = Val(gblCompDet.CompanyId)
            DRow("FactoryId") = Val(TextBoxFactory.Tag)
            ' The needed expiry date is set to today's date, not to a picker value.
            DRow("LCExpiryDateNeeded") = DtToYMD(Today)
            DRow("Currency") = Trim(TextBoxCurrency.Text)
            DRow("LCValue") = Val((TextBoxLCValue.Text))
            DRow("ShipDate") = DtToYMD(DateTimePickerShipmentDate.Value)
            DRow("PresentationPeriod") = Trim(TextBoxPresentPeriod.Text)
            DRow("BankId") = Val(TextBoxFactoryBank.Tag)
            DRow("GoodsDesc") = Trim(TextBoxtGoodsDesc.Text)
            DRow("AttnPerson") = Trim(TextBoxAttenPerson.Text)
            DRow("Payment") = Trim(TextBoxPayMents.Text)
            DRow("BuyerBankId") = Val(TextBoxSupplier.Tag)
            DRow("Header") = Trim(RichTextBoxHeader.Text)
            DRow("Footer") = Trim(RichTextBoxFooter.Text)
            DRow("Subject") = Trim(RichTextBoxSubject.Text)
            ' Both the created and the modified fields get the current user and today's date on
            ' every save.
            DRow("CreatedBy") = Trim(gblUserName)
            DRow("CreatedDate") = DtToYMD(Today)
            DRow("ModifiedBy") = Trim(gblUserName)
            DRow("ModifiedDate") = DtToYMD(Today)
            DRow("BuyerId") = Val(TextBoxBuyer.Tag)

            ' A new request always starts with "N". Other operations pass back whatever
            ' TextBoxLCValue.Tag held after loading.
            If OpType = "New" Then
                DRow("LCRequestRcd") = "N"
            Else
                DRow("LCRequestRcd") = Trim(CStr(TextBoxLCValue.Tag))
            End If

            ' This is left blank here and filled in after the grid loop, once the list of unticked
            ' detail IDs is known.
            DRow("StrCond") = ""
            DRow("OpType") = OpType

            rsSaveDet.Rows.Add(DRow)

            ' Add the Header Table into DataSet
            rsSaveHdr.Tables.Add(rsSaveDet)

            ' Reusing rsSaveDet works because the header table was already added to rsSaveHdr.
            ' From here the variable points at the detail table.
            rsSaveDet = New DataTable("tblLCRequestDtl")
            ' Set the Column Name
            With rsSaveDet
                .Columns.Add("LCRequestID", System.Type.GetType("System.Int64"))
                .Columns.Add("LCRequestDetailID", System.Type.GetType("System.Int64"))
                .Columns.Add("OrderId", System.Type.GetType("System.Int32"))
                .Columns.Add("GoodsDescription", System.Type.GetType("System.String"))
                .Columns.Add("Dest", System.Type.GetType("System.String"))
                .Columns.Add("ModeofShipment", System.Type.GetType("System.String"))
                .Columns.Add("FOB", System.Type.GetType("System.Double"))
                .Columns.Add("FactoryFOB", System.Type.GetType("System.Double"))
                .Columns.Add("OrderQty", System.Type.GetType("System.Double"))
                .Columns.Add("Amount", System.Type.GetType("System.String"))
                .Columns.Add("FactoryAmount", System.Type.GetType("System.String"))
                .Columns.Add("Slno", System.Type.GetType("System.Int32"))
                .Columns.Add("OpType", System.Type.GetType("System.String"))
            End With

            ' Pass the Detail Grid values
            For r = 1 To GridLCRequest.MaxRows

                ' Each grid cell is read by setting Row and then Col, and then reading that cell's
                ' Text or CellTag.
                GridLCRequest.Row = r

                GridLCRequest.Col = 1
                ' A row is saved when its first column holds 1 or reads "closed", ignoring case
                ' and spaces. Closed rows, which Add_Delete_Row refuses to delete, are always sent
                ' again.
                If Val(GridLCRequest.Text) = 1 Or LCase(Trim(GridLCRequest.Text)) = "closed" Then

                    ' Set the values in Data Row
                    DRow = rsSaveDet.NewRow

                    With GridLCRequest
                        ' SlNo counts only the saved rows, so serial numbers stay consecutive. If
                        ' rows 1, 3 and 4 are ticked, they get 1, 2 and 3.
                        SlNo = SlNo + 1
                        .Row = r

                        ' Save the Details of Header Table
                        DRow("LCRequestID") = Val(TextBoxLCReqNo.Tag)

                        .Col = 1
                        ' The first column's CellTag holds the detail ID, which is 0 for a line
                        ' not yet saved. Column 3's CellTag holds the order ID.
                        DRow("LCRequestDetailID") = Val(.CellTag)

                        .Col = 3
                        DRow("OrderId") = Val(.CellTag)

                        .Col = 8
                        DRow("GoodsDescription") = Trim(.Text)

                        .Col = 9
                        DRow("Dest") = Trim(.Text)

                        .Col = COLMODEOFSHIPMENT
                        DRow("ModeofShipment") = Trim(.Text)

                        .Col = COLFactoryFOB
                        DRow("FactoryFOB") = Val(.Text)

                        .Col = COLBuyerFOB
                        DRow("FOB") = Val(.Text)

                        .Col = COLORDQTY
                        DRow("OrderQty") = Val(.Text)

                        .Col = 16
                        ' Val gives a Double, and under Option Strict Off the String-typed amount
                        ' columns store it as text.
                        DRow("FactoryAmount") = Val(.Text)

                        .Col = COLBuyerAMOUNT
                        DRow("Amount") = Val(.Text)

                        DRow("Slno") = SlNo

                        DRow("OpType") = OpType
                        rsSaveDet.Rows.Add(DRow)
                    End With

                Else

                    GridLCRequest.Row = r

                    GridLCRequest.Col = 1
                    ' An unticked row is listed only if it already has a detail ID, so new blank
                    ' rows with CellTag 0 are left out.
                    If Not Val(GridLCRequest.CellTag) = 0 Then

                        StrCond = StrCond & Val(GridLCRequest.CellTag) & ","
                    End If


                End If

            Next

            ' Add the Detail Table into DataSet
            rsSaveHdr.Tables.Add(rsSaveDet)

            ' For example, unticked rows with detail IDs 5 and 9 build "5,9,", and Left drops the
            ' trailing comma to give "5,9".
            If Val(StrCond.Length) > 0 Then
                StrCond = Microsoft.VisualBasic.Left(StrCond, StrCond.Length - 1)
            Else
                ' With nothing listed, the 0 becomes the string "0" under Option Strict Off, so
                ' the condition reads "In (0)".
                StrCond = 0
            End If

            ' The finished condition, such as " And LCRequestDetailID In (5,9)", is written into
            ' the single header row built above.
            rsSaveHdr.Tables("tblLCRequestHdr").Rows(0)("StrCond") = " And LCRequestDetailID In (" & StrCond & ")"

            If OpType = "Delete" Then

                ' The loop repeats until a non-empty reason is typed. Choosing Cancel on the
                ' warning leaves Save without calling the service. The reason is later passed to
                ' HistorySave.
                Do
                    strReason = InputBox("Enter Reason", "Reason")
                    If strReason = "" Then
                        If MsgBox("Reason Should be Enter !", MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, Me.Text) = MsgBoxResult.Cancel Then GoTo Do_Exit
                    Else
                        Exit Do
                    End If
                Loop


            End If

            ' Call the web service and save
            objWovenService = New WovenServ.WovenService

            ' This inner Try catches only XML and service-call failures. It resets the cursor,
            ' shows the error and leaves, and Finally still disposes the service.
            Try

                xmlDoc = New System.Xml.XmlDocument

                ' GetXMLDoc turns both tables into XML, and its OuterXml is loaded into a fresh
                ' document for the service call.
                xmlDoc.LoadXml(GetXMLDoc(rsSaveHdr).OuterXml)
                strSaveVal = objWovenService.LCRequestSave(xmlDoc)

            Catch ex As Exception
                Me.Cursor = Cursors.Default

                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Function

            End Try

            Me.Cursor = Cursors.Default

            ' The reply is read as a number. A nonzero value such as "125" means success and is
            ' the saved request ID. A reply whose Val is 0 is shown as error text in the Else
            ' branch.
            If Not Val(strSaveVal) = 0 Then

                Me.Cursor = Cursors.Default

                ' These are captured before any Init call clears the boxes they come from. For a
                ' new request the number is then replaced by the returned ID.
                strRequestNo = Trim(TextBoxLCReqNo.Text)
                strFactoryName = Trim(TextBoxFactory.Text)

                Select Case OpType

                    Case "New"
                        TextBoxLCReqNo.Text = Val(strSaveVal)
                        strRequestNo = Val(strSaveVal)
                        MsgBox("Record Added", MsgBoxStyle.Information, Me.Text)

                        ' Answering No clears the form at once. Answering Yes prints first, and
                        ' the form is cleared only in the mail step below.
                        If MsgBox("Do U Want print ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                            LCRequestOrderCrystalPrint(Val(strSaveVal))
                        Else
                            Init()
                        End If
                        ' Send mail notification
                        If MsgBox("Sent to Logistics Department? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                            dsTo = New DataSet
                            objMailService = New WovenServ.WovenService
                            StrCond = StrCond & " and CompanyId =" & Val(gblCompId)
                            ' The query returns the mail ID linked to the current user through
                            ' LCRequstMailId. ISNULL turns a missing value into an empty string.
                            ' gblUserId and gblCompId are joined directly into the query text.
                            strToAdd = New StringBuilder("select ISNULL(case when U.userid=L.UserId then (select MailId from tblUserMst where UserId=U.LCRequstMailId) else '' end,'') as  ToMailId from tblUserMst as U left outer join tblUserMst as L on(U.userid=L.UserId and U.LCRequstMailId=L.LCRequstMailId),tblCompanyMst where 1=1 and  U.userid=" & gblUserId & " and CompanyId =" & Val(gblCompId)).ToString
                            strto = objMailService.ExecuteQuery(Trim(strToAdd)).OuterXml
                            dsTo = GetDataSet(strto, "")
                            ' If the query returns no row, Rows(0) throws, the outer Catch shows
                            ' the message, and Init is skipped.
                            strMailTo = dsTo.Tables(0).Rows(0)("ToMailId")

                            If strMailTo = "" Then
                                MsgBox("Mail ID Not Found", MsgBoxStyle.Information, Me.Text)
                            Else
                                ' Mail is sent only when a recipient was found. Either way, Init
                                ' clears the form afterwards.
                                SendMailLCRequest(Val(strSaveVal))
                            End If

                            Init()

                        Else

                            Init()
                            ' GoTo Do_Exit jumps out of the Try, so Finally still disposes both
                            ' service objects.
                            GoTo Do_Exit

                        End If

                    Case "Edit"
                        ' The returned ID is stored in the Tag that Print and later saves read.
                        ' The form stays loaded until the mail step.
                        TextBoxLCReqNo.Tag = Val(strSaveVal)

                        ' If toolbar button 1 reads "amend" in any case, the amendment message is
                        ' shown instead of the plain update message.
                        If LCase(tbrGeneral.Buttons(1).Text) = "amend" Then

                            MsgBox("LC Request Amended Succesfully" & vbCrLf & vbCrLf _
                                   & "Please Convey this Amendment To Commercial Department ", MsgBoxStyle.Information, Me.Text)

                        Else

                            MsgBox("Record Updated", MsgBoxStyle.Information, Me.Text)

                        End If

                        If MsgBox("Do U Want print ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then

                            LCRequestOrderCrystalPrint(Val(strSaveVal))

                        End If

                        ' Send mail notification
                        If MsgBox("Sent to Logistics Department? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                            dstTo = New DataSet
                            objMailService = New WovenServ.WovenService
                            StrCond = StrCond & " and CompanyId =" & Val(gblCompId)
                            ' This is the same recipient lookup as for a new request. An empty
                            ' result skips the mail and shows a notice.
                            strsql = New StringBuilder("select ISNULL(case when U.userid=L.UserId then (select MailId from tblUserMst where UserId=U.LCRequstMailId) else '' end,'') as  ToMailId from tblUserMst as U left outer join tblUserMst as L on(U.userid=L.UserId and U.LCRequstMailId=L.LCRequstMailId),tblCompanyMst where 1=1 and  U.userid=" & gblUserId & " and CompanyId =" & Val(gblCompId)).ToString
                            strto = objMailService.ExecuteQuery(Trim(strsql)).OuterXml
                            dstTo = GetDataSet(strto, "")
                            strToAdd = dstTo.Tables(0).Rows(0)("ToMailId")
                            If strToAdd = "" Then
                                MsgBox("Mail ID Not Found", MsgBoxStyle.Information, Me.Text)
                            Else
                                SendMailLCRequest(Val(strSaveVal))
                            End If

                        End If
                        ' Unlike the New branch, Edit clears the form whether or not mail was
                        ' chosen.
                        Init()

                    Case "Delete"
                        Me.Cursor = Cursors.Default
                        ' The reason typed before the service call is recorded through HistorySave
                        ' only after the delete succeeds.
                        HistorySave(strReason)
                        MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                        Init()


                End Select

            Else

                ' The service's reply is shown as the error text. The form keeps its values, so
                ' the user can correct them and save again.
                MsgBox(strSaveVal, MsgBoxStyle.Critical, Me.Text)
                Exit Function
            End If


            objWovenService.Dispose()

        Catch ex As Exception

            ' Errors outside the inner service call end here with an information box. These
            ' include grid reads and the mail lookup.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)

        Finally
            If objWovenService IsNot Nothing Then objWovenService.Dispose()
            If objMailService IsNot Nothing Then objMailService.Dispose()
        End Try

Do_Exit:

    End Function
    ''' <summary>
    ''' HeaderValidate_ToSave returns True only when every header check passes. Each failed check
    ''' shows a message, focuses its field and returns False. An exception also ends with False
    ''' after its message.
    ''' </summary>
    Private Function HeaderValidate_ToSave() As Boolean

        Try
            ' CalculateTotal runs before any check, so it runs even when validation fails.
            Call CalculateTotal()
            ' The result is preset to False, so every Exit Function below returns False.
            HeaderValidate_ToSave = False

            ' If the Factory Name is Empty then warn it
            If Val(TextBoxFactory.Tag) = 0 Then

                MsgBox("Select the Factory", MsgBoxStyle.Information, Me.Text)
                TextBoxFactory.Focus()
                Exit Function

            End If
            ' For any mode other than "New" (only Edit reaches here from Save), a loaded request
            ' ID is required.
            If Not OpType = "New" Then
                ' If the LCRequestNo is Empty then warn it
                If Val(TextBoxLCReqNo.Tag) = 0 Then
                    MsgBox("Select the LCRequest No", MsgBoxStyle.Information, Me.Text)
                    TextBoxLCReqNo.Focus()
                    Exit Function
                End If
            End If
            If OpType = "New" Then
                ' DateDiff gives the picker date minus today, in days. With today the 10th, the
                ' 8th gives -2 and passes, while the 7th gives -3 and is refused.
                If DateDiff(DateInterval.Day, Today, DateTimePickerLCReqDate.Value) < -2 Then
                    MsgBox("LCDate Should Not Allow the PastDate,more then 2 days", MsgBoxStyle.Information, Me.Text)
                    DateTimePickerLCReqDate.Focus()
                    Exit Function
                End If
                ' The shipment date may be today (0) or later, while yesterday gives -1 and is
                ' refused. Both date checks apply only to new requests.
                If DateDiff(DateInterval.Day, Today, DateTimePickerShipmentDate.Value) < 0 Then
                    MsgBox("ShipmentDate Should Not Allow the PastDate", MsgBoxStyle.Information, Me.Text)
                    DateTimePickerShipmentDate.Focus()
                    Exit Function

                End If
            End If
            ' If the Payment is Empty then warn it
            If Trim(TextBoxPayMents.Text) = "" Then

                ' The text is trimmed first, so a payment of only spaces counts as empty.
                MsgBox("Enter the Payment", MsgBoxStyle.Information, Me.Text)
                TextBoxPayMents.Focus()
                Exit Function

            End If
            ' If the Buyer Name is Empty then warn it
            If Val(TextBoxBuyer.Tag) = 0 Then

                ' The check reads the Tag, so buyer text typed without a lookup still fails.
                MsgBox("Select the Buyer", MsgBoxStyle.Information, Me.Text)
                TextBoxBuyer.Focus()
                Exit Function


            End If

            HeaderValidate_ToSave = True


        Catch ex As Exception

            ' No rethrow happens here, so the caller just sees False and Save stops.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)

        End Try
Do_Exit:
    End Function


End Class
