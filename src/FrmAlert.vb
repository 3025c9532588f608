' A chat-style messaging form. Loading the form resets the compose area and reads messages with
' type "JOIN". A timer reads again with "READ", and closing the form reads with "ROLL". Each read
' calls the ReadChatMsg procedure through the web service and appends the returned rows to the
' receive box. Every type except "ROLL" also reloads the active-user list. Recipients are held as
' comma-separated names in TxtTo.Text and matching ids in TxtTo.Tag, filled either by the lookup
' dialog or by double-clicking an active user. Save splits those Tag ids into one row per
' recipient and posts them with ChartMsgInsert. A blank Tag means that no recipient has been
' chosen.
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols

Public Class FrmAlert

    Dim TxtMsg() As String
    Dim StrSentby() As String
    Dim Strsubject() As String
    Dim IntPriority() As String
    Dim CreateDt() As String
    Dim AlertId() As String
    Dim ToId() As String
    Dim Timeactive As Integer = 0
    Dim count As Integer = 0
    Dim StrUserName As String = "By  " & gblUserName

    ''' <summary>
    ''' Only "ROLL" skips the user-list reload, so the "JOIN" read here also fills the active-user
    ''' list.
    ''' </summary>
    Private Sub FrmAlert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        init()
        Retrive("JOIN")


    End Sub
    Private Sub init()
        BtnSend.Enabled = True
        PnlCompose.Visible = True
        lblCaptionmsg.Visible = False

        LblFromUser.Text = vbNewLine & vbNewLine & "WelCome :" & vbNewLine & Trim(gblUserName)
        LstVActUsers.Clear()

        LstVActUsers.Items.Clear()
    End Sub
    ''' <summary>
    ''' Queries the users whose chat entry has Active='Y', joined to the user master for their names
    ''' and sorted by name. The service's dataset goes through XML and cnvtToDs before the list is
    ''' rebuilt.
    ''' </summary>
    Private Sub LoadActiveUsers()
        Dim svc As New WovenServ.WovenService
        Dim ds As New DataSet
        Dim xDoc As New Xml.XmlDocument
        Dim StrQuery As String

        StrQuery = ""
        StrQuery = "select U.UserName,L.UserID,L.JoinDt,L.Active from tblChatUserLIst L,tblUserMst U " & _
                        " where U.UserId=L.UserId and L.Active='Y' order by UserName Asc"
        xDoc.LoadXml(svc.FillDatasetFromQuery(StrQuery, Nothing).OuterXml)
        ds = cnvtToDs(xDoc)
        ' Clear removes columns as well as items, so the two columns added below are not
        ' duplicated on each refresh.
        LstVActUsers.Clear()

        LstVActUsers.Items.Clear()

        If ds Is Nothing Then

        Else
            ' On an empty result the list is left cleared, with no columns at all.
            If ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
                Exit Sub
            End If
            LstVActUsers.Columns.Add(" Active Users", 118, HorizontalAlignment.Left)
            LstVActUsers.Font = New Font(LstVActUsers.Font, FontStyle.Bold)

            ' A width of 0 hides this column. Its text is the user id that
            ' LstVActUsers_DoubleClick reads back through SubItems(1).
            LstVActUsers.Columns.Add("UserId", 0, HorizontalAlignment.Right)


            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                LstVActUsers.Items.Add(ds.Tables(0).Rows(i)("UserName").ToString)
                LstVActUsers.Font = New Font(LstVActUsers.Font, FontStyle.Bold)
                LstVActUsers.Items(i).SubItems.Add(ds.Tables(0).Rows(i)("UserID").ToString)

            Next i
        End If
    End Sub
    ''' <summary>
    ''' Runs ReadChatMsg with the current user id and the trimmed type. It returns the dataset only
    ''' when the first table has rows. A missing, tableless or empty result shows lblCaptionmsg and
    ''' falls through to return Nothing, and so does an exception after its message box.
    ''' </summary>
    Private Function GetDataset(ByVal StrType As String)

        Dim svc As New WovenServ.WovenService
        Dim xDoc As New Xml.XmlDocument
        Dim ds As New DataSet
        Dim StrQry As String
        Dim pmtUser As New WovenServ.SqlParameter()
        Dim pmtType As New WovenServ.SqlParameter()


        pmtUser.ParameterName = "@userID"
        pmtUser.DbType = WovenServ.DbType.Int64
        ' Val turns a non-numeric global id into 0 instead of raising an error.
        pmtUser.Value = Val(gblUserId)

        pmtType.ParameterName = "@Type"
        pmtType.DbType = WovenServ.DbType.String
        pmtType.Value = Trim(StrType)



        Try


            Dim pmt() As WovenServ.SqlParameter = {pmtUser, pmtType}
            xDoc.LoadXml(svc.FillDatasetFromProcedure("ReadChatMsg", pmt).OuterXml)
            ds = cnvtToDs(xDoc)
            If ds Is Nothing Then
                lblCaptionmsg.Visible = True

                Exit Try
            End If
            If ds.Tables.Count = 0 Then

                lblCaptionmsg.Visible = True
                Exit Try
            End If
            If ds.Tables(0).Rows.Count = 0 Then

                lblCaptionmsg.Visible = True
                Exit Try
            End If

            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Function
    ''' <summary>
    ''' Appends each message row to RtxtReciveMsg and never clears the box. For example, UserCode
    ''' "A1", Msg "hi" and MsgDt "d" add the line "A1 : hi   d", and every timer tick adds whatever
    ''' the procedure returns.
    ''' </summary>
    Private Function Retrive(ByVal StrType As String)

        Dim ds As New DataSet

        Try
            ds = GetDataset(StrType)
            ' The comparison is trimmed and case-insensitive, so the "ROLL" read made on closing
            ' does not rebuild the user list.
            If Not LCase(Trim(StrType)) = "roll" Then
                LoadActiveUsers()
            End If

            ' GetDataset returns Nothing for an empty result or an error, so this check is the one
            ' that usually fires. The table checks below are then redundant but harmless.
            If ds Is Nothing Then

                lblCaptionmsg.Visible = True
                Exit Try
            End If
            If ds.Tables.Count = 0 Then

                lblCaptionmsg.Visible = True
                Exit Try
            End If
            If ds.Tables(0).Rows.Count = 0 Then

                lblCaptionmsg.Visible = True
                Exit Try
            End If


            ReDim TxtMsg(ds.Tables(0).Rows.Count)

            ReDim StrSentby(ds.Tables(0).Rows.Count)

            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1

                With RtxtReciveMsg
                    .Text = RtxtReciveMsg.Text + Trim(ds.Tables(0).Rows(i).Item("UserCode")) + " : " + Trim(ds.Tables(0).Rows(i).Item("Msg")) + "   " + Trim(ds.Tables(0).Rows(i).Item("MsgDt")) & vbNewLine

                End With
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' A recipient counts only when TxtTo.Tag holds ids. Names typed into TxtTo without a lookup
    ''' fail here, and focus moves to the field at fault.
    ''' </summary>
    Private Function validate_TOSend() As Boolean

        If Len(TxtTo.Tag) = 0 Then
            MsgBox("Select atleast one user to send", MsgBoxStyle.Information, Me.Text)

            TxtTo.Focus()
            Return False
        ElseIf Trim(txtSendmsg.Text) = "" Then
            MsgBox("Enter Message", MsgBoxStyle.Information, Me.Text)

            txtSendmsg.Focus()
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' The message is echoed into the receive box before the server call. Then a tblalertmsg table
    ''' is built with one row per recipient id and sent as XML.
    ''' </summary>
    Private Function Save() As Boolean

        Dim xDoc As Xml.XmlDocument
        Dim svc As WovenServ.WovenService
        Dim drow As DataRow
        Dim ds As DataSet
        Dim TanletterNo As String
        Dim tbl As DataTable
        Dim i As Integer

        If Not validate_TOSend() Then
            Exit Function
        End If
        ds = New DataSet("tblalertmsg")
        i = 1

        xDoc = New Xml.XmlDocument
        svc = New WovenServ.WovenService
        Me.Cursor = Cursors.WaitCursor
        Try

            With RtxtReciveMsg

                .Text = RtxtReciveMsg.Text + gblUserDet.strUserCode + " : " + Trim(txtSendmsg.Text) & vbNewLine & vbNewLine

            End With

            tbl = New DataTable("tblalertmsg")

            With tbl
                .Columns.Add("UserId", System.Type.GetType("System.Int64"))
                .Columns.Add("FromUserId", System.Type.GetType("System.Int64"))
                .Columns.Add("Msg", System.Type.GetType("System.String"))


            End With
            Dim ToId As String

            ToId = Trim(TxtTo.Tag)


            Dim Strarry() As String
            ' For example, a Tag of "3,7" gives two rows, with UserId 3 and UserId 7, each
            ' carrying the sender's id and the same trimmed message.
            Strarry = ToId.Split(","c)

            For i = 0 To Strarry.Length - 1
                drow = tbl.NewRow
                ' The id string is stored into an Int64 column. A non-numeric piece raises an
                ' error, which the outer Catch reports.
                drow("UserId") = Strarry(i)

                drow("FromUserId") = Val(gblUserId)
                drow("Msg") = Trim(txtSendmsg.Text)

                tbl.Rows.Add(drow)
            Next

            ds.Tables.Add(tbl)
            svc.Dispose()
            svc = New Target.WovenServ.WovenService

            Try
                ' The service receives the dataset serialised by GetXMLDoc. Its reply is handled
                ' below, and any exception restores the cursor before leaving.
                TanletterNo = svc.ChartMsgInsert(GetXMLDoc(ds))
            Catch ex As Exception

                Me.Cursor = Cursors.Default
                svc.Dispose()
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Function

            End Try

            svc.Dispose()
            Me.Cursor = Cursors.Default

            ' A reply counts as success when its Val is nonzero, for example "12". A non-empty
            ' reply whose Val is zero, such as "0" or an error text, is shown as "Message Sent
            ' Failed, …". An empty reply leaves silently.
            If Val(TanletterNo) <> 0 Then

                Me.Cursor = Cursors.Default
            Else
                If Len(Trim(TanletterNo)) <> 0 Then
                    MsgBox("Message Sent Failed, " + TanletterNo, MsgBoxStyle.Critical, Me.Text)

                Else
                    Exit Try
                End If


            End If
        Catch ex As Exception

            MsgBox(ex.Message)
        End Try


    End Function
    ''' <summary>
    ''' Opens the lookup with the trimmed TxtTo text. When Ret is true, the returned ids and names
    ''' are joined with commas and overwrite both TxtTo.Text and TxtTo.Tag. For example, ids 4 and 9
    ''' become "4,9" once the trailing comma is removed.
    ''' </summary>
    Private Sub AlertUserHelp()
        Dim objRef As New clsGblSearch()
        Dim StrMsgTo As clsGblSearch.AlterMsgSendTo
        StrMsgTo = New clsGblSearch.AlterMsgSendTo

        Dim userName, userId As String
        Try

            StrMsgTo = objRef.AlertMsgTo(Trim(TxtTo.Text), "User Help", 0)
            If StrMsgTo.Ret Then
                userId = ""
                userName = ""
                For Each uid As Integer In StrMsgTo.UserID
                    userId += uid.ToString + ","
                Next
                For Each uname As String In StrMsgTo.UserName
                    userName += uname.ToString + ","
                Next
                If (userId.EndsWith(",")) Then
                    userId = userId.Substring(0, userId.Length - 1)
                End If
                If (userName.EndsWith(",")) Then
                    userName = userName.Substring(0, userName.Length - 1)
                End If
                TxtTo.Text = userName
                TxtTo.Tag = userId
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub TxtTo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then


            ' The lookup opens only while no id is chosen. Once the Tag holds ids, Enter and F12
            ' do nothing until the text is emptied.
            If Trim(TxtTo.Tag) = "" Then
                AlertUserHelp()

            End If
        End If
    End Sub

    Private Sub lblTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTo.Click
        ' Clicking the label acts like pressing F12 in TxtTo.
        Dim Ek As New KeyEventArgs(Keys.F12)
        TxtTo_KeyDown(sender, Ek)
    End Sub

    Private Sub TxtTo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTo.KeyUp
        ' Emptying the text also clears the Tag, which re-enables the lookup. Partial edits of the
        ' text leave the Tag unchanged.
        If Trim(TxtTo.Text) = "" Then
            TxtTo.Tag = ""
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSend.Click
        Save()

    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        TxtTo.Text = ""
        TxtTo.Tag = ""
        txtSendmsg.Text = ""
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub TimerLoad_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerLoad.Tick
        ' The timer is stopped during the read so that a slow service call cannot overlap the next
        ' tick.
        TimerLoad.Enabled = False
        Retrive("READ")
        TimerLoad.Enabled = True
    End Sub

    Private Sub BtnClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
    Private Sub FrmAlert_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmAlert_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' The closing read uses "ROLL", so it fetches messages without rebuilding the user list.
        Retrive("ROLL")
    End Sub

    Private Sub LstVActUsers_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LstVActUsers.ColumnClick

    End Sub
    ''' <summary>
    ''' A Tag whose Val is 0 counts as empty and is replaced. Otherwise the name and id are
    ''' appended, so Tag "3" plus user 7 becomes "3,7".
    ''' </summary>
    Private Sub AssginToUser(ByVal StrUser As String, ByVal IntUserId As Integer)
        If Val(TxtTo.Tag) = 0 Then
            TxtTo.Text = StrUser
            TxtTo.Tag = IntUserId

        Else
            TxtTo.Text = TxtTo.Text + "," + StrUser
            TxtTo.Tag = TxtTo.Tag & "," & IntUserId
        End If

    End Sub

    Private Sub LstVActUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstVActUsers.DoubleClick
        If LstVActUsers.SelectedItems.Count > 0 Then
            ' The name comes from the visible column 0 and the id from the hidden column 1.
            AssginToUser(Trim(LstVActUsers.SelectedItems(0).SubItems.Item(0).Text), CInt(Val(LstVActUsers.SelectedItems(0).SubItems.Item(1).Text)))

        End If
    End Sub

    Private Sub txtSendmsg_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSendmsg.TextChanged

    End Sub
End Class
