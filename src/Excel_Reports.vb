Imports Microsoft.Office.Interop
Imports System.Reflection
Imports System.Runtime.InteropServices

Partial Public Class Excel_Reports

    Dim Xl As Excel.Application
    Dim XLWB As Excel.Workbook
    Dim XLWS As Excel.Worksheet
    Const ColSuppCode As Integer = 2
    Const ColPono As Integer = 3
    Const ColStylePict As Integer = 4
    Const ColFactory As Integer = 5
    Const ColModel As Integer = 6
    Const ColArtNo As Integer = 7
    Const ColStyle As Integer = 8
    Const ColGarment As Integer = 9
    Const ColCountry As Integer = 10
    Const ColDest As Integer = 11
    Const ColColor As Integer = 12
    Const ColFabric As Integer = 13
    Const ColPackType As Integer = 14

    Public Sub CreateSimplerExcelReport()
        Dim misValue As Object = System.Reflection.Missing.Value
        Dim xlApp As New Excel.Application
        Dim xlWorkBook As Excel.Workbook = xlApp.Workbooks.Add(misValue)
        Dim xlWorkSheet1 As Excel.Worksheet = xlWorkBook.Sheets("sheet1")
        xlWorkSheet1.Cells(1, 1) = "Critical Path"

        xlWorkSheet1.SaveAs("C:\vbexcel.xls", misValue, misValue, misValue, misValue, misValue, misValue, misValue, misValue, misValue)
        xlApp.Quit()

        releaseObject(xlApp)
        releaseObject(xlWorkBook)
        releaseObject(xlWorkSheet1)

        MsgBox("Excel file created , you can find the file c:\")
    End Sub

    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            ' Forces released COM wrappers to be finalized so the Excel process can exit.
            GC.Collect()
        End Try
    End Sub


    Public Sub RunExcelOutput(ByRef Dataset As DataSet, ByVal OutputFileName As String)
' The caller's DataSet is disposed when this method ends.
Using objDataSet As DataSet = Dataset
 
        Dim ObjXL As Excel.Application = New Excel.ApplicationClass 'Make two Excel document objects 
        Dim dcr As Excel.Application = New Excel.ApplicationClass 'Make two Excel document objects 
        Dim SheetCount As Integer
        Dim RowCount As Integer
        Dim ColCount As Integer
        Dim Row As Integer
        Dim Col As Integer


        SheetCount = objDataSet.Tables.Count 'Set the count of worksheets that should be added to the workbook 
        ' Workbooks.Add then creates exactly one sheet per table, so Sheets(SheetCounter + 1)
        ' exists for every table.
        ObjXL.SheetsInNewWorkbook = SheetCount
        Dim excelAppx As Excel.Workbook
        excelAppx = ObjXL.Workbooks.Add(Missing.Value)

        Dim Sai As Integer = 0 'This variable specifies where we should start in our dataset in our looping later on 

        Dim rngRange As Excel.Range 'A range variable to contain the Data to be transfered 
        Try
        For SheetCounter = Sai To objDataSet.Tables.Count - 1

            Dim dtb As DataTable
            dtb = objDataSet.Tables(SheetCounter) 'The current table from our dataset 
            ' VB array bounds are upper limits, so this is (Rows + 1) by (Columns + 1); row 0
            ' holds the column names, and the extra last column falls outside the range below and
            ' is not written.
            Dim ExcelData(dtb.Rows.Count, dtb.Columns.Count) As String 'Our Array that will temporary have our data (First Row is our columns) 
            Dim objXLSheet As Excel.Worksheet
            objXLSheet = excelAppx.Sheets(SheetCounter + 1) 'Set Sheet Index (SheetCount+1-1) 
            ' Excel rejects a sheet name over 31 characters or one already used in the workbook.
            objXLSheet.Name = dtb.TableName.ToString 'Set Sheet Name 
            '************************************ 
            'Columns 
            '************************************ 
            Try
                For Col = 1 To dtb.Columns.Count
                    ExcelData(0, Col - 1) = dtb.Columns(Col - 1).ColumnName.ToString
                Next
                Console.WriteLine("Columns Added Starting Data Transfer (" & dtb.TableName.ToString & ") - " & OutputFileName & ".xls")
                For Row = 1 To dtb.Rows.Count
                    For Col = 1 To dtb.Columns.Count
                        ' DBNull values become empty strings here.
                        ExcelData(Row, Col - 1) = dtb.Rows(Row - 1).Item(Col - 1).ToString
                    Next
                Next

            Catch excep As COMException
            End Try


            'Data Transfer and assignment the array to our range 
            rngRange = objXLSheet.Range("A1", objXLSheet.Cells(dtb.Rows.Count + 1, dtb.Columns.Count))

            Try
                ' One COM call writes the whole block, which is much faster than setting cells one
                ' by one; on failure this sheet stays empty and the next table is processed.
                rngRange.Value2 = ExcelData
            Catch excep As COMException
                Continue For
            End Try


        Next

        excelAppx.SaveAs(OutputFileName, , , , , , Excel.XlSaveAsAccessMode.xlNoChange) 'Save our work even though it's not going in the next big step 
        Finally
        excelAppx.Close(False)
        ObjXL.Quit()
        dcr.Quit()
        releaseObject(dcr)
        End Try
        ObjXL = Nothing

        ' Opens the saved file with the program registered for its extension.
        System.Diagnostics.Process.Start(OutputFileName)
    End Using
    End Sub
End Class
