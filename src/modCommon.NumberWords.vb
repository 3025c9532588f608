' Builds English words for amounts by appending to the shared string words, passing data through
' module-level fields rather than parameters and return values. thousand and hundrd each take
' their part of the shared balance bal, append words and a scale word, and leave the smaller
' remainder in bal, so thousand must run before hundrd and the caller must clear words first.
' words1, words2 and words3 put digit, teen and tens words into word1, word2 and word3 for the
' callers to read. psfig separately turns the first two characters of amtp into one word in Ps.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Image
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.Compatibility

Imports System.Math
Imports System
Imports BarcodeLib
Imports ZXing.BarcodeReader
Imports ZXing.BarcodeWriter
Imports ZXing
Imports ZXing.Common
Partial Public Module modCommon

    Public Sub hundrd()

        ' Amounts below one, such as 0.75, skip the whole block and leave words and bal unchanged.
        If VB.Int(bal) > 0 Then
            hun = Val(bal) / 100
            ' Worked example: bal 345.6 gives hun 3.456 and bal 345 - 300 = 45, so any fraction is
            ' dropped here, and the block appends Three Hundred.
            bal = VB.Int(bal) - (VB.Int(hun) * 100)

            If VB.Int(hun) > 0 Then
                hun = VB.Int(hun)
                Y = words1(Val(hun))
                words = words + word1
            End If

            ' Both branches append the same Hundred text, so whether a remainder exists does not
            ' change the output.
            If VB.Int(bal) <> 0 And VB.Int(hun) > 0 Then
                words = words + "Hundred " + ""
            ElseIf VB.Int(hun) > 0 Then
                words = words + "Hundred "
            End If

        End If

    End Sub
    ''' <summary>
    ''' Reads only the first two characters of amtp. Later lines override earlier ones, so the teen
    ''' and leading-zero cases replace the tens word set first.
    ''' </summary>
    Sub psfig()
        Dim amt As Object
        amt = Trim(amtp)
        If Mid(amt, 1, 1) = "1" Then Ps = "Ten"
        If Mid(amt, 1, 1) = "2" Then Ps = "Twenty"
        If Mid(amt, 1, 1) = "3" Then Ps = "Thirty"
        If Mid(amt, 1, 1) = "4" Then Ps = "Forty"
        If Mid(amt, 1, 1) = "5" Then Ps = "Fifty"
        If Mid(amt, 1, 1) = "6" Then Ps = "Sixty"
        If Mid(amt, 1, 1) = "7" Then Ps = "Seventy"
        If Mid(amt, 1, 1) = "8" Then Ps = "Eighty"
        If Mid(amt, 1, 1) = "9" Then Ps = "Ninety"


        ' The unit word is joined with no space, so 45 gives FortyFive, while 10 stays Ten.
        If Mid(amt, 2, 1) = "1" And Not (Mid(amt, 1, 1) = "0") Then Ps = Ps + "One"
        If Mid(amt, 2, 1) = "2" And Not (Mid(amt, 1, 1) = "0") Then Ps = Ps + "Two"
        If Mid(amt, 2, 1) = "3" And Not (Mid(amt, 1, 1) = "0") Then Ps = Ps + "Three"
        If Mid(amt, 2, 1) = "4" And Not (Mid(amt, 1, 1) = "0") Then Ps = Ps + "Four"
        If Mid(amt, 2, 1) = "5" And Not (Mid(amt, 1, 1) = "0") Then Ps = Ps + "Five"
        If Mid(amt, 2, 1) = "6" And Not (Mid(amt, 1, 1) = "0") Then Ps = Ps + "Six"
        If Mid(amt, 2, 1) = "7" And Not (Mid(amt, 1, 1) = "0") Then Ps = Ps + "Seven"
        If Mid(amt, 2, 1) = "8" And Not (Mid(amt, 1, 1) = "0") Then Ps = Ps + "Eight"
        If Mid(amt, 2, 1) = "9" And Not (Mid(amt, 1, 1) = "0") Then Ps = Ps + "Nine"


        If Mid(amt, 1, 1) = "1" And Mid(amt, 2, 1) = "1" Then Ps = "Eleven"
        If Mid(amt, 1, 1) = "1" And Mid(amt, 2, 1) = "2" Then Ps = "Twelve"
        If Mid(amt, 1, 1) = "1" And Mid(amt, 2, 1) = "3" Then Ps = "Thirteen"
        If Mid(amt, 1, 1) = "1" And Mid(amt, 2, 1) = "4" Then Ps = "Fourteen"
        If Mid(amt, 1, 1) = "1" And Mid(amt, 2, 1) = "5" Then Ps = "Fifteen"
        If Mid(amt, 1, 1) = "1" And Mid(amt, 2, 1) = "6" Then Ps = "Sixteen"
        If Mid(amt, 1, 1) = "1" And Mid(amt, 2, 1) = "7" Then Ps = "Seventeen"
        If Mid(amt, 1, 1) = "1" And Mid(amt, 2, 1) = "8" Then Ps = "Eighteen"
        If Mid(amt, 1, 1) = "1" And Mid(amt, 2, 1) = "9" Then Ps = "Nineteen"


        ' For 00 none of the lines match, so Ps keeps whatever value it held before.
        If Mid(amt, 1, 1) = "0" And Mid(amt, 2, 1) = "1" Then Ps = "One"
        If Mid(amt, 1, 1) = "0" And Mid(amt, 2, 1) = "2" Then Ps = "Two"
        If Mid(amt, 1, 1) = "0" And Mid(amt, 2, 1) = "3" Then Ps = "Three"
        If Mid(amt, 1, 1) = "0" And Mid(amt, 2, 1) = "4" Then Ps = "Four"
        If Mid(amt, 1, 1) = "0" And Mid(amt, 2, 1) = "5" Then Ps = "Five"
        If Mid(amt, 1, 1) = "0" And Mid(amt, 2, 1) = "6" Then Ps = "Six"
        If Mid(amt, 1, 1) = "0" And Mid(amt, 2, 1) = "7" Then Ps = "Seven"
        If Mid(amt, 1, 1) = "0" And Mid(amt, 2, 1) = "8" Then Ps = "Eight"
        If Mid(amt, 1, 1) = "0" And Mid(amt, 2, 1) = "9" Then Ps = "Nine"

    End Sub
    Public Sub thousand()

        thou = Val(bal) / 1000

        If VB.Int(thou) > 0 Then
            ' 11 to 19 thousand are written as one teen word; 10 and 20 to 99 thousand take the
            ' tens-and-units path below.
            If VB.Int(thou) > 10 And VB.Int(thou) < 20 Then
                thou = VB.Int(thou)
                ' Unlike hundrd, this subtraction keeps any fraction in bal.
                bal = Val(bal) - (VB.Int(thou) * 1000)
                Y = words2(Val(thou))
                words = words + word2
                words = words + "Thousand "
            Else
                thou = Val(bal) / 1000
                bal = Val(bal) - (VB.Int(thou) * 1000)

                If VB.Int(thou) > 0 Then
                    ' Worked example: bal 45678 gives thou 45.678 and thou1 4, which gives Forty,
                    ' then units 5, which gives Five, then Thousand, leaving bal 678 for hundrd.
                    ' At 100 thousand or more thou1 exceeds 9, words3 matches nothing, and word3
                    ' keeps its earlier text.
                    thou1 = VB.Int(thou / 10)
                    If Val(thou1) > 0 Then                        '''tens
                        '''tens
                        Y = words3(Val(thou1))
                        words = words + word3
                    End If
                    ' Keeps only the units digit of the thousands count, e.g. 45 - 40 = 5; for 10
                    ' it is 0 and no unit word is added.
                    thou = VB.Int(thou) - (VB.Int(thou / 10) * 10)

                    If Val(thou) > 0 Then
                        Y = words1(Val(thou))
                        words = words + word1
                    End If

                End If

                words = words + "Thousand "
            End If
        End If

    End Sub
    ''' <summary>
    ''' Sets word1 only for whole values 0 to 9; any other value leaves word1 as it was.
    ''' </summary>
    Public Function words1(ByVal one As Double) As Double ''Single digits

        If one = 0 Then word1 = ""
        If one = 1 Then word1 = "One "
        If one = 2 Then word1 = "Two "
        If one = 3 Then word1 = "Three "
        If one = 4 Then word1 = "Four "
        If one = 5 Then word1 = "Five "
        If one = 6 Then word1 = "Six "
        If one = 7 Then word1 = "Seven "
        If one = 8 Then word1 = "Eight "
        If one = 9 Then word1 = "Nine "
    End Function
    ''' <summary>
    ''' Sets word2 for 11 to 19 and returns its argument unchanged; other values leave word2 as it
    ''' was.
    ''' </summary>
    Public Function words2(ByVal one As Double) As Double ''Teens
        If one = 0 Then word3 = ""
        If one = 11 Then word2 = "Eleven "
        If one = 12 Then word2 = "Twelve "
        If one = 13 Then word2 = "Thirteen "
        If one = 14 Then word2 = "Fourteen "
        If one = 15 Then word2 = "Fifteen "
        If one = 16 Then word2 = "Sixteen "
        If one = 17 Then word2 = "Seventeen "
        If one = 18 Then word2 = "Eighteen "
        If one = 19 Then word2 = "Nineteen "
        Return one
    End Function
    ''' <summary>
    ''' Sets word3 for tens digits 0 to 9, for example 4 to Forty; larger values leave word3 as it
    ''' was.
    ''' </summary>
    Public Function words3(ByVal one As Double) As Double ''Tens digit
        If one = 0 Then word3 = ""
        If one = 1 Then word3 = "Ten "
        If one = 2 Then word3 = "Twenty "
        If one = 3 Then word3 = "Thirty "
        If one = 4 Then word3 = "Forty "
        If one = 5 Then word3 = "Fifty "
        If one = 6 Then word3 = "Sixty "
        If one = 7 Then word3 = "Seventy "
        If one = 8 Then word3 = "Eighty "
        If one = 9 Then word3 = "Ninety "
    End Function

End Module
