' Stand-in for AxSHDocVw.AxWebBrowser (the Internet Explorer ActiveX control, not on this machine):
' the report window's browser. It opens the HTML file it is sent to and shows its text plainly,
' a table row to a line and its cells split by tabs.
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions
Imports System.Windows.Forms

Namespace AxSHDocVw

    Public Class DWebBrowserEvents2_DocumentCompleteEvent
        Public pDisp As Object
        Public uRL As Object
        Public Sub New(ByVal pDisp As Object, ByVal uRL As Object)
            Me.pDisp = pDisp
            Me.uRL = uRL
        End Sub
    End Class

    Public Delegate Sub DWebBrowserEvents2_DocumentCompleteEventHandler(ByVal sender As Object, ByVal e As DWebBrowserEvents2_DocumentCompleteEvent)

    Public Class AxWebBrowser
        Inherits UserControl
        Implements ISupportInitialize

        Private ReadOnly View As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both,
            .WordWrap = False, .Dock = DockStyle.Fill, .BackColor = Drawing.Color.White, .Font = New Drawing.Font(Drawing.FontFamily.GenericMonospace, 9)}

        Public Event DocumentComplete As DWebBrowserEvents2_DocumentCompleteEventHandler

        Public Sub New()
            Controls.Add(View)
        End Sub

        ' Kept as set by the designer; the control has no ActiveX state.
        Public Property OcxState As AxHost.State

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Sub Navigate2(ByVal URL As Object, Optional ByVal Flags As Object = Nothing, Optional ByVal TargetFrameName As Object = Nothing, Optional ByVal PostData As Object = Nothing, Optional ByVal Headers As Object = Nothing)
            Navigate(CStr(URL))
        End Sub

        ''' <summary>
        ''' URL is only read as a local file path, unlike the real control, which also fetches web
        ''' addresses; here a web address shows the not-found text.
        ''' </summary>
        Public Sub Navigate(ByVal URL As String)
            Dim file = URL
            If Not System.IO.File.Exists(file) AndAlso Path.DirectorySeparatorChar <> "\"c Then file = file.Replace("\"c, Path.DirectorySeparatorChar)
            View.Text = If(System.IO.File.Exists(file), PlainText(System.IO.File.ReadAllText(file)), "The page " & URL & " cannot be found.")
            ' DocumentComplete fires here, before Navigate returns, unlike the real control, which
            ' loads asynchronously and raises it later.
            RaiseEvent DocumentComplete(Me, New DWebBrowserEvents2_DocumentCompleteEvent(Me, URL))
        End Sub

        Private Shared Function PlainText(ByVal html As String) As String
            Dim text = Regex.Replace(html, "<(script|style)[^>]*>.*?</\1>", "", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            text = Regex.Replace(text, "\s+", " ")
            text = Regex.Replace(text, "</t[dh]>", vbTab, RegexOptions.IgnoreCase)
            text = Regex.Replace(text, "<(br|tr|/p|/div|/h[1-6]|/table)[^>]*>", vbCrLf, RegexOptions.IgnoreCase)
            text = Regex.Replace(text, "<[^>]*>", "")
            Return WebUtility.HtmlDecode(text)
        End Function

    End Class

End Namespace
