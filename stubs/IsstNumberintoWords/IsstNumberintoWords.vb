' Stand-in for the IsstNumberintoWords library (amount in words for printed orders), not to be had
' here: the English words of an amount, its whole part named by the first unit and its fraction,
' to the given decimals, by the second, joined by the given text.
Namespace IsstNumberintoWords

    Public Class IsstNumberintoWords

        Private Shared ReadOnly Ones() As String = {"", "One", "Two", "Three", "Four", "Five", "Six", "Seven", "Eight", "Nine", "Ten",
            "Eleven", "Twelve", "Thirteen", "Fourteen", "Fifteen", "Sixteen", "Seventeen", "Eighteen", "Nineteen"}
        Private Shared ReadOnly Tens() As String = {"", "", "Twenty", "Thirty", "Forty", "Fifty", "Sixty", "Seventy", "Eighty", "Ninety"}
        Private Shared ReadOnly Scales() As String = {"", "Thousand", "Million", "Billion", "Trillion"}

        ' Example: 1250.5 with 2 decimals, "Dollars", "Cents", " & " gives
        ' "One Thousand Two Hundred Fifty Dollars & Fifty Cents".
        Public Function ConvertToEnglishWords(ByVal Amount As Double, ByVal Decimals As Integer, ByVal IntegerPart As String,
                                              ByVal RealPart As String, ByVal Joiner As String) As String
            Dim whole = Math.Floor(Math.Abs(Amount))
            Dim fraction = CLng(Math.Round((Math.Abs(Amount) - whole) * 10 ^ Decimals))
            If fraction >= 10 ^ Decimals Then whole += 1 : fraction = 0
            Dim words = If(whole = 0, "Zero", InWords(CDec(whole)))
            If Trim(IntegerPart) <> "" Then words &= " " & Trim(IntegerPart)
            If fraction > 0 Then
                words &= Joiner & InWords(fraction)
                If Trim(RealPart) <> "" Then words &= " " & Trim(RealPart)
            End If
            Return words
        End Function

        Private Function InWords(ByVal number As Decimal) As String
            Dim parts As New List(Of String)
            Dim scale = 0
            While number > 0
                Dim group = CInt(number Mod 1000)
                If group > 0 Then parts.Insert(0, Trim(Hundreds(group) & " " & Scales(scale)))
                number = Decimal.Truncate(number / 1000)
                scale += 1
            End While
            Return String.Join(" ", parts)
        End Function

        Private Function Hundreds(ByVal group As Integer) As String
            Dim words = ""
            If group >= 100 Then words = Ones(group \ 100) & " Hundred"
            group = group Mod 100
            If group >= 20 Then
                words = Trim(words & " " & Tens(group \ 10) & If(group Mod 10 > 0, " " & Ones(group Mod 10), ""))
            ElseIf group > 0 Then
                words = Trim(words & " " & Ones(group))
            End If
            Return words
        End Function

    End Class

End Namespace
