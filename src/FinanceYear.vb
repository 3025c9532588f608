''' <summary>
''' The financial year that frmOthPurchase shows beside its caption: a year runs from 1 April of
''' its ID to 31 March of the next.
''' </summary>
Public Class FinanceYear
    Public ID As Long
    Public Description As String
End Class

Partial Public Module modCommon
    ''' <summary>The financial year last loaded by GetData.GetFinanceYear.</summary>
    Public FinYear As FinanceYear

    ''' <summary>
    ''' The financial year that today's date falls in, when it is past the given year; else the
    ''' given year.
    ''' </summary>
    Public Function CheckFiancialDate(ByVal Finyear As Long) As Long
        Dim Today As Date = Date.Today
        Dim Current As Long = If(Today.Month >= 4, Today.Year, Today.Year - 1)
        If Current > Finyear Then Return Current
        Return Finyear
    End Function
End Module

Public Module GetData
    Public Sub GetFinanceYear(ByVal Year As Long)
        modCommon.FinYear = New FinanceYear With {.ID = Year, .Description = Year & "-" & (Year + 1)}
    End Sub
End Module
