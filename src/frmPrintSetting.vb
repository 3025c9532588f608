' A print-settings dialog lets the user pick DOS-style or Windows output and a copy count, and
' stores these per report in PrintSetting.xml under the startup folder's xmldata directory.
' Callers set ReportName, ReportFormat, TypeOfWindows and optionally Copies before showing the
' form. Load enables the matching radio buttons and restores saved values through ReadXml. The
' Print, Preview and Cancel buttons record a result and close the form, and Closing turns that
' result into the DialogResult. The caller then runs the Process overload for its report kind,
' which saves the settings first and then prints or previews only when RepType matches that
' overload.
Imports System.IO

Public Class frmPrintSetting

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Public Enum WindowsType
        HTML
        Crystal
    End Enum
    Public Enum ReportType
        DOS
        HTML
        Crystal
    End Enum
    Public Enum Format
        DOS
        Windows
        Both
    End Enum
    Enum Result
        Cancel
        Print
        Preview
    End Enum

    ''' <summary>
    ''' RepType is never set from ReportFormat directly; the radio button handlers derive it unless
    ''' a caller sets TypeOfReport. RepResult starts as Cancel, the enum's first value.
    ''' </summary>
    Dim RepFormat As Format
    Dim RepType As ReportType
    Dim WinType As WindowsType
    Dim NoOfCopies As Integer
    Dim RepResult As Result
    Dim RepName As String
    Dim XmlDs As New DataSet


    Public Property ReportName() As String
        Get
            ReportName = RepName
        End Get
        Set(ByVal Value As String)
            RepName = Value
        End Set
    End Property

    Public Property ReportFormat() As Format
        Get
            ReportFormat = RepFormat
        End Get
        Set(ByVal Value As Format)
            RepFormat = Value
        End Set
    End Property

    Public Property TypeOfReport() As ReportType
        Get
            TypeOfReport = RepType
        End Get
        Set(ByVal Value As ReportType)
            RepType = Value
        End Set
    End Property

    Public Property TypeOfWindows() As WindowsType
        Get
            TypeOfWindows = WinType
        End Get
        Set(ByVal Value As WindowsType)
            WinType = Value
        End Set
    End Property

    Public Property Copies() As Integer
        Get
            Copies = NoOfCopies
        End Get
        Set(ByVal Value As Integer)
            NoOfCopies = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds a one-row default table named after RepName, so RepName must be set before Load or
    ''' the lookups in ReadXml and Save use the wrong table. Format.Both defaults to "D", and Copies
    ''' starts at "1" whatever NoOfCopies holds.
    ''' </summary>
    Private Function CreateTable() As DataTable
        Dim dt As New DataTable(RepName)
        With dt.Columns
            .Add("Type", Type.GetType("System.String"))
            .Add("Copies", Type.GetType("System.String"))
        End With
        Dim Dr As DataRow = dt.NewRow
        Select Case RepFormat
            Case Format.DOS, Format.Both
                Dr("Type") = "D"
            Case Format.Windows
                Dr("Type") = "W"
        End Select
        Dr("Copies") = "1"
        dt.Rows.Add(Dr)
        CreateTable = dt
    End Function

    Private Function ReadXml()
        If Not Directory.Exists(Application.StartupPath & "\xmldata") Then
            Directory.CreateDirectory(Application.StartupPath & "\xmldata")
        End If
        If IO.File.Exists(Application.StartupPath & "\xmldata\PrintSetting.xml") Then
            ' A fresh DataSet keeps tables from an earlier read from being merged with the file
            ' contents.
            XmlDs = New DataSet
            XmlDs.ReadXml(Application.StartupPath & "\xmldata\PrintSetting.xml")
            If XmlDs.Tables.Contains(RepName) Then
            Else
                XmlDs.Tables.Add(CreateTable().Copy)
                WriteXml()
            End If
        Else
            XmlDs.Tables.Add(CreateTable().Copy)
            WriteXml()
        End If
        ' Reads only the first row. A saved type is applied only if Load enabled that button, so a
        ' saved "W" under Format.DOS leaves the Windows option unchecked.
        Select Case Trim(XmlDs.Tables(RepName).Rows(0)("Type"))
            Case "D"
                If rbtnDos.Enabled = True Then
                    rbtnDos.Checked = True
                End If
            Case "W"
                If rbtnWindows.Enabled = True Then
                    rbtnWindows.Checked = True
                End If
        End Select
        ' Val turns unreadable text into 0, so a stored "abc" shows as "0".
        txtNoOfCopies.Text = Val(XmlDs.Tables(RepName).Rows(0)("Copies")).ToString
    End Function

    Private Function WriteXml()
        If Not Directory.Exists(Application.StartupPath & "\xmldata") Then
            Directory.CreateDirectory(Application.StartupPath & "\xmldata")
        End If
        XmlDs.WriteXml(Application.StartupPath & "\xmldata\PrintSetting.xml")
    End Function

    ''' <summary>
    ''' Only a DOS RepType saves "D"; HTML and Crystal both save "W". Copies is stored through Val,
    ''' so "3x" is saved as "3". The report's table must already exist, which ReadXml ensures during
    ''' Load.
    ''' </summary>
    Private Function Save()
        Select Case RepType
            Case Target.frmPrintSetting.ReportType.DOS
                XmlDs.Tables(RepName).Rows(0)("Type") = "D"
            Case Else : XmlDs.Tables(RepName).Rows(0)("Type") = "W"
        End Select
        XmlDs.Tables(RepName).Rows(0)("Copies") = Val(txtNoOfCopies.Text).ToString
        WriteXml()
    End Function

    ''' <summary>
    ''' Overload for HTML reports that use Report.html in the common application data folder. Save
    ''' runs even on Cancel, and a DOS or Crystal RepType does nothing here beyond saving.
    ''' </summary>
    Public Function Process()
        Save()
        Select Case RepResult
            Case Result.Cancel
            Case Result.Print
                Select Case RepType
                    Case ReportType.DOS
                    Case ReportType.HTML
                        Dim Obj As New Printing.PrintDocument
                        Obj.DocumentName = Application.CommonAppDataPath & "\Report.html"
                        Obj.PrinterSettings.Copies = NoOfCopies
                        Obj.Print()
                    Case ReportType.Crystal
                End Select
            Case Result.Preview
                Select Case RepType
                    Case ReportType.DOS
                    Case ReportType.HTML
                        Dim Viewer As New frmReports
                        Viewer.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
                        Viewer.Show()
                    Case ReportType.Crystal
                End Select
        End Select
    End Function

    ''' <summary>
    ''' Overload for Crystal reports. Printing passes NoOfCopies, uncollated, with page range 0 to
    ''' 0. Any exception is shown in a message box titled with the form caption instead of being
    ''' rethrown. Preview hands the report to the crv viewer on frmCryReport.
    ''' </summary>
    Public Function Process(ByRef Obj As CrystalDecisions.CrystalReports.Engine.ReportDocument)
        Save()
        Select Case RepResult
            Case Result.Cancel
            Case Result.Print
                Select Case RepType
                    Case ReportType.Crystal
                        Try
                            Obj.PrintToPrinter(NoOfCopies, False, 0, 0)
                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                        End Try
                End Select
            Case Result.Preview
                Select Case RepType
                    Case ReportType.Crystal
                        Dim Viewer As New frmCryReport
                        Viewer.crv.ReportSource = Obj
                        Viewer.Show()
                End Select
        End Select
    End Function

    ''' <summary>
    ''' Overload for DosPrint reports. The copy count goes to both SendToPrinter and DisplayReport.
    ''' </summary>
    Public Function Process(ByRef Obj As DosPrint)
        Save()
        Select Case RepResult
            Case Result.Cancel
            Case Result.Print
                Select Case RepType
                    Case ReportType.DOS
                        Obj.SendToPrinter(NoOfCopies, "")
                End Select
            Case Result.Preview
                Select Case RepType
                    Case ReportType.DOS
                        Obj.DisplayReport(NoOfCopies)
                End Select
        End Select
    End Function

    ''' <summary>
    ''' Any value of 1 or less, including blank, non-numeric or negative text, becomes 1. For
    ''' example, "4" gives 4 and "-2" gives 1. Assigning Val's Double to the Integer rounds, so
    ''' "2.6" gives 3.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        RepResult = Result.Print
        If Val(txtNoOfCopies.Text) > 1 Then
            NoOfCopies = Val(txtNoOfCopies.Text)
        Else
            NoOfCopies = 1
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Uses the same copy-count rule as Print, so the preview is also given the count.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        RepResult = Result.Preview
        If Val(txtNoOfCopies.Text) > 1 Then
            NoOfCopies = Val(txtNoOfCopies.Text)
        Else
            NoOfCopies = 1
        End If
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        RepResult = Result.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing through the title bar leaves RepResult at Cancel unless a button already set it, so
    ''' the caller sees DialogResult.Cancel.
    ''' </summary>
    Private Sub frmPrintSetting_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Select Case RepResult
            Case frmPrintSetting.Result.Cancel
                Me.DialogResult = DialogResult.Cancel
            Case Else : Me.DialogResult = DialogResult.OK
        End Select
    End Sub

    ''' <summary>
    ''' The buttons are enabled before ReadXml because ReadXml checks Enabled before restoring the
    ''' saved choice. A Copies value above zero set by the caller overrides the saved count because
    ''' it is applied after ReadXml.
    ''' </summary>
    Private Sub frmPrintSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case ReportFormat
            Case Format.DOS
                rbtnDos.Enabled = True
                rbtnWindows.Enabled = False
            Case Format.Windows
                rbtnDos.Enabled = False
                rbtnWindows.Enabled = True
            Case Format.Both
                rbtnDos.Enabled = True
                rbtnWindows.Enabled = True
        End Select
        ReadXml()
        If Val(NoOfCopies) > 0 Then
            txtNoOfCopies.Text = NoOfCopies.ToString
        End If
    End Sub

    ''' <summary>
    ''' Switching options fires both handlers, one for the button losing its check and one for the
    ''' button gaining it; both compute the same RepType. WinType decides between HTML and Crystal
    ''' for the Windows option. If no button ever becomes checked, RepType keeps its earlier value.
    ''' </summary>
    Private Sub rbtnWindows_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnWindows.CheckedChanged
        If rbtnWindows.Checked = True Then
            If WinType = WindowsType.HTML Then RepType = Target.frmPrintSetting.ReportType.HTML Else RepType = Target.frmPrintSetting.ReportType.Crystal
        Else
            RepType = Target.frmPrintSetting.ReportType.DOS
        End If
        txtNoOfCopies.Focus()
    End Sub

    ''' <summary>
    ''' Mirrors the Windows handler, so a checked DOS button or an unchecked Windows button both
    ''' give a DOS RepType.
    ''' </summary>
    Private Sub rbtnDos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnDos.CheckedChanged
        If rbtnDos.Checked = True Then
            RepType = Target.frmPrintSetting.ReportType.DOS
        Else
            If WinType = WindowsType.HTML Then RepType = Target.frmPrintSetting.ReportType.HTML Else RepType = Target.frmPrintSetting.ReportType.Crystal
        End If
        txtNoOfCopies.Focus()
    End Sub

    ''' <summary>
    ''' Pressing Enter moves focus to Print, so a second Enter presses that button.
    ''' </summary>
    Private Sub txtNoOfCopies_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNoOfCopies.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnPrint.Focus()
        End If
    End Sub
End Class
