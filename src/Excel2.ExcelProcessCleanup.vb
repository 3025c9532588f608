Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices.Marshal

Partial Public Class Excel2

#Region " Private Functions "
    Private Sub KillAllExcelApps()
        'Get the processes runing with name Excel
        Dim r_proceses() As Process
        ' The process name is given without the ".exe" extension.
        r_proceses = Process.GetProcessesByName("EXCEL")

        '' close the Excel processes that have no window or do not respond
        For Each r_proces As Process In r_proceses
            If r_proces.Responding = True Then
                ' An empty title means no visible main window, as with a background instance
                ' started through Interop.
                If r_proces.MainWindowTitle = "" Then
                    r_proces.Kill()
                End If
            Else
                r_proces.Kill()
            End If
        Next
    End Sub

#End Region

End Class
