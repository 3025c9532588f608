' Stand-in for the image editor library (Isst.ImageEditor.UI.frmImageEditor, outside code that
' cannot be had here): a plain window with the editor's two events, GetImageEvent (load a picture by
' its id) and SaveImageEvent (save the edited picture); the editing itself is not rebuilt.
Imports System.Windows.Forms

Namespace Isst.ImageEditor.UI

    Public Class frmImageEditor
        Inherits Form

        Public Event SaveImageEvent(ByVal xmlDocument As System.Xml.XmlDocument, ByVal imageID As Integer, ByVal arrImage() As Byte)
        Public Event GetImageEvent(ByVal ImageId As Integer)

    End Class

End Namespace
