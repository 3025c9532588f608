Public Class clsHTML
    Public Enum Alignment
        Left = 0
        Right = 1
        Center = 2
    End Enum
    Private CompName As String      'Company Name
    Private ColInd As Integer       'Index of the column
    Public Structure ColProperty
        Dim ColAlign As Alignment   'Alignment of Text in each column
        Dim Width As Integer        'Width of each column
        Dim Summary As Boolean      'true will calculate total of this column
        Dim Digits As Integer       'Total number of digit
        Dim Type As ColType         'Type of data
        Dim supress As Boolean      'true will not repeat the value
    End Structure
    Public Enum ColType
        Character = 0
        Number = 1
    End Enum
    'Array Of Structure holds column property of each column
    Private ColProp() As ColProperty
    Private MaxColumn As Integer    'Requires to hold maximum number of column 
    Private dtbl As DataTable       'holds value of table
    Private RepTitle As String      'Report title
    ''' <summary>
    ''' strbul is never cleared, and total() and empname() are reset only by MaxCol. A second
    ''' PrintTable call therefore appends a second page to the same builder and keeps adding to the
    ''' earlier totals.
    ''' </summary>
    Private strbul As New System.Text.StringBuilder 'string builder object for html as string
    Private Slno As Boolean         'true will display serial number
    Private SerlNo As String        'holds the column name of serial number
    Private SerlNo1 As String       'altenate of holds column name of serial number
    Private empname() As String     'used for suppress 
    Private total() As Double       'used for holding total of each column
    Private RptString(4) As String  'String array used for displaying top 5 field
    Public Property ReportTitle() As String
        '-----------------------------------------------------------
        'Purpose        : Reading the report title from the property
        'Parameter      : None
        'Returns        : Returnd Value
        '----------------------------------------------------------------
        Get
            Return RepTitle
        End Get
        '-----------------------------------------------------------
        'Purpose        : To assign the report title 
        'Parameter      : Value , Type string
        'Return Value   : None
        '----------------------------------------------------------------
        Set(ByVal Value As String)
            RepTitle = Value
        End Set
    End Property
    Public Property CompanyName() As String
        '-----------------------------------------------------------
        'Purpose        : Reading the company name from the property
        'Parameter      : None
        'Returns        : Returnd Value
        '----------------------------------------------------------------
        Get
            Return CompName
        End Get
        '-----------------------------------------------------------
        'Purpose        : To assign the company name 
        'Parameter      : Value , Type string
        'Return Value   : None
        '----------------------------------------------------------------
        Set(ByVal Value As String)
            CompName = Value
        End Set
    End Property
    Public Property ColIndex() As Integer
        '-----------------------------------------------------------
        'Purpose        : Reading the ColIndex from the property
        'Parameter      : None
        'Returns        : Returnd Value
        '----------------------------------------------------------------
        Get
            Return ColInd
        End Get
        '-----------------------------------------------------------
        'Purpose        : To assign the ColIndex 
        'Parameter      : Value , Type integer
        'Return Value   : None
        '----------------------------------------------------------------
        Set(ByVal Value As Integer)
            ColInd = Value
        End Set
    End Property
    ''' <summary>
    ''' ColProperty is a structure, so the getter returns a copy. Changing fields on that copy
    ''' leaves the array unchanged, so assign a whole structure back through the setter. ColIndex
    ''' must be set first to choose which slot this property reads or writes.
    ''' </summary>
    Public Property PropertyOfColumn() As ColProperty
        '-----------------------------------------------------------
        'Purpose        : Reading the property of the column at ColInd
        'Parameter      : None
        'Returns        : Return Value
        '----------------------------------------------------------------
        Get
            Return ColProp(ColInd)
        End Get
        '-----------------------------------------------------------
        'Purpose        : To assign the property of the column at ColInd 
        'Parameter      : Value , Type ColProperty
        'Return Value   : None
        '----------------------------------------------------------------
        Set(ByVal Value As ColProperty)
            ColProp(ColInd) = Value
        End Set
    End Property
    Public Property MaxCol() As Integer
        '-----------------------------------------------------------
        'Purpose        : Reading the number of columns from the property
        'Parameter      : None
        'Returns        : Return Value
        '----------------------------------------------------------------
        Get
            Return MaxColumn + 1
        End Get
        '-----------------------------------------------------------
        'Purpose        : To assign the number of columns 
        'Parameter      : Value , Type integer
        'Return Value   : None
        '----------------------------------------------------------------
        Set(ByVal Value As Integer)
            ' Setting MaxCol re-dimensions ColProp, empname and total, which clears every column
            ' property, remembered value and running total. Set it before assigning
            ' PropertyOfColumn, and give it at least the data table's column count, because the
            ' columns are indexed by their position in the table.
            MaxColumn = Value - 1
            ReDim ColProp(MaxColumn)
            ReDim empname(MaxColumn)
            ReDim total(MaxColumn)
        End Set
    End Property
    Public Property DataTbl() As DataTable
        '-----------------------------------------------------------
        'Purpose        : Reading the DataTbl from the property
        'Parameter      : None
        'Returns        : Returnd Value
        '----------------------------------------------------------------
        Get
            Return dtbl
        End Get
        '-----------------------------------------------------------
        'Purpose        : To assign the DataTbl 
        'Parameter      : Value , Type DataTable
        'Return Value   : None
        '----------------------------------------------------------------
        Set(ByVal Value As DataTable)
            dtbl = Value
        End Set
    End Property
    Public Property SlnoRequired() As Boolean
        '-----------------------------------------------------------
        'Purpose        : Reading the serial no from the property
        'Parameter      : None
        'Returns        : Returnd Value
        '----------------------------------------------------------------
        Get
            Return Slno
        End Get
        '-----------------------------------------------------------
        'Purpose        : To assign the serial Number
        'Parameter      : Value , Type boolean
        'Return Value   : None
        '----------------------------------------------------------------
        Set(ByVal Value As Boolean)
            Slno = Value
        End Set
    End Property
    Public Function PrintTable(ByVal Head() As String)
        '-----------------------------------------------------------
        'Purpose        : Genrates a HTML string and copies to string builder object
                        'Later html page is layed based on the string
        'Parameter      : Head , header lines as "caption:value"
        'Returns        : None
        '----------------------------------------------------------------
        'String array used for displaying top 5 field
        Dim AddSummary As Boolean   'true when there ia any summary column
        strbul.Append("<html>")
        strbul.Append("<STYLE TYPE=""text/css"">" & vbCrLf)
        strbul.Append("td {Font:0.3cm ""Verdana""; }" & vbCrLf)
        strbul.Append("</Style>")
        strbul.Append("<h4 align=center>" & System.Net.WebUtility.HtmlEncode(ReportTitle) & "</h4>")
        strbul.Append("<body>")
        strbul.Append("<table cellspacing=0 cellpadding=0 bordercolorlight=gray bordercolordark=white>")
        'Printing the date
        strbul.Append("<tr bordercolorlight=gray bordercolordark=white>")
        ' ToShortDateString uses the current culture, so the date format follows the machine's
        ' regional settings.
        strbul.Append("<td align=right width=720 colspan=10><b>" & System.DateTime.Now.ToShortDateString & "</td>")
        strbul.Append("</tr>")
        strbul.Append("</table>")
        strbul.Append("<table border=1 cellspacing=0 cellpadding=0 bordercolorlight=gray bordercolordark=white>")
        If Head.Length > 1 Then                         'Tests for header 
            For i = 1 To UBound(Head)                   'Loops through the header lines two at a time
                strbul.Append("<tr bordercolorlight=gray bordercolordark=white>")
                ' This clears the previous row's strings, so a caption from an earlier pair cannot
                ' carry over into a row that fails to parse.
                ReDim RptString(4)
                Try
                    'Searches for string ":" and assigns
                    'value before ":" as String(0)
                    RptString(0) = Microsoft.VisualBasic.Left(Head(i), Head(i).IndexOf(":"))
                Catch ex As Exception
                End Try
                RptString(1) = Head(i).Substring(Head(i).IndexOf(":") + 1)
                'Assigns the remaining string to String(1)
                'Searches for the ":" string in next index
                If i = UBound(Head) Then
                    RptString(2) = ""
                    RptString(3) = ""
                Else
                    ' This call is not guarded, so the second line of each pair must contain a
                    ' ":".
                    RptString(2) = Microsoft.VisualBasic.Left(Head(i + 1), Head(i + 1).IndexOf(":"))
                    'Assigns value before ":" as String(2)
                    RptString(3) = Head(i + 1).Substring(Head(i + 1).IndexOf(":") + 1)
                    'Assigns the remaining string to String(3)
                End If
                'Writes these strings to html string
                For j = 0 To UBound(RptString) - 1
                    strbul.Append("<td align=left width=250>" & System.Net.WebUtility.HtmlEncode(RptString(j)) & "&nbsp;</td>")
                Next
                strbul.Append("</tr>")
                ' Changing the loop variable here makes the loop step by two, so each table row
                ' shows two header lines. Head(0) is never shown. Example: with Head of length 4,
                ' the first row pairs Head(1) with Head(2), and the second row shows Head(3) with
                ' two blank cells.
                i = i + 1
            Next
        End If
        strbul.Append("</table>")
        strbul.Append("<p>")
        strbul.Append("<table border=1 cellspacing=0 cellpadding=0 bordercolorlight=gray bordercolordark=white>")
        strbul.Append("<tr bordercolorlight=gray bordercolordark=white>")
        With dtbl

            For j = 0 To dtbl.Columns.Count - 1
                strbul.Append("<td align=center width=" & ColProp(j).Width & "%><b>" & System.Net.WebUtility.HtmlEncode(dtbl.Columns(j).ColumnName) & "&nbsp;</td>")
                'Genrate The Header Text Here
                SerlNo = dtbl.Columns(j).ColumnName
                ' A column named exactly "Slno" shows the row number (i + 1) instead of its data.
                ' That column is left out of suppression, formatting and totals.
                If SerlNo = "Slno" Then
                    SerlNo1 = dtbl.Columns(j).ColumnName
                End If
            Next
        End With
        strbul.Append("</tr>")
        For i = 0 To dtbl.Rows.Count - 1                'Generates each row
            strbul.Append("<tr bordercolorlight=gray bordercolordark=white>")
            For j = 0 To dtbl.Columns.Count - 1
                strbul.Append("<td ")
                'Generates table in html tables based on aligmence
                Dim Rmarks As String
                ' The numbers match the Alignment enum: 0 is Left, 1 is Right and 2 is Center.
                Select Case ColProp(j).ColAlign
                    Case 2
                        strbul.Append("align = center")
                    Case 0
                        strbul.Append("align = left")
                    Case 1
                        strbul.Append("align = right")
                End Select
                'Inserts a space at the column width when the value is longer than the width
                If ColProp(j).Width >= dtbl.Rows(i).Item(dtbl.Columns(j).ColumnName).ToString.Length Then
                    Rmarks = dtbl.Rows(i).Item(dtbl.Columns(j).ColumnName).ToString
                Else
                    Rmarks = dtbl.Rows(i).Item(dtbl.Columns(j).ColumnName).ToString.Insert(ColProp(j).Width, " ")
                End If
                Rmarks = System.Net.WebUtility.HtmlEncode(Rmarks)
                If dtbl.Columns(j).ColumnName = SerlNo1 Then
                    strbul.Append(">" & i + 1 & "&nbsp;</td>")
                Else
                    ' A suppressed column shows a blank cell when the value equals the one in the
                    ' previous row of that column, so repeated names print only once per run.
                    ' Suppressed columns skip Digits formatting.
                    If (ColProp(j).supress) Then
                        If empname(j) <> dtbl.Rows(i).Item(dtbl.Columns(j).ColumnName).ToString Then
                            strbul.Append(">" & Rmarks & "&nbsp;</td>")
                            empname(j) = dtbl.Rows(i).Item(dtbl.Columns(j).ColumnName).ToString
                        Else
                            strbul.Append(">&nbsp;</td>")
                            empname(j) = dtbl.Rows(i).Item(dtbl.Columns(j).ColumnName).ToString
                        End If
                    Else
                        Dim Digit1 As String = ""
                        Dim Digit2 As String = ""
                        ' A positive Digits value formats the cell with that many decimals, and
                        ' Val turns non-numeric text into 0. Example: with Digits 2 the pattern is
                        ' "#0.00", so 3.14159 prints as 3.14 and 0.5 as 0.50. Zero or negative
                        ' Digits prints the text as it is.
                        Dim k As Integer = ColProp(j).Digits
                        If ColProp(j).Digits >= 0 Then
                            If k = 0 Then
                                strbul.Append(">" & Rmarks & "&nbsp;</td>")
                            Else
                                Dim TotDig As Integer
                                For TotDig = 1 To k
                                    Digit1 = Digit1 & "0"
                                Next
                                strbul.Append(">" & Format(Val(dtbl.Rows(i).Item(dtbl.Columns(j).ColumnName)), "#0." & Digit1) & "&nbsp;</td>")
                            End If
                        Else
                            strbul.Append(">" & Rmarks & "&nbsp;</td>")
                        End If
                    End If
                    'Assigns value to array as total for specified column index
                    If ColProp(j).Summary = True Then
                        AddSummary = True
                        total(j) = total(j) + Val(dtbl.Rows(i).Item(dtbl.Columns(j).ColumnName))
                    End If
                End If
            Next
            strbul.Append("</tr>")
        Next
        ' The totals row appears only when at least one summary column was found in some data row,
        ' so an empty table gets no totals row.
        If AddSummary = True Then
            'Adds a new row for displaying total if ColProp.Summary is true
            strbul.Append("<tr bordercolorlight=gray bordercolordark=white>")
            Dim Digit2 As String = ""
            For j = 0 To dtbl.Columns.Count - 1         'Assigns value to cell
                strbul.Append("<td ")
                Select Case ColProp(j).ColAlign
                    Case 2
                        strbul.Append("align = center")
                    Case 0
                        strbul.Append("align = left")
                    Case 1
                        strbul.Append("align = right")
                End Select
                If ColProp(j).Summary = True Then
                    If ColProp(j).Digits >= 0 Then
                        If ColProp(j).Digits = 0 Then
                            strbul.Append("><b>" & total(j) & "&nbsp;</td>")
                        Else
                            Dim TotDig As Integer
                            Digit2 = ""
                            For TotDig = 1 To ColProp(j).Digits
                                Digit2 = Digit2 & "0"
                            Next
                            strbul.Append("><b>" & Format(Val(total(j)), "#0." & Digit2) & " &nbsp;</td>")
                        End If
                    Else
                        strbul.Append("><b>" & total(j) & "&nbsp;</td>")
                    End If
                Else
                    strbul.Append(">&nbsp;</td>")
                End If
            Next
            strbul.Append("</tr>")
        End If
        strbul.Append("</table>")
        strbul.Append("</body>")
        strbul.Append("</html>")
    End Function

    Public Function DisplayReport()
        ' Every report uses the same file in the common application data folder, so each call
        ' replaces the previous report.
        Dim fi As New System.IO.FileInfo(Application.CommonAppDataPath & "\Report.html")
        If fi.Exists = True Then
            fi.Delete()
        End If
        Dim File As New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)
        Dim sw As New System.IO.StreamWriter(File)
        sw.Write(strbul)
        ' The writer is closed before Navigate, so the browser reads the complete file.
        sw.Close()
        File.Close()
        Dim rept As New frmReports()
        rept.WebControl.Navigate(Application.CommonAppDataPath & "\Report.html")
        rept.Show()
    End Function
End Class
