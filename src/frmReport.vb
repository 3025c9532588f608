''' <summary>
''' A form that shows a report in the rich text box RTB1 and lets the user search it, zoom, go full
''' screen, print, export, save a plain-text copy into a chosen folder and mail the report.
''' Printing, Excel export and closing are passed on through the Print, ExportToExcel and
''' DisposeReport events, so the work itself is left to whoever handles them. Search state lives in
''' fields between calls, so each Search call finds the next match. The copy folder is kept with
''' GetSetting/SaveSetting under "Mail"/"Path"/"CopyFolder", and two option flags come from
''' xml\DOSxml.xml, which the check boxes write back once loading has finished. The shared FilePath
''' set by a Word export is the file the email Attach option sends.
''' </summary>
Public Class frmReport
    Inherits System.Windows.Forms.Form
    Dim Filename1 As String

    Dim Regval As String
    Dim Fb As New FolderBrowserDialog()
    Dim Fullpath As String
    Dim Filenam2 As String
    Public FileName As String
    ''' <summary>
    ''' Stays False until the first Excel export, so the ExportToExcel handler can tell a first
    ''' export from later ones.
    ''' </summary>
    Private excelopened As Boolean
    ''' <summary>
    ''' Shared by every frmReport instance; it is set only by a successful non-Excel export and read
    ''' by the email Attach branch.
    ''' </summary>
    Public Shared FilePath As String
    Dim DSChar As New DataSet
    ''' <summary>
    ''' False while frmReport_Load sets the check boxes, so the CheckedChanged handlers that this
    ''' triggers do not write the XML file or offer to close.
    ''' </summary>
    Dim FstChk As Boolean
    ''' <summary>
    ''' Set True when the user closes the form after changing a flag.
    ''' </summary>
    Public Reopen As Boolean = False

    ''' <summary>
    ''' Where the next search begins, the term last searched and the number of matches found since
    ''' the last restart.
    ''' </summary>
    Dim searchStart As Integer = 0
    Dim searchstring As String = ""
    Dim searchcount As Integer = 0
    Dim bc As Color = Color.Bisque
    Dim fc As Color = Color.Brown

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' These three handlers have no Handles clause, so they are wired here; adding a Handles
        ' clause as well would run them twice.
        AddHandler btnEmail.Click, AddressOf btnEmail_Click
        AddHandler Btn_mtf.Click, AddressOf Btn_mtf_Click
        AddHandler Load, AddressOf frmReport_Load
    End Sub

    Public Event Print(ByVal Copies As Integer)
    Public Event ExportToExcel(ByVal B As Boolean)
    Public Event DisposeReport()

    ''' <summary>
    ''' Returns the index of the next match at or after searchStart, or -1. A searchEnd of -1
    ''' searches to the end of the text, and any other searchEnd not above searchStart gives -1
    ''' without searching (start 5, end 3 gives -1).
    ''' </summary>
    Public Function FindMyText(ByVal searchText As String, ByVal searchStart As Integer, Optional ByVal searchEnd As Integer = -1) As Integer
        Dim retVal As Integer = -1
        ' Make sure the values are acceptable. 
        If searchText.Length > 0 And searchStart >= 0 Then
            Dim indexToText As Integer
            If searchEnd > searchStart Or searchEnd = -1 Then
                ' Find the text between the search options. 
                indexToText = Me.RTB1.Find(searchText, searchStart, searchEnd, RichTextBoxFinds.None)
                ' Determine whether the text was found.
                If indexToText >= 0 Then
                    retVal = indexToText
                End If
            End If
        End If
        Return retVal
    End Function
    ''' <summary>
    ''' Works as find-next. A changed trimmed term restarts at position 0, and each hit moves
    ''' searchStart past the match, so "ab" found at 10 makes the next search begin at 12.
    ''' </summary>
    Public Sub Search()
        If Trim(tbSearch.Text) = "" Then Exit Sub
        Dim indexToText As Int32
        If searchstring <> Trim(tbSearch.Text) Then
            searchcount = 0
            searchStart = 0
            searchstring = Trim(tbSearch.Text)
        End If
        indexToText = FindMyText(searchstring, searchStart)
        If indexToText = -1 Then
            If searchcount = 0 Then
                MsgBox("Search Text Not Found !", MsgBoxStyle.Information, Me.Text)
                tbSearch.Focus()
            Else
                MsgBox(" End of Document ! [" & searchcount.ToString & " Match(s) Found ]", MsgBoxStyle.Information, Me.Text)
            End If
            ' After the last match, the position and count reset, so the next press starts again
            ' from the top.
            searchStart = 0
            searchcount = 0
        Else
            searchcount += 1
            Me.RTB1.SelectionStart = indexToText
            Me.RTB1.SelectionLength = searchstring.Length
            Me.RTB1.Select()
            searchStart = indexToText + searchstring.Length
        End If
    End Sub
    Private Sub RTB1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RTB1.KeyDown
        If e.KeyCode = Keys.Enter Then Search()
        If e.KeyCode = Keys.Escape Then tbSearch.Focus()
    End Sub
    Private Sub btnzoomp_Clic(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnzoomp.Click
        ' Steps of 0.3 inside the RichTextBox zoom range; from 1.0, zooming out gives about 0.7,
        ' then about 0.4, and then stops because 0.4 is not above 0.5.
        If Me.RTB1.ZoomFactor < 64 Then
            Me.RTB1.ZoomFactor += 0.3
        End If
    End Sub

    Private Sub btnZoomm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomm.Click
        If Me.RTB1.ZoomFactor > 0.5 Then
            Me.RTB1.ZoomFactor -= 0.3
        End If

    End Sub
    ''' <summary>
    ''' Full-screen mode; frmReport_KeyDown undoes it on Escape.
    ''' </summary>
    Private Sub btnFull_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFull.Click
        pnltop.Visible = False
        pnlBottom.Visible = False
        Me.FormBorderStyle = FormBorderStyle.None
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Search()
    End Sub

    Private Sub tbSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSearch.KeyDown
        If e.KeyCode = Keys.Enter Then Search()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Val reads leading digits, so an empty box gives 0 and "3" raises Print(3).
        If Val(tbnoc.Text.Trim) = 0 Then
            MsgBox("Enter The No.of Copies", MsgBoxStyle.Information, Me.Text)
            tbnoc.Focus()
            Exit Sub
        End If
        RaiseEvent Print(CInt(Val(tbnoc.Text.Trim)))
    End Sub

    Private Sub frmReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Hidden panels mark full-screen mode, so Escape has no effect otherwise.
        If e.KeyCode = Keys.Escape And pnltop.Visible = False Then
            pnltop.Visible = True
            pnlBottom.Visible = True
            Me.FormBorderStyle = FormBorderStyle.Sizable
            Me.WindowState = FormWindowState.Maximized
            Me.StartPosition = FormStartPosition.CenterScreen
        End If
    End Sub

    Private Sub btnCLose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCLose.Click
        Me.Close()
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim sfd As New SaveFileDialog, myprocess As Int32, OSVer As OperatingSystem, sysdir As String
        ' Excel export raises the event with the old flag and then sets it; any other choice saves
        ' the text through a dialog and opens it in WordPad.
        If Me.cmbExport.Text.ToUpper = "MICROSOFT EXCEL" Then
            RaiseEvent ExportToExcel(Me.excelopened)
            Me.excelopened = True
        Else
            If Me.cmbExport.Text.ToUpper = "WORD DOCUMENT" Then
                sfd.Filter = "(*.*)|*.*"
                ' The Word choice adds a catch-all filter and a default name built from the day,
                ' month and year without zero padding; for day 5 of month 3 the name starts
                ' "Temp[5-3-".
                sfd.FileName = "Temp[" & Now.Day.ToString & "-" & Now.Month.ToString & "-" & Now.Year.ToString & "].RTF"
            End If
            If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' SaveFile with no stream type writes rich text, keeping formatting, unlike the
                ' plain-text copy in SaveReportAs.
                Me.RTB1.SaveFile(sfd.FileName)
                FilePath = sfd.FileName
            Else
                Exit Sub
            End If
            OSVer = Environment.OSVersion
            ' Keeps only the drive: "C:\Windows\System32" becomes "C:", so WordPad is looked for
            ' under "C:\Program Files\...".
            sysdir = Environment.SystemDirectory.Substring(0, Environment.SystemDirectory.IndexOf("\"))
            If OSVer.Platform = PlatformID.Win32NT Then
                myprocess = Shell(sysdir & "\Program Files\Windows NT\Accessories\wordpad.exe """ & FilePath & """", AppWinStyle.MaximizedFocus)
            ElseIf OSVer.Platform = PlatformID.Win32Windows Then
                Try
                    myprocess = Shell(sysdir & "\Program Files\Accessories\wordpad.exe """ & FilePath & """", AppWinStyle.MaximizedFocus)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                End Try
            Else
                Try
                    myprocess = Shell(sysdir & "\Program Files\Windows NT\Accessories\wordpad.exe """ & FilePath & """", AppWinStyle.MaximizedFocus)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the copy folder and the Special and Excel flags of xml\DOSxml.xml; FstChk is set last,
    ''' so setting the boxes here writes nothing back.
    ''' </summary>
    Private Sub frmReport_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Label2.Text = GetSetting("Mail", "Path", "CopyFolder", "Path Not Yet Set")
        ' Dir returns an empty string for a missing file, so the flags load only when the file
        ' exists; it must hold a first table whose first row has Special and Excel columns.
        If Len(Dir(Application.StartupPath + "\xml\DOSxml.xml")) Then
            DSChar = New DataSet
            DSChar.ReadXml(Application.StartupPath + "\xml\DOSxml.xml")
            ChkSpecial.Checked = (Val(DSChar.Tables(0).Rows(0).Item("Special")) = 1)
            chkExpExcel.Checked = (Val(DSChar.Tables(0).Rows(0).Item("Excel")) = 1)
        End If
        FstChk = True
    End Sub

    ''' <summary>
    ''' Saves the report text into the folder set with the path button, under the name the user
    ''' gives; Filenam2 and Fullpath then name the saved file. False when no folder is set or no
    ''' name is given.
    ''' </summary>
    Private Function SaveReportAs() As Boolean
        ' With no folder stored, GetSetting returns an empty string, which stops the save.
        Regval = GetSetting("Mail", "Path", "CopyFolder")
        If Regval = "" Then
            MsgBox("Path Not Yet Set", MsgBoxStyle.Information, Me.Text)
            Return False
        End If
        Filename1 = Trim(InputBox("File Name", Me.Text))
        If Filename1 = "" Then Return False
        ' A name of "may" is saved as "may.txt" in the chosen folder; the text is written as plain
        ' text, so formatting is dropped.
        Filenam2 = Filename1 & ".txt"
        Fullpath = System.IO.Path.Combine(Regval, Filenam2)
        RTB1.SaveFile(Fullpath, RichTextBoxStreamType.PlainText)
        Return True
    End Function

    Private Sub Btn_mtf_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If SaveReportAs() Then MsgBox("Report Saved As " & Fullpath, MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the mail window with the report attached: the file shown (Attach), or the text saved
    ''' first under a name of the user's (AttachAs).
    ''' </summary>
    Private Sub btnEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' AttachAs saves a fresh copy first; a cancelled name or a missing folder sends
            ' nothing.
            If rbattas.Checked Then
                If Not SaveReportAs() Then Exit Sub
            Else
                ' Attach sends the file from the last export, held in the shared FilePath.
                Fullpath = FilePath
                Filenam2 = System.IO.Path.GetFileName(FilePath)
            End If
            ' The mail form gets both the full path and the bare file name of the attachment.
            Dim Mail As New FrmOutlookMail(Fullpath, Filenam2)
            Mail.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmReport_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Raised on every close, including the closes offered after a flag change.
        RaiseEvent DisposeReport()
    End Sub

    Private Sub ChkSpecial_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSpecial.CheckedChanged
        ' The flag is written only when the XML file exists and loading has finished; the whole
        ' DataSet is written back, overwriting the file.
        If Len(Dir(Application.StartupPath + "\xml\DOSxml.xml")) And (Me.FstChk) Then
            If Me.ChkSpecial.Checked Then
                DSChar.Tables(0).Rows(0).Item("Special") = 1
            Else
                DSChar.Tables(0).Rows(0).Item("Special") = 0
            End If
            DSChar.WriteXml(Application.StartupPath + "\xml\DOSxml.xml")
            If MsgBox("The Report has to be closed and reopened for the changes to take effect." & vbCr & "Do you want to close ?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                ' Marks this close as one that needs the report reopened before the changed flag
                ' takes effect.
                Me.Reopen = True
                Me.Close()
            End If

        End If
    End Sub

    Private Sub pnlBottom_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlBottom.Paint

    End Sub

    Private Sub btn_cp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cp.Click
        Try
            If MsgBox("Do You want to Change to Folder", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
            ' Cancelling either prompt leaves the stored folder unchanged.
            If Fb.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
            ' Clears the whole Path section after a folder is chosen.
            If Not GetAllSettings("Mail", "Path") Is Nothing Then DeleteSetting("Mail", "Path")
            Regval = Fb.SelectedPath
            ' The new folder is stored as CopyFolder, which SaveReportAs and the label both read.
            SaveSetting("Mail", "Path", "CopyFolder", Regval)
            MsgBox("Folder Successfully Set", MsgBoxStyle.Information, Me.Text)
            Label2.Text = GetSetting("Mail", "Path", "CopyFolder", Regval)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub chkExpExcel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExpExcel.CheckedChanged
        ' Same rule as ChkSpecial: the write happens only after loading, and only when the file
        ' exists.
        If Len(Dir(Application.StartupPath + "\xml\DOSxml.xml")) And (Me.FstChk) Then
            If Me.chkExpExcel.Checked Then
                DSChar.Tables(0).Rows(0).Item("Excel") = 1
            Else
                DSChar.Tables(0).Rows(0).Item("Excel") = 0
            End If
            DSChar.WriteXml(Application.StartupPath + "\xml\DOSxml.xml")
            If MsgBox("The Report has to be closed and reopened for the changes to take effect." & vbCr & "Do you want to close ?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                Me.Reopen = True
                Me.Close()
            End If
        End If
    End Sub

    Private Sub tbnoc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbnoc.KeyPress
        ' Marking every other key except Backspace handled keeps non-digits out of the copies box.
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = ControlChars.Back Then
            Exit Sub
        End If
        e.Handled = True
    End Sub
End Class
