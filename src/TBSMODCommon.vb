' Holds shared prompt texts and prints RDLC local reports straight to the default printer without
' showing a viewer. A print call first renders the report into one EMF file per page in the temp
' folder and keeps the open streams in a module-level list. A PrintDocument then raises PrintPage
' once per page, and each call draws the next stream's metafile. Finally all streams are closed.
' The two entry points differ only in the page size and margins they render with. The stream list
' and page index are module state shared by both paths, so one print must finish before another
' starts.
Imports Microsoft.VisualBasic.ControlChars
Imports System
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Collections
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms

Public Module TBSMODCommon

#Region " Declaration "

    ''' <summary>
    ''' Confirmation prompt texts are public module fields, so any form can show the same wording.
    ''' Because they are variables rather than constants, code can change them at run time.
    ''' </summary>
    Public Global_StrCloseMessage As String = "Do You Want To Exit ?"
    Public Global_StrCancelMessage As String = "Do You Want To Cancel ?"
    Public Global_StrPrintMessage As String = "Do You Want To Print ?"
    Public Global_StrDeleteMessage As String = "Do You Want to Delete ?"

    Public Global_SelectCustomer_Message As String = "Please Select The Customer"
    Public Global_SelectSupplier_Message As String = "Please Select The Supplier"

    Public Global_Delete_Transaction_Found_Message As String = "Transaction Found Can't Delete This Record"

#End Region

#Region " reportviewer Print Declaration "

    ''' <summary>
    ''' Index of the next stream PrintPage will draw; each print entry point resets it to 0 before
    ''' printing.
    ''' </summary>
    Private m_currentPageIndex As Integer
    ''' <summary>
    ''' Holds one stream per rendered page in render order. CreateStream fills it during an export,
    ''' and it is Nothing after Dispose.
    ''' </summary>
    Private m_streams As IList(Of Stream)

#End Region

