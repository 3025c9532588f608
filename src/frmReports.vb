' Shows a report page held in a WebControl, and lets the user print it, open it in Word or Excel,
' save a copy of it, or attach it to a mail. Every export works from one file, Report.html, under
' Application.CommonAppDataPath. The copy folder is stored in the registry through
' GetSetting/SaveSetting under "Mail"/"Path"/"CopyFolder", and Change Path writes it. SaveReportAs
' reads that folder and leaves its result in the Fullpath and Filenam2 fields. Save As and Mail
' must call it before they read those fields.
Imports AxSHDocVW
Imports ADODB
Imports BMSAudit.AuditTrailDataAccess
Public Class frmReports
    Public FileName As String
    ''' <summary>
    ''' One PrintDocument is shared by preview, print and page setup, so margins chosen in Page
    ''' Setup carry over to later previews and prints.
    ''' </summary>
    Public pdoc As New System.Drawing.Printing.PrintDocument()


    Dim Filename1 As String
    ''' <summary>
    ''' Regval, Fullpath and Filenam2 are filled by SaveReportAs and Txt_Mail_Click and read
    ''' afterwards, so their values are only current right after one of those runs.
    ''' </summary>
    Dim Regval As String
    Dim Fb As New System.Windows.Forms.FolderBrowserDialog
    Dim Fullpath As String
    Dim Filenam2 As String

    Public Sub New()
        InitializeComponent()
        ' These three handlers have no Handles clause, so this is their only wiring to the
        ' buttons.
        AddHandler Button1.Click, AddressOf Button1_Click
        AddHandler Txt_Mtf.Click, AddressOf Txt_Mtf_Click
        AddHandler Txt_Mail.Click, AddressOf Txt_Mail_Click
    End Sub

    Private Sub frmReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' AttachAs is the default, so Mail saves a named copy first unless the user picks Attach.
        rbattas.Checked = True

        ' The default value Regval is only read when the setting is non-empty, so its value at
        ' load time does not matter.
        If GetSetting("Mail", "Path", "CopyFolder") = "" Then
            Label1.Text = "Path Not Yet Set"
        Else

            Label1.Text = GetSetting("Mail", "Path", "CopyFolder", Regval)
        End If

        ' Word and Excel export are offered only to users with advanced options.
        If gblUserDet.blnAdvOpts Then
            CmdExport.Visible = True
            Button1.Visible = True
        Else
            CmdExport.Visible = False
            Button1.Visible = False
        End If
    End Sub

    Private Sub butShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butShow.Click
        Me.Close()
    End Sub

    Private Sub butPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPrint.Click

    End Sub

    Private Sub ShowReport()

    End Sub
    Dim l As Integer
    ''' <summary>
    ''' l counts activations, so ShowReport runs on the first activation only and not each time the
    ''' form regains focus.
    ''' </summary>
    Private Sub frmReports_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        l = l + 1
        If l > 1 Then
        Else
            ShowReport()
        End If
    End Sub
    Private Sub btnPrintPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim PaperHeight As Integer, PaperWidth As Integer, MarginLeft As Integer, MarginTop As Integer
        Dim PrintPreview As New PrintPreviewDialog()
        ' DocumentName only labels the print job; it does not load Report.html into pdoc.
        pdoc.DocumentName = Application.CommonAppDataPath & "\Report.html"

        With pdoc.DefaultPageSettings
            ' Set the local variables to hold the actual paper sizes
            PaperHeight = .PaperSize.Height - .Margins.Top - .Margins.Bottom
            ' Printable width is paper width minus both margins: 850 wide with 100 per side gives
            ' 650, in hundredths of an inch.
            PaperWidth = .PaperSize.Width - .Margins.Left - .Margins.Right
            MarginLeft = .Margins.Left
            MarginTop = .Margins.Top
        End With

        ' Check for a portrait page
        If pdoc.DefaultPageSettings.Landscape Or (Not pdoc.DefaultPageSettings.Landscape) Then
            Dim Temp As Integer
            Temp = PaperHeight
            PaperHeight = PaperWidth
            PaperWidth = Temp
        End If

        Try
            PrintPreview.Document = pdoc
            PrintPreview.ShowDialog()
        Catch ex As Exception
            ' Preview needs an installed printer to build pages, so failures are reported as a
            ' printer problem.
            MessageBox.Show("An error occurred while trying to load the document for Print Preview. Make sure you currently have access to a printer. A printer must be connected and accessible for Print Preview to work.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub btnPrintDialog_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim PrintDialog As New PrintDialog
        PrintDialog.Document = pdoc
        If PrintDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            pdoc.Print()

        End If
    End Sub
    Private Sub btnPageSetup_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim PgSetup As New PageSetupDialog()
        With PgSetup
            .Document = pdoc

            ' Set the PageSetupDialog to use the page settings
            ' established in the document.
            .PageSettings = pdoc.DefaultPageSettings
        End With

        ' Show page setup dialog
        If PgSetup.ShowDialog() = System.Windows.Forms.DialogResult.OK Then pdoc.DefaultPageSettings = PgSetup.PageSettings
    End Sub

    Private Sub CmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExport.Click

        ' Word is late-bound, so a missing Word or an open failure is silently skipped and nothing
        ' is shown.
        On Error Resume Next

        Dim oappword As Object
        Dim ddoc As Object

        oappword = CreateObject("Word.Application")

        ddoc = oappword.Documents.open(Application.CommonAppDataPath & "\Report.html")

        oappword.Visible = True
        oappword.AppActivate("MicroSoft Word")

    End Sub

    Private Sub Txt_ChPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_ChPath.Click
        Try
            If MsgBox("Do You want to Change to Folder", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
            If Fb.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
            If GetSetting("Mail", "Path", "CopyFolder") <> "" Then
                ' Passing Nothing as the key deletes the whole "Path" section before the new
                ' folder is saved.
                DeleteSetting("Mail", "Path", Nothing)
            End If
            Regval = Fb.SelectedPath
            SaveSetting("Mail", "Path", "CopyFolder", Regval)
            MsgBox("Folder Successfully Set", MsgBoxStyle.Information, Me.Text)
            ' The label is re-read from the registry, so it shows what was actually stored.
            Label1.Text = GetSetting("Mail", "Path", "CopyFolder", Regval)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Export Excel: opens the report page in Excel, as Export Word does in Word.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        Dim oappExcel As Object
        oappExcel = CreateObject("Excel.Application")
        oappExcel.Workbooks.Open(Application.CommonAppDataPath & "\Report.html")
        oappExcel.Visible = True
    End Sub

    ''' <summary>
    ''' Save As: copies the report page into the folder set with Change Path, under the name the
    ''' user gives. False when no folder is set or no name is given.
    ''' </summary>
    Private Function SaveReportAs() As Boolean
        Regval = GetSetting("Mail", "Path", "CopyFolder")
        If Regval = "" Then
            MsgBox("Path Not Yet Set", MsgBoxStyle.Information, Me.Text)
            Return False
        End If
        ' Input is trimmed and ".html" added: " q1 " in folder C:\Out gives C:\Out\q1.html. An
        ' existing file is overwritten, and copy errors reach the caller's Try.
        Filename1 = Trim(InputBox("File Name", Me.Text))
        If Filename1 = "" Then Return False
        Filenam2 = Filename1 & ".html"
        Fullpath = System.IO.Path.Combine(Regval, Filenam2)
        System.IO.File.Copy(Application.CommonAppDataPath & "\Report.html", Fullpath, True)
        Return True
    End Function

    Private Sub Txt_Mtf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If SaveReportAs() Then MsgBox("Report Saved As " & Fullpath, MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Mail: opens the mail window with the report page attached, as Report.html (Attach) or
    ''' saved first under a name of the user's (AttachAs).
    ''' </summary>
    Private Sub Txt_Mail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If rbattas.Checked Then
                ' SaveReportAs sets Fullpath and Filenam2; if it returns False no mail window
                ' opens.
                If Not SaveReportAs() Then Exit Sub
            Else
                Filenam2 = "Report.html"
                ' Attach sends the shared Report.html itself, under its own name.
                Fullpath = Application.CommonAppDataPath & "\" & Filenam2
            End If
            Dim Mail As New FrmOutlookMail(Fullpath, Filenam2)
            Mail.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub WebControl_DocumentComplete(ByVal sender As Object, ByVal e As AxSHDocVW.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebControl.DocumentComplete

    End Sub

    Private Sub WebControl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles WebControl.Enter

    End Sub
End Class
