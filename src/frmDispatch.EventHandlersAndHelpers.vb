' Handles focus, keystroke and click events for a dispatch entry form, plus helpers for lookups,
' image selection, notification mail and history logging. Focus handlers tint the active text box
' pale yellow-green and restore white on leave, often after calling DisposeError. Function keys,
' including those pressed inside the Spread grid, are turned into toolbar clicks, so keyboard and
' toolbar share one path through tbrGeneral_ButtonClick. Lookup text boxes keep the chosen
' record's id in their Tag, which other helpers read with Val to build SQL filter fragments;
' emptying the text also clears the Tag. Several handlers act only when the form-level OpType
' string equals "New".
Option Strict Off
Option Explicit On
Imports System.IO
Imports Target.WovenServ
Partial Public Class frmDispatch
    Inherits System.Windows.Forms.Form
#Region "Declarations"
#End Region
    '[========================================================================]

#Region "Event Procedure"

    ''' <summary>
    ''' Calls DisposeError before the colour is reset, so the same leave path covers both the error
    ''' state and the focus highlight.
    ''' </summary>
    Private Sub txtGarDesc_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGarDesc.LostFocus
        DisposeError()
        txtGarDesc.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    ''' <summary>
    ''' The highlight is skipped when OpType is "New", so the dispatch number only turns
    ''' yellow-green in other modes; the matching LostFocus handler below resets it to white in
    ''' every mode.
    ''' </summary>
    Private Sub txtSampNo_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDispatchNo.GotFocus
        If OpType <> "New" Then txtDispatchNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtSampNo_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDispatchNo.LostFocus
        txtDispatchNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub txtDispatchTo_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDispatchTo.GotFocus
        txtDispatchTo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtDispatchTo_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDispatchTo.LostFocus
        DisposeError()
        txtDispatchTo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub
    ''' <summary>
    ''' In a single-line If, the colon-separated statements all belong to the Then branch, so
    ''' ToolbarWhenAdd runs only after Retrieve and only for Enter or F2 in New mode. VB's Or
    ''' evaluates both comparisons, which is harmless here.
    ''' </summary>
    Private Sub txtRepSampNo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        If OpType = "New" Then
            If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Or eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then Retrieve() : ToolbarWhenAdd(tbrGeneral)
        End If
    End Sub

    ''' <summary>
    ''' CheckNumber receives the current text, the cursor position and the key event, and its
    ''' Boolean result becomes Handled; True suppresses the typed character.
    ''' </summary>
    Private Sub txtSampNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDispatchNo.KeyPress
        eventArgs.Handled = CheckNumber(txtDispatchNo.Text, 0, eventArgs, txtDispatchNo.SelectionStart)
    End Sub

    Private Sub lblFabrictype_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblFabrictype.Click
        ' The label click works as a toggle. If the company box already holds an id, the text and
        ' the id are cleared and help is not opened. Only when the Tag reads as 0 under Val, for
        ' example after clearing, does CompanyHelp run.
        If Val(txtCompany.Tag) <> 0 Then txtCompany.Text = "" : txtCompany.Tag = "" : Exit Sub
        CompanyHelp()
    End Sub

    Private Sub Label2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label2.Click
        ' Unlike the company label, this click never clears a chosen country; it opens the help
        ' only while no country id is held.
        If Val(txtCountry.Tag) = 0 Then Countryhelp()
    End Sub

    Private Sub lblRep_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If OpType = "New" Then Retrieve() : ToolbarWhenAdd(tbrGeneral)
    End Sub

    Private Sub OptKnitted_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptKnitted.CheckedChanged

    End Sub

    Private Sub OptWoven_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptWoven.CheckedChanged

    End Sub

    ''' <summary>
    ''' Choosing Knitted enables the knitted-details frame and moves to the fabric type box. The
    ''' Enabled check keeps focus from being sent to a box that cannot take it.
    ''' </summary>
    Private Sub OptKnitted_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptKnitted.Click
        KnittedFrame.Enabled = True
        If txtFabType.Enabled = True Then txtFabType.Focus()
    End Sub

    Private Sub OptWoven_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptWoven.Click
        ' Choosing Woven disables the whole frame, so the fabric type, GSM and weight fields
        ' inside it cannot be edited.
        KnittedFrame.Enabled = False
    End Sub

    Private Sub txtFabType_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFabType.LostFocus
        DisposeError()
    End Sub

    Private Sub txtGSM_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGSM.LostFocus
        DisposeError()
    End Sub

    Private Sub txtWgt_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWgt.LostFocus
        DisposeError()
    End Sub

    ''' <summary>
    ''' Maps function keys to toolbar buttons by index: F1 to 0, F3 to 1, F5 to 5, F6 to 2, F8 to 7
    ''' and F9 to 4. Each key fires only while its button is visible, so a key cannot start an
    ''' action whose button is hidden in the current toolbar state.
    ''' </summary>
    Private Sub frmSample_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F1 Then
            ' Builds the same event arguments a real button click would supply; the sender passed
            ' on is the form or grid, not the toolbar.
            Dim Button As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons.Item(0))
            If tbrGeneral.Buttons.Item(0).Visible = True Then tbrGeneral_ButtonClick(eventSender, Button)
        End If
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F3 Then
            Dim Button As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons.Item(1))
            If tbrGeneral.Buttons.Item(1).Visible = True Then tbrGeneral_ButtonClick(eventSender, Button)
        End If
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F5 Then
            Dim Button As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons.Item(5))
            If tbrGeneral.Buttons.Item(5).Visible = True Then tbrGeneral_ButtonClick(eventSender, Button)
        End If
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F6 Then
            Dim Button As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons.Item(2))
            If tbrGeneral.Buttons.Item(2).Visible = True Then tbrGeneral_ButtonClick(eventSender, Button)
        End If
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F8 Then
            Dim Button As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons.Item(7))
            If tbrGeneral.Buttons.Item(7).Visible = True Then tbrGeneral_ButtonClick(eventSender, Button)
        End If
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F9 Then
            Dim Button As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons.Item(4))
            If tbrGeneral.Buttons.Item(4).Visible = True Then tbrGeneral_ButtonClick(eventSender, Button)
        End If
    End Sub

    Private Sub grdTrimDetails_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_DblClickEvent)

    End Sub
    ''' <summary>
    ''' Enter moves focus forward to the style box, keeping keyboard-only data entry.
    ''' </summary>
    Private Sub txtOrderNo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then
            txtStyle.Focus()
        End If
    End Sub

    Private Sub txtArtNo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)

    End Sub

    ''' <summary>
    ''' Enter chains from fabric type to GSM, and GSM's handler below continues to weight.
    ''' </summary>
    Private Sub txtFabType_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtFabType.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then
            txtGSM.Focus()
        End If
    End Sub

    Private Sub txtGSM_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtGSM.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then
            txtWgt.Focus()
        End If
    End Sub

    Private Sub grdTrimDetails_Advance(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_AdvanceEvent)

    End Sub

    Private Sub txtTotAssort_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If OpType = "New" Then

        End If
    End Sub

    Private Sub txtSampDt_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDispatchDt.LostFocus
        DisposeError()
    End Sub

    ''' <summary>
    ''' Once the box is emptied by typing, the stored id is dropped. Val then reads the Tag as 0,
    ''' which lets Label2_Click open the country help again.
    ''' </summary>
    Private Sub txtCountry_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtCountry.KeyUp
        If Len(txtCountry.Text) = 0 Then txtCountry.Tag = ""
    End Sub


    Private Sub txtRepSampNo_KeyDown1(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        If OpType = "New" Then Retrieve() : ToolbarWhenAdd(tbrGeneral)
    End Sub

    ''' <summary>
    ''' Enter or F2 opens the importer help; clicking Label20 opens the same help.
    ''' </summary>
    Private Sub txtImporter_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtImporter.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Or eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then
            ImporterHelp()
        End If
    End Sub

    Private Sub Label20_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label20.Click
        ImporterHelp()
    End Sub

    ''' <summary>
    ''' Same rule as the country box: an emptied importer box no longer carries a stale id.
    ''' </summary>
    Private Sub txtImporter_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtImporter.KeyUp
        If Len(txtImporter.Text) = 0 Then txtImporter.Tag = ""
    End Sub
    ''' <summary>
    ''' Builds a notification mail addressed to every user whose sampdept flag is 'Y', then passes
    ''' recipients, sender, subject and body to the mfiremailsave stored procedure through
    ''' WovenService.
    ''' </summary>
    Private Sub Firemailnew()
        '----------------------------------------------------------------
        '   Function     -  Firemailnew ()
        '----------------------------------------------------------------
        Dim MailTo As String
        Dim UserName As String
        Dim strHead As String
        Dim MailBody As String
        Dim Woven As New WovenService
        Dim Employee As DataSet
        Dim Query As String
        Dim str As String
        Dim r As Integer
        Dim i As Integer

        Employee = New DataSet

        Query = "select Username,MailId from tblusermst where sampdept='Y'"
        Employee = ExecuateQuery(Query)
        ' With no result table the method returns silently; with an empty table it shows "Record
        ' Not Found". In both cases no mail is sent.
        If Employee.Tables.Count = 0 Then Exit Sub
        If Employee.Tables(0).Rows.Count = 0 Then MsgBox("Record Not Found", MsgBoxStyle.Information, Me.Text) : Exit Sub
        ' UserName and MailTo start as Nothing, which VB compares equal to "", so the first row is
        ' taken without a leading separator. Names are joined with commas for the greeting and
        ' addresses with semicolons for the recipient list. For example, rows (A, a@x) and (B,
        ' b@x) give "A,B" and "a@x;b@x".
        For i = 0 To Employee.Tables(0).Rows.Count - 1
            If UserName = "" Then
                UserName = Employee.Tables(0).Rows(i).Item("Username")
            Else
                UserName = UserName + "," + Employee.Tables(0).Rows(i).Item("Username")
            End If
        Next i
        For r = 0 To Employee.Tables(0).Rows.Count - 1
            If MailTo = "" Then
                ' The column is read as "MailID" although the query selects MailId; DataTable
                ' column lookup falls back to a case-insensitive match, so both spellings find it.
                MailTo = Employee.Tables(0).Rows(r).Item("MailID")
            Else
                MailTo = MailTo + ";" + Employee.Tables(0).Rows(r).Item("MailID")
            End If
        Next r

        ' The subject is "New " followed by the form caption text.
        strHead = "New " + Me.lblCaption.Text
        MailBody = "Mail From Target ERP" + Chr(13) + Chr(10)
        MailBody = MailBody + "--------------------------------------------------------------" + Chr(13) + Chr(10) + Chr(13) + Chr(10)
        MailBody = MailBody + "Kind Attn  : " + UserName + Chr(13) + Chr(10) + Chr(13) + Chr(10)

        MailBody = MailBody + vbTab + "Please Confirm Delivery Date and Time For Style : " + Trim(Me.txtStyle.Text) + Chr(13) + Chr(10) + Chr(13) + Chr(10)
        MailBody = MailBody + "Thanks" + Chr(13) + Chr(10)
        ' Signs the mail with the logged-in user name, first letter upper case and the rest lower
        ' case. For example, "aDMIN" becomes "Admin". Mid accepts a length past the end of the
        ' string, so no trimming is needed.
        MailBody = MailBody + Mid(UCase(gblUserName), 1, 1) + Mid(LCase(gblUserName), 2, Len(gblUserName))

        ' Only the procedure call is guarded; any failure there appears as a message box and the
        ' form stays open.
        Try
            Dim ObjService As New WovenService
            Dim P1 As New SqlParameter
            Dim P2 As New SqlParameter
            Dim P3 As New SqlParameter
            Dim P4 As New SqlParameter

            ' All four parameters are typed as strings, and their names must match the stored
            ' procedure's parameter names.
            P1.ParameterName = "@Mailto"
            P1.DbType = DbType.String

            P2.ParameterName = "@MailFrom"
            P2.DbType = DbType.String

            P3.ParameterName = "@MailSubject"
            P3.DbType = DbType.String

            P4.ParameterName = "@MailText"
            P4.DbType = DbType.String

            P1.Value = MailTo
            ' The sender address comes from the logged-in user's EMAIL field in gblUserDet.
            P2.Value = gblUserDet.EMAIL
            P3.Value = strHead
            P4.Value = MailBody

            Dim prm() As SqlParameter = {P1, P2, P3, P4}

            Dim Str1 As String

            Str1 = ObjService.ExecuteProcedure("mfiremailsave", prm)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Forwards key presses from the Spread grid to the form's KeyDown handler so the function-key
    ''' shortcuts also work while the grid has focus. Only the key code is passed on, not modifier
    ''' state.
    ''' </summary>
    Private Sub grdAppDetails_KeyDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_KeyDownEvent)
        Dim KeyCode As Short = eventArgs.keyCode
        frmSample_KeyDown(eventSender, New System.Windows.Forms.KeyEventArgs(KeyCode))
    End Sub

    ''' <summary>
    ''' Sets GuIdentity to "T" whenever the form closes, by any route. Cancel is left untouched, so
    ''' the close always proceeds.
    ''' </summary>
    Private Sub frmSample_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        GuIdentity = "T"
    End Sub

#End Region

#Region "User Defined Procedure"
    ''' <summary>
    ''' Defines the six typed columns of AssDt: colour and size as text, colour id as Int64, and
    ''' three quantities as Double. Column names must be unique in a DataTable, so this must run
    ''' only once for each table instance.
    ''' </summary>
    Private Sub AddAssortDetails()
        With AssDt
            .Columns.Add("Color", System.Type.GetType("System.String"))
            .Columns.Add("ColorId", System.Type.GetType("System.Int64"))
            .Columns.Add("Size", System.Type.GetType("System.String"))
            .Columns.Add("Qty", System.Type.GetType("System.Double"))
            .Columns.Add("TotQty", System.Type.GetType("System.Double"))
            .Columns.Add("AlTotqty", System.Type.GetType("System.Double"))
        End With
    End Sub
    Private Sub CompanyHelp()
        '----------------------------------------------------------------
        '   Procedure Name  - CompanyHelp
        '------------------------------------------------------------------
        Dim objGblSearch As New clsGblSearch
        Dim ObjType As clsGblSearch.CompanyType
    End Sub
    ''' <summary>
    ''' The filter limits the supplier help to account types F, S and U. It begins with "And" so it
    ''' can follow an existing condition. The default text is trimmed before it is passed on.
    ''' </summary>
    Private Sub SupplierHelp(ByVal strDefltxt As String)
        '----------------------------------------------------------------
        '   Procedure Name  - SupplierHelp
        '------------------------------------------------------------------
        Dim strSearch As String
        Dim objGblSearch As New clsGblSearch
        Dim ObjGenMasterType As clsGblSearch.GenMasterType
        Try
            strSearch = " And AccType in ('F','S','U') "
            ObjGenMasterType = objGblSearch.GeneralMaster(strSearch, "Supplier Help", Trim(strDefltxt))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub txtSupplier_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)

    End Sub

    Private Sub BtnOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        'Shows the Image Open Dialog to let the User Select a Photograph
        OpenFile()

    End Sub

    ''' <summary>
    ''' Lets the user pick an image and keeps it in TempImg. BMP files are first written out as JPEG
    ''' to TempIMG.jpg under CommonAppDataPath, and TempImg is loaded from that copy. MsgStr is set
    ''' before each risky step so the Catch block can report which stage failed. MsgStr is cleared
    ''' on success, so any later error shows the raw exception text.
    ''' </summary>
    Private Sub OpenFile()
        Dim MsgStr As String
        Dim BMP As Bitmap
        Dim arrByte() As Byte
        Try
            With OFDImage
                ' Reopens the dialog in the last folder used, falling back to C:\ when that folder
                ' no longer exists.
                If System.IO.Directory.Exists(InitialDir) Then
                    .InitialDirectory = InitialDir
                Else
                    .InitialDirectory = "C:\"
                End If
                .Filter = "JPEGs|*.jpg|BMPs|*.Bmp|GIFs|*.gif"
                ' FilterIndex is 1-based, so the dialog opens with the JPEG filter selected.
                .FilterIndex = 1
            End With

            If OFDImage.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim FI As New FileInfo(OFDImage.FileName)
                ' The extension is trimmed and lower-cased, so ".BMP" and ".bmp" take the same
                ' path.
                If LCase(Trim(FI.Extension)) = ".bmp" Then
                    MsgStr = "Unable to read the file from the specified location"
                    Using BmpImg As System.Drawing.Image = System.Drawing.Image.FromFile(OFDImage.FileName)
                        MsgStr = "Please make sure that " & System.Windows.Forms.Application.CommonAppDataPath & "is accessible"
                        ' Image.FromFile keeps its file locked until the image is disposed.
                        ' Because TempImg may hold TempIMG.jpg from an earlier BMP pick, it is
                        ' disposed before that file is deleted and rewritten.
                        If TempImg IsNot Nothing Then TempImg.Dispose() : TempImg = Nothing
                        If System.IO.File.Exists(System.Windows.Forms.Application.CommonAppDataPath & "\TempIMG.jpg") Then
                            System.IO.File.Delete(System.Windows.Forms.Application.CommonAppDataPath & "\TempIMG.jpg")
                        End If
                        BmpImg.Save(System.Windows.Forms.Application.CommonAppDataPath & "\TempIMG.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
                    End Using
                    ' The Using block has already disposed the source bitmap, so TempImg now holds
                    ' the JPEG copy and keeps that copy locked.
                    TempImg = System.Drawing.Image.FromFile(System.Windows.Forms.Application.CommonAppDataPath & "\TempIMG.jpg")
                Else
                    MsgStr = "Unable to read the file from the specified location"
                    ' The new image is loaded before the old one is disposed. If the load throws,
                    ' the previous TempImg stays in place.
                    Dim NewImg As System.Drawing.Image = System.Drawing.Image.FromFile(OFDImage.FileName)
                    If TempImg IsNot Nothing Then TempImg.Dispose()
                    TempImg = NewImg
                End If
                MsgStr = ""
                ' The chosen folder is remembered in InitialDir for the next time the dialog
                ' opens.
                InitialDir = FI.DirectoryName
            End If
        Catch ex As Exception
            If MsgStr <> "" Then
                MsgBox(MsgStr, MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            End If
        End Try

    End Sub
    Private Sub Compress(ByVal img As System.Drawing.Image)
        Dim dx As Integer
        Dim ratio As Double
        Dim dy As Integer
        If img.Width > img.Height Then
            ' VB's / operator returns a Double even for integer sizes, so an 800 by 600 image
            ' gives a ratio of about 1.333 rather than 1.
            ratio = img.Width / img.Height
            dx = Math.Round(dy / ratio)
        Else
            ratio = img.Width / img.Height
            dy = Math.Round(dx * ratio)
        End If

    End Sub
    Private Sub CostNoHelp()
        '----------------------------------------------------------------
        '   Procedure Name  - CostNoHelp
        '------------------------------------------------------------------
        Dim strSearch As String
        Dim objGblSearch As New clsGblSearch
        Dim ObjType As clsGblSearch.Costtype

        ' strSearch starts as Nothing, which & treats as an empty string, so a buyer id of 12
        ' yields " And Buyerid =12".
        If Val(txtBuyer.Tag) > 0 Then
            strSearch = strSearch & " And Buyerid =" & Val(txtBuyer.Tag)
        End If

    End Sub
    Private Sub EnqNoHelp()
        '----------------------------------------------------------------
        '   Procedure Name  - EnqNoHelp
        '------------------------------------------------------------------
        Dim strWhere As String
        Dim objGblSearch As New clsGblSearch
        Dim ObjType As clsGblSearch.EnqType
        Dim Wov As New WovenService
        Dim lngId As Long
        Dim DsType As New DataSet
        Dim Query As String

        ' Adds up to three conditions on alias E. Company is included only when its id is
        ' positive, and buyer and garment when their ids are nonzero. For example, company 3 and
        ' buyer 7 give " And E.CompanyID = 3 And E.BuyerID=7".
        If Val(txtCompany.Tag) > 0 Then
            strWhere = strWhere & " And E.CompanyID = " & Val(txtCompany.Tag)
        End If

        If Val(txtBuyer.Tag) <> 0 Then
            strWhere = strWhere & " And E.BuyerID=" & Val(txtBuyer.Tag)
        End If

        If Val(txtGarDesc.Tag) <> 0 Then
            strWhere = strWhere & " and E.GarmentId=" & Val(txtGarDesc.Tag)
        End If
        objGblSearch = Nothing

    End Sub
    Public Sub UsersHelp()
        Dim strWhere As String
        Dim objGblSearch As New clsGblSearch
        Dim ObjType As clsGblSearch.UsersType
        strWhere = "Y"
    End Sub
    Private Sub UOMHelp(ByVal strDefltxt As String)
        '----------------------------------------------------------------
        '   Procedure Name  - UOMHelp
        '----------------------------------------------------------------
        Dim objGblSearch As New clsGblSearch
        Dim ObjType As clsGblSearch.UOMType
        Try
            ' Opens the UOM master help with an empty filter and the trimmed default text, then
            ' releases both search objects.
            ObjType = objGblSearch.UOMMasterHelp("", "UOM Master", Trim(strDefltxt), 1, "UOM Code")
            ObjType = Nothing
            objGblSearch = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub
    Private Sub lblCostNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' A label click is turned into a simulated F2 key press, so the label and the text box
        ' share one help path; the enquiry and merchandiser labels below use the same pattern.
        Dim eventArgs As System.Windows.Forms.KeyEventArgs = New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F2)
        txtCostNo_KeyDown(sender, eventArgs)

    End Sub
    Private Sub txtCostNo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)

        If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Or eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then
            CostNoHelp()
        End If

    End Sub
    Private Sub lblEnqNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim eventArgs As System.Windows.Forms.KeyEventArgs = New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F2)
        TxtEnqNo_KeyDown(sender, eventArgs)
    End Sub

    Private Sub TxtEnqNo_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Or eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then
            EnqNoHelp()
        End If
    End Sub

    Private Sub TxtEnqNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        ' Rejects the single-quote character by marking it handled. Every other keystroke passes
        ' through unchanged.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Asc("'") Then
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub lblMerchand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim eventArgs As System.Windows.Forms.KeyEventArgs = New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F2)
        txtMerchand_KeyDown(sender, eventArgs)
    End Sub

    Private Sub txtMerchand_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Or eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then
            UsersHelp()
        End If
    End Sub

    Private Sub txtMerchand_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Asc("'") Then
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtQty_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter (code 13) moves focus to the company box. The key is not marked handled, so it is
        ' still delivered to the quantity box.
        If KeyAscii = 13 Then
            txtCompany.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Reads the sample, fabric and label flags and the image id of the order header for the given
    ''' Ipono. Table and row counts are checked before row 0 is read, so an unknown number causes no
    ''' index error. DS is declared Object, so its members are resolved late under Option Strict
    ''' Off, and any exception is swallowed.
    ''' </summary>
    Function RetBulkHeader(ByVal lngIpono As Long) As DataSet
        Dim Str As String
        Dim DS As Object = New DataSet
        Dim intImageID As Integer

        Try
            Str = "Select Sample,Fabric,Label,F_ImageId from tblOrderHdr where Ipono=" & Val(lngIpono)
            DS = ExecuateQuery(Str)
            If DS.tables.count <> 0 Then
                If DS.tables(0).rows.count <> 0 Then
                    intImageID = Val(DS.tables(0).rows(0).item("F_ImageId"))
                End If
            End If
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Fills the shared History_ values for form id 31 before calling SaveHistory, which takes no
    ''' arguments. The comment records the dispatch number and style, and the tracked changes are
    ''' cut to 200 characters; Strings.Left returns shorter text unchanged.
    ''' </summary>
    Private Sub HistorySave()
        History_Form_Id = 31
        History_Transaction_Comments = "Sample No : " & Trim(txtDispatchNo.Text) & " Style : " & Trim(txtStyle.Text)
        History_Transaction_Type = OpType
        History_TrackChanges = Strings.Left(Trim(LabelTrackChanges.Tag), 200)
        SaveHistory()
    End Sub

    Private Sub LabelTrackChanges_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LabelTrackChanges.Click
        ' InputBox returns an empty string on Cancel, so cancelling replaces any earlier
        ' track-changes note with nothing.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
    End Sub

    Private Sub LblLoadAllBasicTrims_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        BasicTemplateHelp()
    End Sub

    Private Sub TextBoxTemplateName_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Or eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then
            BasicTemplateHelp()
        End If
    End Sub
    Private Sub BasicTemplateHelp()
        '----------------------------------------------------------------
        '   Procedure Name  - BasicTemplateHelp
        '------------------------------------------------------------------
        Dim strWhere As String
        Dim objGblSearch As clsGblSearch
        Dim ObjType As clsGblSearch.BASICTEMPLATE_TYPE
        Try
            ' A buyer must be chosen first. Without one, the user is told so, focus moves to the
            ' buyer box and no search starts.
            If Val(txtBuyer.Tag) = 0 Then
                MsgBox("Select the Buyer", MsgBoxStyle.Information, Me.Text)
                txtBuyer.Focus()
                Exit Sub
            End If
            strWhere = strWhere & " and B.BuyerId=" & Val(txtBuyer.Tag)
            objGblSearch = New clsGblSearch
            ObjType = Nothing
            objGblSearch = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Runs the template-edit procedure for one template id and takes the XML of its result. It
    ''' loads that XML into an XmlDocument, converts it with cnvtToDs and stores the outcome in the
    ''' form-level DS.
    ''' </summary>
    Private Function RetrieveTemplate(ByVal lngTemplateId As Long)
        Dim Woven As New WovenService
        Dim P1 As SqlParameter
        Dim prm() As SqlParameter
        Dim stream As String


        Dim XMLDoc As New Xml.XmlDocument
        P1 = New SqlParameter
        Try

            P1.DbType = DbType.Int64
            P1.ParameterName = "@Basic_Trim_Template_id"
            P1.Value = lngTemplateId

            prm = New SqlParameter() {P1}

            stream = Woven.FillDatasetFromProcedure("USP_BasicTrim_Template_Edit ", prm).OuterXml

            ' Clearing XmlResolver stops the document from fetching any external resources named
            ' in the XML while it loads.
            XMLDoc.XmlResolver = Nothing
            XMLDoc.LoadXml(stream)
            DS = cnvtToDs(XMLDoc)
            ' The checks run in order: no tables, no rows in the first table, then no rows in the
            ' second table. Any of them ends the method early, and reading Tables(1) needs at
            ' least two tables. If only one table comes back, the resulting exception is caught
            ' and shown as a message.
            If DS.Tables.Count = 0 Then

                Exit Function
            End If
            If DS.Tables(0).Rows.Count = 0 Then
                Exit Function
            End If
            If DS.Tables(1).Rows.Count = 0 Then

                Exit Function
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Function

    ''' <summary>
    ''' Clicking this label calls Retrieve in every mode; unlike the handlers above, it does not
    ''' check OpType or reset the toolbar.
    ''' </summary>
    Private Sub lblCutSlipNo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblCutSlipNo.Click
        Retrieve()
    End Sub
#End Region
End Class
