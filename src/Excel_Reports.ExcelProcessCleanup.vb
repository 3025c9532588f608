' Ends running Excel processes found by process name, killing every unresponsive one and only
' those responsive ones that pass the window-title test below.
Imports IsstControls.SupportingClasses
Imports Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic

Partial Public Class Excel_Reports
    Private Sub KillAllExcelApps()

        Dim xlProc() As Process = System.Diagnostics.Process.GetProcessesByName("EXCEL")
        Dim pp As Process

        For Each pp In xlProc
            If pp.Responding Then
                ' An empty main window title marks an instance with no visible window, so Excel
                ' windows with a title stay open.
                If pp.MainWindowTitle = "" Then
                    pp.Kill()
                End If
            Else
                pp.Kill()
            End If
        Next

    End Sub
End Class
