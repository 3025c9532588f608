' Produces Excel workbooks through COM interop. CreateSimplerExcelReport writes a single cell and
' saves to a fixed path. RunExcelOutput turns each DataTable of a DataSet into one worksheet: it
' fills a two-dimensional string array and writes it in one Value2 assignment, saves the workbook,
' then opens the file. Both routines quit Excel and hand every COM object to releaseObject.
Option Explicit On 
Imports System

Imports Excel = Microsoft.Office.Interop.Excel 'add following extension to  import excel 
Imports System.Reflection
Imports System.Runtime.InteropServices 'refer dll 

Partial Public Class Excel2
    Dim Xl As Excel.Application
    Dim XLWB As Excel.Workbook
    Dim XLWS As Excel.Worksheet

    Private Const ColPono As Integer = 2
    Private Const ColStylePict As Integer = 3
    Private Const ColFactory As Integer = 4
    Private Const ColModel As Integer = 5
    Private Const ColArtNo As Integer = 6
    Private Const ColStyle As Integer = 7
    Private Const ColGarment As Integer = 8
    Private Const ColCountry As Integer = 9
    Private Const ColDest As Integer = 10
    Private Const ColColor As Integer = 11
    Private Const ColFabric As Integer = 12
    Private Const ColPackType As Integer = 13

    Public Sub New()
        ' Run this subroutine when instantiated
    End Sub

    Public Sub CreateSimplerExcelReport() 'all source code is not always flexible enough you can change it 
        Dim missValue As Object = Reflection.Missing.Value

        Dim excelApp As New Excel.ApplicationClass()
        Dim excelBook As Excel.Workbook = excelApp.Workbooks.Add(missValue)
        ' The worksheet is looked up by its name "sheet1", so this depends on the default name
        ' Excel gives the first sheet of a new workbook.
        Dim excelSheet As Excel.Worksheet = CType(excelBook.Sheets("sheet1"), Excel.Worksheet)

        excelSheet.Cells(1, 1) = "Critical Path"  'access here inserts values into defined cell 

        excelSheet.SaveAs("C:\vbexcel.xls")
        excelApp.Quit()

        ' Excel is quit before the wrappers are released.
        releaseObject(excelApp)
        releaseObject(excelBook)
        releaseObject(excelSheet)
        MsgBox("Excel file created , you can find the file c:\")
    End Sub

    ''' <summary>
    ''' Marshal.ReleaseComObject decrements the wrapper's reference count. Because obj is ByVal,
    ''' setting it to Nothing clears only this local copy, so callers must clear their own
    ''' variables. GC.Collect runs in Finally, whether or not the release threw.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)

        Try

            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)

            obj = Nothing

        Catch ex As Exception

            obj = Nothing

        Finally

            GC.Collect()

        End Try

    End Sub

    Public Sub RunExcelOutput(ByRef InputDataset As Data.DataSet, ByVal OutputFileName As String)
        ' Using disposes the caller's DataSet when this sub ends, even though it is passed ByRef.
        Using dataSet As Data.DataSet = InputDataset
            ' Create an instance of Excel.
            Dim excelApp As New Excel.ApplicationClass
            Dim excelAppReports As New Excel.ApplicationClass
            Dim newWorkbook As Excel.Workbook = Nothing
            Dim xlWorkSheetNew As Excel.Worksheet = Nothing
            Dim DisplayRange As Excel.Range = Nothing
            Try

            ' Add a new workbook.
            excelApp.SheetsInNewWorkbook = dataSet.Tables.Count
            newWorkbook = excelApp.Workbooks.Add()

            Dim k As Integer

            For k = 0 To dataSet.Tables.Count - 1
                Dim dataTable As Data.DataTable = dataSet.Tables(k)


                ' Add Headers - only need to build up to columns + 1 for the header
                Dim objTemp(dataTable.Rows.Count, dataTable.Columns.Count) As String

                ' Excel sheet indexes start at 1, while k starts at 0.
                xlWorkSheetNew = CType(newWorkbook.Sheets(k + 1), Excel.Worksheet)
                xlWorkSheetNew.Name = dataTable.TableName.ToString

                Try
                    ' Add column headings
                    For j As Integer = 1 To dataTable.Columns.Count
                        objTemp(0, j - 1) = dataTable.Columns(j - 1).ColumnName.ToString
                    Next
                    Console.WriteLine("Columns Added Starting Data Transfer (" & dataTable.TableName.ToString & ") - " & OutputFileName & ".xls")

                    ' Pump the data into the workspace using object push - MUCH faster
                    ' doesn't like a dataset - so we have to move across manually looping
                    For r As Integer = 1 To dataTable.Rows.Count
                        For v As Integer = 1 To dataTable.Columns.Count
                            ' Row r of the array holds data row r - 1, because row 0 is taken by
                            ' the headers.
                            objTemp(r, v - 1) = dataTable.Rows(r - 1)(v - 1).ToString
                        Next
                    Next
                Catch excelException As System.Runtime.InteropServices.COMException
                End Try
                ' For 3 rows and 2 columns the range is A1 to B4. This is narrower than the array,
                ' so the spare column is not written.
                DisplayRange = xlWorkSheetNew.Range("A1", xlWorkSheetNew.Cells(dataTable.Rows.Count + 1, dataTable.Columns.Count)) ' this is the range you're going to type it on
                Try
                    ' One assignment of the whole array writes every cell in a single interop call
                    ' instead of one call per cell.
                    DisplayRange.Value2 = objTemp
                Catch excelException As System.Runtime.InteropServices.COMException
                    Throw
                End Try

                ' Each sheet and range is released and cleared inside the loop, so Finally only
                ' releases what an exception left behind.
                releaseObject(DisplayRange)
                DisplayRange = Nothing
                releaseObject(xlWorkSheetNew)
                xlWorkSheetNew = Nothing
            Next

            ' Save the workbook.
            newWorkbook.SaveAs(OutputFileName, , , , , , _
                Excel.XlSaveAsAccessMode.xlNoChange)
            Finally
            If DisplayRange IsNot Nothing Then releaseObject(DisplayRange)
            If xlWorkSheetNew IsNot Nothing Then releaseObject(xlWorkSheetNew)
            If newWorkbook IsNot Nothing Then
                ' Close(False) discards unsaved changes, which matters when an exception skipped
                ' SaveAs.
                newWorkbook.Close(False)
                releaseObject(newWorkbook)
            End If
            excelApp.Quit()
            releaseObject(excelApp)
            excelApp = Nothing
            excelAppReports.Quit()
            releaseObject(excelAppReports)
            End Try

            ' This is reached only if no exception escaped, and it opens the saved file with its
            ' associated program.
            Process.Start(OutputFileName)
        End Using
    End Sub

End Class
