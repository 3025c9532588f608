' Turns a dot-matrix print byte stream into an RTF file. ConvetToRTF walks the input and turns
' escape pairs into RTF bold switches or drops them. It maps CharCons box-drawing bytes to RTF
' Unicode escapes and appends all output through AddString into the shared bs buffer, with bas as
' the write position. After writing the file it resets bas and bs, so each call starts a new
' document. Calls must not overlap, because they share this state.
Imports System.Data.SqlClient


Public Class WIndowsPrint

    Enum CharCons As Byte  'Characters Used in DotMatix Printing
        Horizontal = 196
        Vertical = 179
        TopLeft = 218
        TopRight = 191
        BottomLeft = 192
        BottomRight = 217
        Tshape = 194
        InvertedT = 193
        Plus = 197
        LeftT = 195
        RightT = 180
        Space = 10
    End Enum
    Enum DosFont As Byte 'DotMatrix Font update code
        LargeFont = 14
        MediumFont = 27
        Normalfont = 18
    End Enum
    Enum Align As Integer
        Left = 0
        Right = 1
        Centre = 2
    End Enum
    ''' <summary>
    ''' Holds 5,000,001 bytes. A write past the last index fails with an index error.
    ''' </summary>
    Dim bs(5000000) As Byte 'Byte Array to Hold Rtf Bytes
    Dim bas As Long
    Dim PageWidth As Integer ' Page Width in Char
    Dim LeftMargin As Integer  'Left Margin as Char
    Dim TopMargin As Integer 'Site Margin as Line
    Dim IsCapsLock As Boolean
    Dim CurrFont As DosFont
    '**************RTF Border Chararcters
    Dim TL As String = "\u9484?"
    Dim TR As String = "\u9488?"
    Dim BL As String = "\u9492?"
    Dim BR As String = "\u9496?"
    Dim LeftT As String = "\u9500?"
    Dim RightT As String = "\u9508?"
    Dim V As String = "\u9474?"
    Dim IT As String = "\u9524?"
    Dim P As String = "\u9532?"
    Dim H As String = "\u9472?"
    Dim T As String = "\u9516?"
    ''' <summary>
    ''' Writes each character as one byte at bas. Convert.ToByte throws OverflowException for any
    ''' character above 255.
    ''' </summary>
    Public Sub AddString(ByVal Text As String)
        Dim i As Integer
        Dim chars() As Char

        chars = Text.ToCharArray
        For i = 0 To chars.Length - 1
            bs(bas) = Convert.ToByte(chars(i))
            bas += 1
        Next
    End Sub
    Public Sub ConvetToRTF(ByVal D() As Byte, Optional ByVal TOFile As String = "c:\rtffile.rtf")

        Dim BWriter As System.IO.BinaryWriter
        Dim BFile As System.IO.FileStream
        Dim col, i As Integer, s As String = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Courier New;}}" & vbLf & "\viewkind4\uc1\pard\f0\fs20\" & vbLf

        AddString(s)
        col = 0
        With CurrFont
            ' DosPrint.DisplayReport passes one byte past its output (ReDim Preserve bs(bas)), so
            ' the last byte is not read.
            For i = 0 To D.Length - 2
                ' Each escape pair uses two bytes: one from the i += 1 and one from the For step.
                ' For example, D = {27, 69, 65, 0} produces the body "\b A". The Length - 2 bound
                ' also keeps D(i + 1) in range.
                If D(i) = 27 And D(i + 1) = 69 Then
                    'bold Start
                    AddString("\b ")
                    i += 1
                ElseIf D(i) = 27 And D(i + 1) = 70 Then
                    'bold end
                    AddString("\b0 ")
                    i += 1
                ElseIf D(i) = 27 And D(i + 1) = 14 Then
                    '  bold disabled at a time
                    i += 1
                ElseIf D(i) = 27 And D(i + 1) = 18 Then
                    ' Pairs ending in 14, 18 or 27 match the DosFont codes and are dropped with no
                    ' RTF output.
                    i += 1
                ElseIf D(i) = 27 And D(i + 1) = 27 Then
                    i += 1
                ElseIf D(i) = 92 Then
                    ' is \ (Caharacter is Cell Seperator) 
                    bs(bas) = 92
                    ' Doubling the backslash makes RTF read it as a literal character instead of
                    ' the start of a control word.
                    bas += 1
                    bs(bas) = 92
                    bas += 1
                Else
                    Select Case D(i)
                        Case CharCons.BottomLeft
                            AddString(BL)
                        Case CharCons.BottomRight
                            AddString(BR)
                        Case CharCons.Horizontal
                            AddString(H)
                        Case CharCons.InvertedT
                            AddString(IT)
                        Case CharCons.LeftT
                            AddString(LeftT)
                        Case CharCons.Plus
                            AddString(P)
                        Case CharCons.RightT
                            AddString(RightT)
                        Case CharCons.TopLeft
                            AddString(TL)
                        Case CharCons.TopRight
                            AddString(TR)
                        Case CharCons.Vertical
                            AddString(V)
                        Case CharCons.Tshape
                            AddString(T)
                        Case CharCons.Space
                            ' A byte equal to CharCons.Space (10) becomes an RTF paragraph break.
                            AddString("\par ")
                        Case Else
                            bs(bas) = D(i)
                            bas += 1
                    End Select
                End If
            Next
        End With
        Dim sa As String = "\par}" & vbLf
        AddString(sa)
        ' Trimming the buffer to bas bytes makes Write emit only what was written. FileMode.Create
        ' overwrites any existing file at TOFile.
        ReDim Preserve bs(bas - 1)
        BFile = New System.IO.FileStream(TOFile, IO.FileMode.Create)
        BWriter = New System.IO.BinaryWriter(BFile)
        BWriter.Write(bs)
        BWriter.Close()
        BFile.Close()
        bas = 0
        ReDim bs(5000000)
    End Sub

End Class
