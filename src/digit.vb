''' <summary>
''' The decimal places of one column of ModReport.HtmlReport: column, the column's number as the
''' report counts them, and k, the digits it shows after the point.
''' </summary>
Public Structure digit
    Dim column As Integer
    Dim k As Integer
End Structure
