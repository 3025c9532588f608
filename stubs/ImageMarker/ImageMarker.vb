' Stand-in for the Kokarako.ImageMarker library (an outside picture-marking program, not to be had
' here): a plain window that opens for the marking image and user the sample picture screen hands
' it, so that screen runs; the marking itself is not rebuilt.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Kokarako.ImageMarker.Business

    Public Class MarkingImageLookUp
        Public Property Id As Integer
    End Class

End Namespace

Namespace Kokarako.ImageMarker.UIHost

    Public Class ImageMarker

        Public Sub Show(ByVal UserId As Long, ByVal UserCode As String, ByVal MarkingImageId As Integer)
            Dim window As New Form With {.Text = "Image Marker", .Size = New Size(420, 160), .StartPosition = FormStartPosition.CenterScreen}
            window.Controls.Add(New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
                .Text = "Marking image " & MarkingImageId & " for user " & UserCode & " (" & UserId & ")." & vbCrLf & "The image marker is not installed on this machine."})
            window.Show()
        End Sub

    End Class

End Namespace