#Region " reportviewer Print Functions and methods And Declaration "

    ''' <summary>
    ''' Returns False when rendering produced no pages or no valid default printer exists, and True
    ''' once Print returns. An exception from Print still runs the cleanup and then reaches the
    ''' caller.
    ''' </summary>
    Public Function RDLC_Direct_Print(ByVal report As LocalReport, ByVal NoOfCopies As Integer) As Boolean

        Dim _NoOfCopies As Integer = NoOfCopies

        Export(report)
        m_currentPageIndex = 0
        Dim printDoc As PrintDocument
        Dim StrStatus As String = ""

        ' An empty render returns here, before any PrintDocument is created.
        If m_streams Is Nothing OrElse m_streams.Count = 0 Then
            Return False
        End If

        printDoc = New PrintDocument
        ' With no printer named in PrinterSettings, IsValid tests the default printer. The streams
        ' are closed before returning so the temp files are released.
        If printDoc.PrinterSettings.IsValid = False Then
            MessageBox.Show("Default Printer Not Detected, Please Check", "Printer Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Dispose()
            printDoc.Dispose()
            Return False
        End If
        ' The handler must be attached before Print, which raises PrintPage once per page until
        ' HasMorePages is False.
        AddHandler printDoc.PrintPage, AddressOf PrintPage
        ' Val turns the count into a Double, which is narrowed into the Short Copies property; a
        ' count of 2 asks for two copies.
        printDoc.PrinterSettings.Copies = Val(_NoOfCopies)
        Try
            printDoc.Print()
        Finally
            Dispose()
            printDoc.Dispose()
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Draws page m_currentPageIndex and advances it. With 3 streams, the calls leave the index at
    ''' 1, 2 and 3, and HasMorePages is True, True, then False.
    ''' </summary>
    Private Sub PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        Using pageImage As New Metafile(CType(m_streams(m_currentPageIndex), Stream))
            ' PageBounds covers the whole sheet, so the metafile, which already carries the
            ' margins from the device info, is stretched over the full paper.
            ev.Graphics.DrawImage(pageImage, ev.PageBounds)
        End Using
        m_currentPageIndex += 1
        ev.HasMorePages = (m_currentPageIndex < m_streams.Count)
    End Sub

    Private Sub Export(ByVal report As LocalReport)
        ' Asks the Image renderer for EMF output on an 8.4 by 11.6 inch page with the listed
        ' margins, giving one metafile per page.
        Dim deviceInfo As String = "<DeviceInfo>" & "  <OutputFormat>EMF</OutputFormat>" & "  <PageWidth>8.4in</PageWidth>" & "  <PageHeight>11.6in</PageHeight>" & "  <MarginTop>0.10in</MarginTop>" & "  <MarginLeft>0.22in</MarginLeft>" & "  <MarginRight>0.22in</MarginRight>" & _
        "  <MarginBottom>0.21in</MarginBottom>" & "</DeviceInfo>"
        Dim warnings() As Warning = Nothing
        m_streams = New List(Of Stream)
        ' Render calls CreateStream for each page it produces; the warnings it returns are not
        ' examined.
        report.Render("Image", deviceInfo, AddressOf CreateStream, warnings)
        ' Writing leaves each stream positioned at its end, so every stream is rewound or the
        ' Metafile constructor in PrintPage would read nothing.
        For Each stream As Stream In m_streams
            stream.Position = 0
        Next
    End Sub

    ''' <summary>
    ''' Follows the same steps as RDLC_Direct_Print but renders through Export_To_A5.
    ''' </summary>
    Public Function RDLC_Direct_A5_Print(ByVal report As LocalReport, ByVal NoOfCopies As Integer) As Boolean

        Dim _NoOfCopies As Integer = NoOfCopies

        Export_To_A5(report)
        m_currentPageIndex = 0
        Dim printDoc As PrintDocument
        Dim StrStatus As String = ""

        If m_streams Is Nothing OrElse m_streams.Count = 0 Then
            Return False
        End If

        printDoc = New PrintDocument
        If printDoc.PrinterSettings.IsValid = False Then
            MessageBox.Show("Default Printer Not Detected, Please Check", "Printer Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Dispose()
            printDoc.Dispose()
            Return False
        End If
        AddHandler printDoc.PrintPage, AddressOf PrintPage
        printDoc.PrinterSettings.Copies = Val(_NoOfCopies)
        Try
            printDoc.Print()
        Finally
            Dispose()
            printDoc.Dispose()
        End Try

        Return True

    End Function

    Private Sub Export_To_A5(ByVal report As LocalReport)
        ' A5 page of 5.83 by 8.27 inches with 0.25 inch margins on every side.
        Dim deviceInfo As String = "<DeviceInfo>" & "  <OutputFormat>EMF</OutputFormat>" & "  <PageWidth>5.83in</PageWidth>" & "  <PageHeight>8.27in</PageHeight>" & "  <MarginTop>0.25in</MarginTop>" & "  <MarginLeft>0.25in</MarginLeft>" & "  <MarginRight>0.25in</MarginRight>" & _
         "  <MarginBottom>0.25in</MarginBottom>" & "</DeviceInfo>"
        Dim warnings() As Warning = Nothing
        m_streams = New List(Of Stream)
        report.Render("Image", deviceInfo, AddressOf CreateStream, warnings)
        For Each stream As Stream In m_streams
            stream.Position = 0
        Next
    End Sub

    ''' <summary>
    ''' Each page goes to a file in the user's temporary folder named after the render name and extension.
    ''' FileMode.Create overwrites an existing file with that name.
    ''' </summary>
    Private Function CreateStream(ByVal name As String, ByVal fileNameExtension As String, ByVal encoding As System.Text.Encoding, ByVal mimeType As String, ByVal willSeek As Boolean) As Stream
        Dim outputStream As Stream = New FileStream(Path.Combine(Path.GetTempPath(), name + "." + fileNameExtension), FileMode.Create)
        ' Keeping the stream in the list is what lets PrintPage read pages in render order and
        ' Dispose close them.
        m_streams.Add(outputStream)
        Return outputStream
    End Function

    ''' <summary>
    ''' Closes every stream and clears the list; the Nothing check makes a second call harmless.
    ''' </summary>
    Private Sub Dispose()
        If Not (m_streams Is Nothing) Then
            For Each stream As Stream In m_streams
                stream.Close()
            Next
            m_streams = Nothing
        End If
    End Sub

#End Region

End Module
