Imports System.Reflection
Imports System.Windows.Forms

' Answers the modal boxes that a screen opens on the test's thread while the test drives it
' (MsgBox, InputBox, the print setting): each box gets the next answer (the caption of the button to press, or "=text" to type
' into an InputBox before OK), else its OK or first button; what each box said is kept in Seen.
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly Answers As Queue(Of String)
    Private WithEvents Ticker As New Timer With {.Interval = 50}

    Public Sub New(ByVal ParamArray answers() As String)
        Me.Answers = New Queue(Of String)(answers)
        Ticker.Start()
    End Sub

    Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso x.Visible AndAlso Not x.InvokeRequired).ToList()
            Dim controls = All(f).ToList()
            If Not controls.OfType(Of Button)().Any() Then Continue For
            Dim field = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Seen.Add(f.Text & ": " & If(field Is Nothing, "", CStr(field.GetValue(f))))
            Dim answer = If(Answers.Count > 0, Answers.Dequeue(), "OK")
            If answer.StartsWith("=") Then
                controls.OfType(Of TextBox)().First().Text = answer.Substring(1)
                answer = "OK"
            End If
            Dim button = controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = answer)
            If button Is Nothing Then button = controls.OfType(Of Button)().First()
            button.PerformClick()
        Next
    End Sub

    Private Shared Iterator Function All(ByVal parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each inner In All(c)
                Yield inner
            Next
        Next
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Stop()
    End Sub
End Class
