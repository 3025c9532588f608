' Shows a user's alert messages one at a time in a rotating display and lets the user compose,
' reply to and send alerts through the WovenServ web service. On load the form reads the startup
' preference, resets the compose area and fills parallel arrays with the rows the "RetAlertMsg"
' procedure returns. TimerAlert steps through those arrays on each tick, while the navigation and
' pause buttons only move the shared Timeactive index or switch the timer. TimerLoad, switched by
' chkAuto, re-fetches the list. Save packs the compose fields into a two-table DataSet for
' KAlertMessageSend.
Option Strict Off
Option Explicit On
Imports System.Xml
Partial Public Class FrmAlerts

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

    ''' <summary>
    ''' Parallel arrays filled by Retrive, one slot per returned row at the same index; ReDim to
    ''' Rows.Count gives one extra slot, so count, not the array length, bounds what the timer
    ''' shows.
    ''' </summary>
    Private TxtMsg() As String
	Private StrSentby() As String
	Private Strsubject() As String
	Private IntPriority() As String
	Private CreateDt() As String
	Private AlertId() As String
	Private ToId As String() 'to Keep track of To list or sender list Id.
	''' <summary>
	''' Index of the alert the next TimerAlert tick will show; the tick advances it after each
	''' display, and the navigation buttons only adjust it.
	''' </summary>
	Private Timeactive As Integer = 0
	Private count As Integer = 0 'It is nothing but the Number of tablerows shows that number of messages
    Private StrUserName As String = "By  " & gblUserName ' To see Who send the mesage

    Private Sub FrmAlert_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The stored preference is text, so Val turns "1" into 1 and anything else, including the
        ' "0" default, into a value that leaves the box unchecked. Setting Checked can raise
        ' ChkLoad_CheckedChanged, which writes the same value back.
        Dim LoadStatus As Int32 = Val(GetSetting(Application.ProductName, "AlertStartup", "Load", "0"))  'Alert in Start-up
        If LoadStatus = 1 Then
            ChkLoad.Checked = True
        Else
            ChkLoad.Checked = False
        End If
        init()
        Retrive()
    End Sub

	''' <summary>
	''' Returns the form to its collapsed read-only state (height 243). Priority index 1 is the
	''' middle choice, which Save maps to priority 2. Clearing txtAlertNo.Tag re-enables sending
	''' through Button1_Click.
	''' </summary>
	Private Sub init()
		TxtTo.Text = ""
		TxtTo.Tag = ""
		txtAlertNo.Text = ""
		txtAlertNo.Tag = ""
		txtSendmsg.Text = ""
		txtSubj.Text = ""
		CmbPriority.SelectedIndex = 1
		CmbLifeTime.SelectedIndex = 0
		BtnSend.Enabled = True
		PnlCompose.Visible = False
		BtnCreateMsg.Enabled = True
		BtnReply.Enabled = True
		lblCaptionmsg.Visible = False
		Pnlmain.Size = New System.Drawing.Size(545, 243)
		Me.Size = New System.Drawing.Size(545, 243)
	End Sub
	''' <summary>
	''' Returns Nothing, not an empty set, when the conversion fails, the set has no tables, the
	''' first table has no rows, or the call throws after the message box. In every case but the
	''' exception it also shows the caption label and stops the rotation.
	''' </summary>
	Private Function GetDataset()
		Dim StrXml As String
		Dim ObjXdoc As New XmlDocument
        Dim Ws As New WovenServ.WovenService
		Dim ds1 As New DataSet
		Dim parUid As WovenServ.SqlParameter
		parUid = New WovenServ.SqlParameter
		parUid.ParameterName = "@userID"
		parUid.DbType = WovenServ.DbType.Int64
		' The procedure is filtered by the logged-in user's id; Val turns a non-numeric id into 0.
		parUid.Value = Val(gblUserId)
		Try
			Dim parArry() As WovenServ.SqlParameter = {parUid}
			' The service result is serialised to its outer XML and reparsed, so cnvtToDs receives
			' a fresh XmlDocument.
			StrXml = Ws.FillDatasetFromProcedure("RetAlertMsg", parArry).OuterXml
			ObjXdoc.LoadXml(StrXml)
			ds1 = cnvtToDs(ObjXdoc)
			If ds1 Is Nothing Then
				lblCaptionmsg.Visible = True
				TimerAlert.Enabled = False
				Exit Function
			ElseIf ds1.Tables.Count = 0 Then
				lblCaptionmsg.Visible = True
				TimerAlert.Enabled = False
				Exit Function
			ElseIf ds1.Tables(0).Rows.Count = 0 Then
				TimerAlert.Enabled = False
				lblCaptionmsg.Visible = True
				Exit Function
			End If
			Return ds1
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try
	End Function
	''' <summary>
	''' Reloads the parallel arrays from GetDataset. Because GetDataset turns every empty case into
	''' Nothing, the first branch below is the one normally taken when there is nothing to show, and
	''' the old arrays and count are then left as they were.
	''' </summary>
	Private Function Retrive()
		Dim ds1 As New DataSet
		Try
			ds1 = GetDataset()
			If ds1 Is Nothing Then
				lblCaptionmsg.Visible = True
				TimerAlert.Enabled = False
				Exit Function
			ElseIf ds1.Tables.Count = 0 Then
				lblCaptionmsg.Visible = True
				TimerAlert.Enabled = False
				Exit Function
			ElseIf ds1.Tables(0).Rows.Count = 0 Then
				TimerAlert.Enabled = False
				lblCaptionmsg.Visible = True
				Exit Function
			End If
			RtxtReciveMsg.Text = ""
			' Add  A list
			ReDim TxtMsg(ds1.Tables(0).Rows.Count)
			ReDim StrSentby(ds1.Tables(0).Rows.Count)
			ReDim IntPriority(ds1.Tables(0).Rows.Count)
			ReDim CreateDt(ds1.Tables(0).Rows.Count)
			ReDim AlertId(ds1.Tables(0).Rows.Count)
			ReDim Strsubject(ds1.Tables(0).Rows.Count)
            ReDim ToId(ds1.Tables(0).Rows.Count)

            For inc As Integer = 0 To ds1.Tables(0).Rows.Count - 1
                TxtMsg(inc) = Trim(ds1.Tables(0).Rows(inc).Item("AlMsg"))
				StrSentby(inc) = Trim(ds1.Tables(0).Rows(inc).Item("AlCrBy"))
				' Val stores numbers as strings here; a priority of " 2 " becomes "2", which the
				' tick later compares against 1, 2 or 3.
				IntPriority(inc) = Val(ds1.Tables(0).Rows(inc).Item("AlPriority"))
				CreateDt(inc) = Trim(ds1.Tables(0).Rows(inc).Item("CrDate"))
				AlertId(inc) = Val(ds1.Tables(0).Rows(inc).Item("AltertId"))
				Strsubject(inc) = Trim(ds1.Tables(0).Rows(inc).Item("AlSubj"))
                ToId(inc) = Val(ds1.Tables(0).Rows(inc).Item("UID")) 'Get UID or to whom the message is send
            Next
            ' count is set only after every row has been copied. The timer restarts only while the
            ' pause button shows ">", so a paused display stays paused after a refresh.
            count = ds1.Tables(0).Rows.Count
            If count > 0 And Btnpause.Text = ">" Then
                lblCaptionmsg.Visible = False
                TimerAlert.Enabled = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
		End Try

	End Function

	''' <summary>
	''' Checks recipient, subject and body in that order and focuses the first empty one. The
	''' recipient test reads the Tag, which holds the chosen user ids, not the visible names.
	''' </summary>
	Private Function validate_TOSend() As Boolean
		If Len(TxtTo.Tag) = 0 Then
			MsgBox("Select To Address", MsgBoxStyle.Information, Me.Text)
			TxtTo.Focus()
			Return False
		ElseIf Trim(txtSubj.Text) = "" Then
			MsgBox("Enter Subject", MsgBoxStyle.Information, Me.Text)
			txtSubj.Focus()
			Return False
		ElseIf Trim(txtSendmsg.Text) = "" Then
			MsgBox("Enter Message To Send", MsgBoxStyle.Information, Me.Text)
			txtSendmsg.Focus()
			Return False
		Else
			Return True
		End If
	End Function
	''' <summary>
	''' Builds a header table with one row for the alert and a detail table with one row per
	''' recipient id, then sends both in a single service call.
	''' </summary>
	Private Function Save() As Boolean
		If validate_TOSend() = False Then Exit Function
		Dim ObjXdoc As XmlDocument
		Dim ds1 As New DataSet("tblalertmsg")
		Dim Priorityindex As Integer = 1
		ObjXdoc = New XmlDocument
		Dim Ws As New WovenServ.WovenService
		Me.Cursor = Cursors.WaitCursor
		Dim Strxml As String
		Try
			Dim tbl As DataTable = New DataTable("tblalertmsg")
			With tbl
				.Columns.Add("AlertMsg", Type.GetType("System.String"))
                .Columns.Add("Alertpriority", Type.GetType("System.Int64"))
                .Columns.Add("AlertCrby", Type.GetType("System.Int64"))
                .Columns.Add("AlertSubj", Type.GetType("System.String"))
				.Columns.Add("AlertLifeTime", Type.GetType("System.Int64"))
                .Columns.Add("PAlertId", Type.GetType("System.Int64"))
            End With
			Dim DR As DataRow = tbl.NewRow
			DR("AlertMsg") = Trim(txtSendmsg.Text)
			' Maps the combo position to a stored priority: 0 gives 1, 1 gives 2, anything else
			' (including no selection) forces the combo to its third entry and stores 3. The tick
			' uses the same numbers for red, blue and green.
			If CmbPriority.SelectedIndex = 0 Then
				Priorityindex = 1
			ElseIf CmbPriority.SelectedIndex = 1 Then
				Priorityindex = 2
			Else
				CmbPriority.SelectedIndex = 2
				Priorityindex = 3
			End If
            DR("Alertpriority") = Val(Priorityindex)
            DR("AlertCrby") = Val(gblUserId)
            DR("AlertSubj") = Trim(txtSubj.Text)
			DR("AlertLifeTime") = Val(CmbLifeTime.SelectedItem)
            ' RtxtReciveMsg.Tag holds the id of the alert on display, so a reply records its
            ' parent; with nothing shown Val gives 0.
            DR("PAlertId") = Val(RtxtReciveMsg.Tag)

            tbl.Rows.Add(DR)
			ds1.Tables.Add(tbl)

			tbl = New DataTable("tblalertmsgDtl")
			With tbl
                .Columns.Add("UserId", Type.GetType("System.Int64"))
            End With
			Dim StrList As String
            ' Recipients come from the comma list AlertUserHelp puts in TxtTo.Tag, e.g. "4,9"
            ' yields two detail rows with UserId 4 and 9.
            StrList = Trim(TxtTo.Tag)
			Dim StrAr() As String = StrList.Split(",")
            For inc As Integer = 0 To StrAr.Length - 1
                DR = tbl.NewRow
                DR("UserId") = StrAr(inc)
                tbl.Rows.Add(DR)
            Next
            ds1.Tables.Add(tbl)
            Ws = New WovenServ.WovenService
            Try

                Strxml = Ws.KAlertMessageSend(GetXMLDoc(ds1))
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Function
            End Try
            Ws.Dispose()
            Me.Cursor = Cursors.Default
            txtAlertNo.Text = Strxml

            ' The service returns text: a non-zero number such as "57" counts as the new alert
            ' number and clears the form. Text such as "Error" gives Val 0 and is shown as the
            ' failure message, while an empty reply shows nothing.
            If Val(Strxml) <> 0 Then
                Me.Cursor = Cursors.Default
                MsgBox("Message Sent", MsgBoxStyle.Information, Me.Text)
                init()
            Else
                If Len(Trim(Strxml)) <> 0 Then
                    MsgBox(Strxml, MsgBoxStyle.Critical, Me.Text)
                    Exit Function
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

	End Function
	''' <summary>
	''' Opens the user search and writes the picks back as two parallel comma lists: names into
	''' TxtTo.Text, ids into TxtTo.Tag. With ids {4, 9} the loop builds "4,9," and the trailing
	''' comma is then cut to "4,9".
	''' </summary>
	Private Sub AlertUserHelp()
        Dim User As String
        Dim userId As String

		Dim ObjAlertmsgsearch As New clsGblSearch
		Dim Objusertype As clsGblSearch.AlterMsgSendTo
		Objusertype = New clsGblSearch.AlterMsgSendTo
		Dim Tmp As Integer
		Dim Tmp1 As String
		Try
			Objusertype = ObjAlertmsgsearch.AlertMsgTo(Trim(TxtTo.Text), "User Help", 0)
			If Objusertype.Ret = True Then
				userId = ""
				User = ""
                For Each Tmp In Objusertype.UserID
                    userId += Tmp.ToString + ","
                Next
				For Each Tmp1 In Objusertype.UserName
					User += Tmp1.ToString + ","
				Next
                If userId.EndsWith(",") = True Then userId = userId.Substring(0, userId.Length - 1)
                If User.EndsWith(",") = True Then User = User.Substring(0, User.Length - 1)
				TxtTo.Text = User
                TxtTo.Tag = userId
            End If
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try
	End Sub
	Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

	''' <summary>
	''' The search opens only while no recipient ids are held; TxtTo_KeyUp clears the Tag once the
	''' text is emptied, which allows a new search.
	''' </summary>
	Private Sub TxtTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTo.KeyDown
		If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            If Trim(TxtTo.Tag) = "" Then
                AlertUserHelp()
            End If
		End If
	End Sub

	Private Sub lblTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTo.Click
		' Reuses the key handler by passing a synthetic F2 press, so clicking the label behaves
		' like pressing F2 in the box.
		Dim Key As System.Windows.Forms.KeyEventArgs = New System.Windows.Forms.KeyEventArgs(Keys.F2)
		TxtTo_KeyDown(sender, Key)
	End Sub

	Private Sub TxtTo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTo.KeyUp
		If Trim(TxtTo.Text) = "" Then TxtTo.Tag = ""
	End Sub
	''' <summary>
	''' Loads an existing alert by number into the compose fields for viewing. Sending is disabled,
	''' and Button1_Click also refuses while txtAlertNo.Tag holds a non-zero id.
	''' </summary>
	Private Sub AlertNoHelp()
		Dim ObjClsGblSearch As New clsGblSearch
		Dim ObjAlert As clsGblSearch.AlertType
		Try
			ObjAlert = ObjClsGblSearch.AlertNoHelp(Trim(txtAlertNo.Text))
			If ObjAlert.Ret = False Then Exit Sub
			txtAlertNo.Text = ObjAlert.AlertId
			txtAlertNo.Tag = ObjAlert.AlertId
			txtSubj.Text = ObjAlert.AlertSubj
			txtSendmsg.Text = ObjAlert.AlertMsg
			BtnSend.Enabled = False
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try
	End Sub

	Private Sub lblAlertNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAlertNo.Click
		Dim Key As System.Windows.Forms.KeyEventArgs = New System.Windows.Forms.KeyEventArgs(Keys.F2)
		txtAlertNo_KeyDown(sender, Key)
	End Sub
	Private Sub txtAlertNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAlertNo.KeyDown
		If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            If Trim(txtAlertNo.Text) = "" Then
                AlertNoHelp()
            End If
			End If
	End Sub

	''' <summary>
	''' Keeps the Tag in step with the text, so clearing the number also lifts the send block in
	''' Button1_Click.
	''' </summary>
	Private Sub txtAlertNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAlertNo.KeyUp
        If Trim(txtAlertNo.Text) = "" Then
            txtAlertNo.Tag = ""
            Exit Sub
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSend.Click
        If Val(txtAlertNo.Tag) <> 0 Then
            Exit Sub
        End If
		Save()
	End Sub

	Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
		init()
	End Sub

	''' <summary>
	''' The timer is switched on before the caption change. If the text actually changes to "&gt;",
	''' Btnpause_TextChanged turns it off again, and Retrive then turns it back on when rows exist.
	''' </summary>
	Private Sub BtnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefresh.Click
		TimerAlert.Enabled = True
		Btnpause.Text = ">"
		Retrive()
	End Sub

	Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Me.Close()
	End Sub

	Private Sub BtnCreateMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
	End Sub
	''' <summary>
	''' Shows the alert at Timeactive, then advances. With count = 3, successive ticks show 1/3,
	''' 2/3, 3/3. The fourth finds Timeactive = 3, resets it to 0 and shows 1/3 again. The Tag
	''' values give Save the parent id and give a reply its recipient.
	''' </summary>
	Private Sub TimerAlert_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAlert.Tick
        Try
            If Timeactive <= count - 1 Then
                RtxtReciveMsg.Text = (Timeactive + 1) & "." & TxtMsg(Timeactive) & vbCrLf
				RtxtReciveMsg.Tag = AlertId(Timeactive)
                lblRecordCount.Text = (Timeactive + 1) & "/" & count
                lblfrom.Text = "From : " & UCase(StrSentby(Timeactive))
                lblfrom.Tag = Val(ToId(Timeactive)) 'to get the Id of From list
				lblSub.Text = "Subj : " & UCase(Strsubject(Timeactive))
				If Val(IntPriority(Timeactive)) = 1 Then
					RtxtReciveMsg.ForeColor = Color.Red
				ElseIf Val(IntPriority(Timeactive)) = 2 Then
					RtxtReciveMsg.ForeColor = Color.Blue
				ElseIf Val(IntPriority(Timeactive)) = 3 Then
					RtxtReciveMsg.ForeColor = Color.Green
				End If
            Else
                Timeactive = 0
                RtxtReciveMsg.Text = (Timeactive + 1) & "." & TxtMsg(Timeactive) & vbCrLf
                RtxtReciveMsg.Tag = AlertId(Timeactive)
                lblRecordCount.Text = (Timeactive + 1) & "/" & count
                lblfrom.Text = "From : " & UCase(StrSentby(Timeactive))
                lblfrom.Tag = Val(ToId(Timeactive)) 'to get the Id of From list
                lblSub.Text = "Subj : " & UCase(Strsubject(Timeactive))
                If Val(IntPriority(Timeactive)) = 1 Then
                    RtxtReciveMsg.ForeColor = Color.Red
                ElseIf Val(IntPriority(Timeactive)) = 2 Then
                    RtxtReciveMsg.ForeColor = Color.Blue
                ElseIf Val(IntPriority(Timeactive)) = 3 Then
                    RtxtReciveMsg.ForeColor = Color.Green
                End If
            End If
            Timeactive = Timeactive + 1
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
	End Sub

	''' <summary>
	''' Timeactive already points at the alert the next tick will show; this adds one more.
	''' Re-enabling the timer restarts its interval.
	''' </summary>
	Private Sub btnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.Click
		TimerAlert.Enabled = False
		Timeactive = Timeactive + 1
		TimerAlert.Enabled = True
	End Sub

	''' <summary>
	''' Points at the last alert and leaves the timer stopped; that alert appears once the timer is
	''' next started.
	''' </summary>
	Private Sub btnEnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnd.Click
		TimerAlert.Enabled = False
		Timeactive = count - 1
		TimerAlert.Enabled = True
		TimerAlert.Enabled = False
	End Sub

	''' <summary>
	''' Steps the index back by one, never below 0, and restarts the interval.
	''' </summary>
	Private Sub btnprev_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnprev.Click
		TimerAlert.Enabled = False
		If Timeactive > 0 Then Timeactive = Timeactive - 1
		TimerAlert.Enabled = True
	End Sub

	Private Sub btnstart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnstart.Click
		TimerAlert.Enabled = False
		Timeactive = 0
		TimerAlert.Enabled = True
	End Sub

	''' <summary>
	''' Changing the caption first raises Btnpause_TextChanged, which sets the timer to the opposite
	''' state. The explicit assignment after it decides the final state, and chkAuto follows so
	''' automatic reloading pauses and resumes with the display.
	''' </summary>
	Private Sub Btnpause_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btnpause.Click
		If Btnpause.Text = ">" Then
			Btnpause.Text = "||"
			TimerAlert.Enabled = False
			chkAuto.Checked = False
		ElseIf Btnpause.Text = "||" Then
			Btnpause.Text = ">"
			TimerAlert.Enabled = True
			chkAuto.Checked = True
		End If
	End Sub

	''' <summary>
	''' Expands the form to height 459 to show the compose panel. Create and Reply stay disabled
	''' until init restores them after a send or a clear.
	''' </summary>
	Private Sub BtnCreateMsg_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCreateMsg.Click
		BtnCreateMsg.Enabled = False
		BtnReply.Enabled = False
		PnlCompose.Visible = True
		Pnlmain.Size = New System.Drawing.Size(545, 459)
		Me.Size = New System.Drawing.Size(545, 459)
	End Sub
	''' <summary>
	''' Each tick reloads the list from the service. It re-reads chkAuto so the reload timer stops
	''' once automatic refresh is unchecked.
	''' </summary>
	Private Sub TimerLoad_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerLoad.Tick
		If chkAuto.Checked = True Then
			TimerLoad.Enabled = True
		Else
			TimerLoad.Enabled = False
		End If
		Retrive()
	End Sub

	Private Sub chkAuto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAuto.CheckedChanged
		If chkAuto.Checked = True Then
			TimerLoad.Enabled = True
		Else
			TimerLoad.Enabled = False
		End If
	End Sub
	''' <summary>
	''' Pre-fills a reply from the alert on display. It strips the "From : " and "Subj : " prefixes
	''' the tick added and takes the recipient id from lblfrom.Tag. Setting the caption to "||" can
	''' enable the timer through Btnpause_TextChanged, so the next line stops it again.
	''' </summary>
	Private Sub BtnReply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReply.Click
        Dim StrSender As String
		Dim Subj As String
        Try

            If RtxtReciveMsg.Text = "" Then
                Exit Sub
            End If
            Btnpause.Text = "||"
            TimerAlert.Enabled = False
            BtnReply.Enabled = False
            BtnCreateMsg.Enabled = False
            StrSender = Trim(lblfrom.Text)
            Subj = Trim(lblSub.Text)
            TxtTo.Text = StrSender.Replace("From : ", "")
            TxtTo.Tag = Val(lblfrom.Tag)
            txtSubj.Text = Subj.Replace("Subj : ", "")
            txtSendmsg.Text = Trim(RtxtReciveMsg.Text) & vbCrLf & " ------- Reply ------------"
            PnlCompose.Visible = True
            Pnlmain.Size = New System.Drawing.Size(545, 459)
            Me.Size = New System.Drawing.Size(545, 459)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

	Private Sub RtxtReciveMsg_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RtxtReciveMsg.TextChanged
	End Sub
	''' <summary>
	''' Writes the shown alert as plain text to Alert.Txt in the startup folder, overwriting any
	''' earlier copy, then hands that path to Process.Start.
	''' </summary>
	Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
		If Trim(RtxtReciveMsg.Text) = "" Then Exit Sub
		RtxtReciveMsg.SaveFile(Application.StartupPath & "/Alert.Txt", RichTextBoxStreamType.PlainText) 'in Textformat
		System.Diagnostics.Process.Start(Application.StartupPath & "/Alert.Txt")

	End Sub

	''' <summary>
	''' Runs whenever the caption changes, including from code. Any handler that sets the caption
	''' must set TimerAlert.Enabled afterwards if it wants a different state.
	''' </summary>
	Private Sub Btnpause_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnpause.TextChanged
		If Btnpause.Text = ">" Then
			TimerAlert.Enabled = False
		ElseIf Btnpause.Text = "||" Then
			TimerAlert.Enabled = True
		End If
	End Sub

	''' <summary>
	''' Stores the startup preference as "1" or "0", the values FrmAlert_Load reads back with Val.
	''' </summary>
	Private Sub ChkLoad_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkLoad.CheckedChanged
		If ChkLoad.Checked = True Then
			SaveSetting(Application.ProductName, "AlertStartup", "Load", "1")
		Else
			SaveSetting(Application.ProductName, "AlertStartup", "Load", "0")
		End If
	End Sub

	Private Sub BtnClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
		Me.Close()
	End Sub

    Private Sub FrmAlert_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

	Private Sub FrmAlert_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

	End Sub

	Private Sub FrmAlert_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

	End Sub
End Class
