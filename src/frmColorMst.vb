' A Windows Forms screen for maintaining color master records: the user looks up a color, adds or
' edits one, deletes it, or prints a list of all colors. Toolbar clicks and function keys both go
' through tbrGeneral_ButtonClick, which sets OpType and locks or unlocks the text boxes before
' calling Save, Delete, Retrieve or RepPrint. Save and Delete call a remote WovenService and treat
' a blank reply as success; they then write a history entry and reset the form through Init. The
' loaded record's numeric id is kept in txtColorCode.Tag and sent with both save and delete
' requests.
Imports System.Xml
Public Class frmColorMst
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds "" while browsing and "New" or "Edit" while entering data. After a successful delete
    ''' it briefly holds "Delete". Save sends it to the service, HistorySave logs it as the
    ''' transaction type, and Retrieve runs only while it is "".
    ''' </summary>
    Private OpType As String

    Private Sub ClearText()
        txtColorCode.Text = ""
        ' A Tag of 0 means no stored record, so a color saved after Add goes out with ColorId 0.
        txtColorCode.Tag = 0
        txtColorDesc.Text = ""
    End Sub

    ''' <summary>
    ''' Passing True makes both boxes read-only and False makes them editable, so the argument means
    ''' locked, not enabled.
    ''' </summary>
    Private Sub Ena_Dis(ByVal Ena As Boolean)
        txtColorCode.ReadOnly = Ena
        txtColorDesc.ReadOnly = Ena
    End Sub

    ''' <summary>
    ''' Returns the form to browse state. Clearing LabelTrackChanges.Tag stops a change note from
    ''' one operation being logged with the next.
    ''' </summary>
    Private Sub Init()
        ToolbarWhenLoad(tbrGeneral)
        tbrGeneral.Buttons(9).Visible = False
        ClearText()
        OpType = ""
        LabelTrackChanges.Tag = ""
        Ena_Dis(True)
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        With e.Button
            ' Dispatch is by the button's Tag string, so a button whose tag is not listed here
            ' does nothing.
            Select Case .Tag
                Case "Add"
                    ClearText()
                    Ena_Dis(False)
                    OpType = "New"
                    ToolbarWhenAdd(tbrGeneral)
                    If txtColorCode.Enabled Then txtColorCode.Focus()
                ' Edit keeps the loaded text and Tag, so Save sends the existing ColorId together
                ' with OpType "Edit".
                Case "Edit"
                    OpType = "Edit"
                    Ena_Dis(False)
                    ToolbarWhenAdd(tbrGeneral)
                    If txtColorCode.Enabled Then txtColorCode.Focus()
                Case "Delete"
                    Delete()
                Case "Exit"
                    Close()
                Case "Save"
                    Save()
                Case "Mode"
                    ' Answering No leaves the current entry and OpType untouched. Yes discards
                    ' them through Init.
                    If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    Init()
                ' The "Help" tag opens the color search, not help text.
                Case "Help"
                    Retrieve()
                Case "Print"
                    RepPrint()
            End Select
        End With
    End Sub


	Private Sub Save()
		If (Not Valid_To_Save()) Then
			Exit Sub
		End If
		' Packs the entry into a one-row table named tblColorMst. GetXMLDoc turns it into the XML
		' that bColorSave receives.
		Dim Ds As New DataSet("Color")
		Dim objWvn As Target.WovenServ.WovenService
		Me.Cursor = Cursors.WaitCursor
		Dim dr As DataRow
		Dim dt As DataTable
		dt = New DataTable("tblColorMst")
		With dt
			.Columns.Add("ColorCode", Type.GetType("System.String"))
			.Columns.Add("ColorId", Type.GetType("System.Int64"))
			.Columns.Add("ColorDesc", Type.GetType("System.String"))
			.Columns.Add("OpType", Type.GetType("System.String"))
		End With
		dr = dt.NewRow()
		dr("ColorCode") = Trim(txtColorCode.Text)
		' Val turns the Tag into a number; after Add it is 0.
		dr("ColorId") = Val(txtColorCode.Tag)
		dr("ColorDesc") = Trim(txtColorDesc.Text)
		dr("OpType") = OpType
		dt.Rows.Add(dr)
		Ds.Tables.Add(dt)

		Dim filename As String = CreateFileName("ColorMstSave")
		objWvn = New Target.WovenServ.WovenService
		Dim strmsg As String
		Try
			' If the service call throws, the cursor is restored and the message is shown. The
			' form stays in entry mode so the user can retry.
			strmsg = objWvn.bColorSave(modCommon.GetXMLDoc(Ds))
		Catch ex As Exception
			objWvn.Dispose()
			Me.Cursor = Cursors.Default
			MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
			Exit Sub
		End Try
		Me.Cursor = Cursors.Default
		' A reply that is empty or only spaces means success. Any other text is shown as the
		' error, and the form is left editable for correction.
		If Trim(strmsg) = "" Then
			Me.Cursor = Cursors.Default
			HistorySave()
			MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
			Init()
		Else
			objWvn.Dispose()
			MsgBox(strmsg, MsgBoxStyle.Critical, Me.Text)
			Exit Sub
		End If
		objWvn.Dispose()
	End Sub

	Private Sub Delete()
		Dim objWvn As Target.WovenServ.WovenService
		Dim strmsg As String
		' Answering No cancels before any service call is made.
		If MsgBox("Do You Want to Delete ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
		objWvn = New Target.WovenServ.WovenService
		Me.Cursor = Cursors.WaitCursor
		Try
			' Only the numeric id in the Tag is sent; the code and description text are not.
			strmsg = objWvn.bColorDelete(Val(txtColorCode.Tag))
			objWvn = Nothing
		Catch ex As Exception
			objWvn = Nothing
			Me.Cursor = Cursors.Default
			MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
			Exit Sub
		End Try
		Me.Cursor = Cursors.Default
        If Trim(strmsg) = "" Then
            ' OpType is set only after the service reports success, so HistorySave logs the
            ' deletion. Init then clears it.
            OpType = "Delete"
            HistorySave()
            MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(strmsg, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
		Init()
	End Sub

	''' <summary>
	''' Checks the code first and then the description, so only one message appears at a time. An
	''' early Exit Function returns the default False.
	''' </summary>
	Private Function Valid_To_Save() As Boolean
		If Trim(txtColorCode.Text) = "" Then
			MsgBox("Please Enter the ColorCode.", MsgBoxStyle.Critical, Me.Text)
			If txtColorCode.Enabled Then txtColorCode.Focus()
			ShowError(txtColorCode, "Please Enter the ColorCode")
			Exit Function
		End If
		If Trim(txtColorDesc.Text) = "" Then
			MsgBox("Please Enter the Color Description.", MsgBoxStyle.Critical, Me.Text)
			If txtColorDesc.Enabled Then txtColorDesc.Focus()
			ShowError(txtColorDesc, "Please Enter the Color Description")
			Exit Function
		End If
		Return True
	End Function

	Private Sub Retrieve()
		' Searching during Add or Edit would overwrite what the user typed, so it only runs while
		' OpType is "".
		If OpType <> "" Then
			Exit Sub
		End If
		Dim objClrh As New clsGblSearch
		Dim rClrType As New clsGblSearch.ColorType
		' The trimmed code currently in the box is passed to the search.
		rClrType = objClrh.ColorMaster(Trim(txtColorCode.Text), "Color Master", "", 0)

		' When Ret is False, the fields and toolbar stay as they were.
		If rClrType.Ret Then
			txtColorCode.Text = Trim(rClrType.ColorCode)
			txtColorCode.Tag = Val(rClrType.ColorId)
			txtColorDesc.Text = Trim(rClrType.ColorDesc)
			ToolbarWhenEditOrDelete(tbrGeneral)
			' Buttons(2) is hidden for this record whenever Check4Del returns True for "MstVColor"
			' and its id.
			If Check4Del("MstVColor", Val(txtColorCode.Tag)) Then tbrGeneral.Buttons(2).Visible = False
		End If

		tbrGeneral.Buttons(9).Visible = False
		rClrType = New clsGblSearch.ColorType
		objClrh = Nothing
	End Sub

    Private Sub frmColorMst_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub

    Private Sub lblColorCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblColorCode.Click
        Retrieve()
    End Sub

    ''' <summary>
    ''' Each function key builds click arguments for a fixed toolbar index. It dispatches only if
    ''' that button is visible, so keys follow the same availability as the toolbar. F10 does
    ''' nothing.
    ''' </summary>
    Private Sub frmColorMst_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then
            Dim o As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible Then tbrGeneral_ButtonClick(sender, o)
        End If
        If e.KeyCode = Keys.F3 Then
            Dim o As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible Then tbrGeneral_ButtonClick(sender, o)
        End If
        If e.KeyCode = Keys.F5 Then
            Dim o As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible Then tbrGeneral_ButtonClick(sender, o)
        End If
        If e.KeyCode = Keys.F6 Then
            Dim o As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible Then tbrGeneral_ButtonClick(sender, o)
        End If
        If e.KeyCode = Keys.F7 Then
            Dim o As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9))
            If tbrGeneral.Buttons(9).Visible Then tbrGeneral_ButtonClick(sender, o)
        End If
        If e.KeyCode = Keys.F8 Then
            Dim o As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible Then tbrGeneral_ButtonClick(sender, o)
        End If
        If e.KeyCode = Keys.F9 Then
            Dim o As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible Then tbrGeneral_ButtonClick(sender, o)
        End If
        If e.KeyCode = Keys.F10 Then
        End If
        If e.KeyCode = Keys.F2 Then
            Dim o As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible Then tbrGeneral_ButtonClick(sender, o)
        End If
    End Sub

    ''' <summary>
    ''' Fetches all colors from RepColorMst and writes them as an HTML table to Report.html under
    ''' CommonAppDataPath. The table starts with a serial-number column.
    ''' </summary>
    Private Sub RepPrint()
        Dim xDoc As New Xml.XmlDocument
        Dim wvnserv As New Target.WovenServ.WovenService
        Dim ds As New DataSet
        Dim i As Long
        Me.Cursor = Cursors.WaitCursor
		Dim strW As String, TDetail As String, StrPrint As String
        Try
			TDetail = "" : StrPrint = ""
			StrPrint = "<TR><TD Width = 40> <Font Face=Verdana size=1 color=Black> S.No </FONT> </TD> "
			strW = wvnserv.RepColorMst().OuterXml
			StrPrint = "<Html><Body><H4 Align=Center > <Font Face=Verdana> Color Master </Font> </H4><Center><TABLE border=1 cellspacing = 0 width=500> " & StrPrint

			Dim xdoc1 As New XmlDocument
			xdoc1.LoadXml(strW)
			ds = cnvtToDs(xdoc1)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

		Dim strFileName As String = CreateFileName("ColorReport")
		ds = GetDataSet(strW, strFileName)

		Me.Cursor = Cursors.Default

		' Any earlier report file is deleted before a new one is created.
		If Len(Dir(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) <> 0 Then Kill(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html")

		Try
			Dim f As New IO.FileStream(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)
			Dim t As New IO.StreamWriter(f)

            ' If no table comes back, the file holds only the heading and the S.No header cell.
            If ds.Tables.Count <> 0 Then
                With ds.Tables(0).Rows(0)

                    StrPrint += " <TD Width = 150> <Font Face=Verdana size=1> ColorCode  &nbsp; </FONT> </TD> "
                    StrPrint += " <TD Width = 100> <Font Face=Verdana size=1>Color Description &nbsp;</FONT> </TD> "

                    For i = 0 To ds.Tables(0).Rows.Count - 1
                        With ds.Tables(0).Rows(i)
                            ' The serial number is i plus one, so the first row shows 1 and the
                            ' tenth shows 10.
                            TDetail += "<TR> <TD Width = 50><Font Face=Verdana size=1 Color=Black>" & Val(i) + 1 & "&nbsp;</FONT> </TD>"
                            TDetail += " <TD Width = 150><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("ColorCode")) & "&nbsp;</FONT> </TD>"
                            TDetail += " <TD Width = 100><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("ColorDesc")) & "&nbsp;</FONT> </TD>"

                        End With
                    Next
                    TDetail += " </Table><P></P>"

                End With
            End If
			StrPrint += TDetail & " </Center> </Body></Html>"
			t.Write(StrPrint)
			t.Close()
			f.Close()

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

	End Sub

	''' <summary>
	''' Fills the shared history fields and then calls SaveHistory. Form id 12 identifies this
	''' screen, and the comment records the trimmed color code.
	''' </summary>
	Private Sub HistorySave()
		History_Form_Id = 12
		History_Transaction_Comments = "Color : " + Trim(txtColorCode.Text)
		History_Transaction_Type = OpType
		' The track-change note is cut to its first 200 characters.
		History_TrackChanges = Microsoft.VisualBasic.Left(Trim(LabelTrackChanges.Tag), 200)
		SaveHistory()
	End Sub

    Private Sub LabelTrackChanges_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        ' InputBox returns an empty string when cancelled, so cancelling clears any earlier note.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes", "")
    End Sub

End Class
