' Stand-in for BarcodeLib.Barcode (a barcode image library no registry here serves): the linear
' barcode writer that the label prints call. The bars are encoded by ZXing.Net; this draws them
' with the bar width, height and margins the caller sets and saves the picture.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO

Namespace BarcodeLib.Barcode

    Public Enum BarcodeType
        CODE39 = 6
        CODE128 = 7
    End Enum

    Public Enum UnitOfMeasure
        PIXEL
    End Enum

    Public Enum RotateOrientation
        ROTATE_0
    End Enum

    Public Class Linear
        Public Property Type As BarcodeType = BarcodeType.CODE128
        Public Property Data As String = ""
        Public Property UOM As UnitOfMeasure = UnitOfMeasure.PIXEL
        Public Property Rotate As RotateOrientation = RotateOrientation.ROTATE_0
        Public Property BarWidth As Single = 1
        Public Property BarHeight As Single = 80
        Public Property LeftMargin As Single
        Public Property RightMargin As Single
        Public Property TopMargin As Single
        Public Property BottomMargin As Single

        ' Draws the barcode of Data and saves it as a PNG file at FileName.
        Public Sub drawBarcode(ByVal FileName As String)
            Dim format = If(Type = BarcodeType.CODE39, ZXing.BarcodeFormat.CODE_39, ZXing.BarcodeFormat.CODE_128)
            Dim hints As New Dictionary(Of ZXing.EncodeHintType, Object) From {{ZXing.EncodeHintType.MARGIN, 0}}
            Dim bars = New ZXing.MultiFormatWriter().encode(Data, format, 0, 1, hints)
            Dim unit = Math.Max(1, CInt(BarWidth))
            Dim width = CInt(LeftMargin + RightMargin) + bars.Width * unit
            Dim height = CInt(TopMargin + BottomMargin + BarHeight)
            Using picture As New Bitmap(Math.Max(1, width), Math.Max(1, height))
                Using g = Graphics.FromImage(picture)
                    g.Clear(Color.White)
                    For x = 0 To bars.Width - 1
                        If bars(x, 0) Then g.FillRectangle(Brushes.Black, CInt(LeftMargin) + x * unit, CInt(TopMargin), unit, CInt(BarHeight))
                    Next
                End Using
                If Path.DirectorySeparatorChar <> "\"c Then FileName = FileName.Replace("\"c, Path.DirectorySeparatorChar)
                picture.Save(FileName, ImageFormat.Png)
            End Using
        End Sub
    End Class

    ' The programs create one before their QR code, which ZXing.Net draws.
    Public Class QRCode
    End Class

End Namespace
