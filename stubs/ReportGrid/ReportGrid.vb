' Shared part of the two report viewer stand-ins (Crystal Reports' CrystalReportViewer and
' ReportViewer's ReportViewer): instead of drawing a report layout, it shows the report's
' parameters and data tables plainly, a table at a time in a grid.
Imports System.Windows.Forms

Public Class ReportGrid
    Inherits UserControl
    Private ReadOnly TableList As New ComboBox With {.Dock = DockStyle.Top, .DropDownStyle = ComboBoxStyle.DropDownList}
    Private ReadOnly Grid As New TableGrid With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
    Private Shown As DataSet

    Public Sub New()
        Controls.Add(Grid)
        Controls.Add(TableList)
        AddHandler TableList.SelectedIndexChanged, Sub() If TableList.SelectedIndex >= 0 Then Grid.ShowTable(Shown.Tables(TableList.SelectedIndex))
    End Sub

    ''' <summary>Shows a table named Parameters (name and value of each parameter) and then each data table.</summary>
    Friend Sub ShowReport(ByVal Parameters As IEnumerable(Of KeyValuePair(Of String, String)), ByVal Tables As IEnumerable(Of DataTable))
        Shown = New DataSet("Report")
        Dim ParameterTable = Shown.Tables.Add("Parameters")
        ParameterTable.Columns.Add("Name")
        ParameterTable.Columns.Add("Value")
        For Each Pair In Parameters
            ParameterTable.Rows.Add(Pair.Key, Pair.Value)
        Next
        For Each Table In Tables
            Dim Copy = Table.Copy()
            Copy.TableName = "Table" & Shown.Tables.Count & " " & Table.TableName
            Shown.Tables.Add(Copy)
        Next
        TableList.Items.Clear()
        For Each Table As DataTable In Shown.Tables
            TableList.Items.Add(Table.TableName)
        Next
        TableList.SelectedIndex = If(Shown.Tables.Count > 1, 1, 0)
    End Sub

    ''' <summary>The report as plain text: the parameters, then each table with a header line.</summary>
    Friend Shared Function ToText(ByVal Title As String, ByVal Parameters As IEnumerable(Of KeyValuePair(Of String, String)), ByVal Tables As IEnumerable(Of DataTable)) As String
        Dim Text As New System.Text.StringBuilder
        Text.AppendLine(Title)
        For Each Pair In Parameters
            Text.AppendLine(Pair.Key & " = " & Pair.Value)
        Next
        For Each Table In Tables
            Text.AppendLine().AppendLine("[" & Table.TableName & "]")
            Text.AppendLine(String.Join(vbTab, Table.Columns.Cast(Of DataColumn).Select(Function(C) C.ColumnName)))
            For Each Row As DataRow In Table.Rows
                Text.AppendLine(String.Join(vbTab, Row.ItemArray.Select(Function(V) Convert.ToString(V))))
            Next
        Next
        Return Text.ToString()
    End Function

    ''' <summary>
    ''' A grid that scrolls back to its first column before it takes another table: Mono's grid
    ''' paints the new table from the column the last one was scrolled to, fails past the end of a
    ''' table with fewer columns, and then paints nothing more.
    ''' </summary>
    Private Class TableGrid
        Inherits DataGridView

        Friend Sub ShowTable(ByVal Table As DataTable)
            HorizontalScrollBar.Value = 0
            OnResize(EventArgs.Empty) ' (Mono takes the first column to paint from the scroll bar here)
            DataSource = Table
        End Sub
    End Class
End Class
