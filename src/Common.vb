Imports System.Drawing.Imaging
Imports System.Threading
Imports System.IO
Module Common

    ''' <summary>
    ''' Connection shared by the whole module. Connect replaces this object with a new instance
    ''' rather than changing it, so a reference copied earlier still points to the old connection.
    ''' </summary>
    Public con As New ADODB.Connection
    ''' <summary>
    ''' ServerIP, ComID, Supr1ID and Supr2ID are plain module-wide strings. They are written through
    ''' the matching Set subs below, which store the value unchanged with no checking.
    ''' </summary>
    Public ServerIP, ComID As String
    Public Supr1ID As String
    Public Supr2ID As String


    Public ProcessDs As DataSet


    Private th As Thread
    ''' <summary>
    ''' The one wait form shared by ShowProcessingWindow and CloseProcessingWindow. Each Show call
    ''' replaces the reference, so only the form opened last can be closed through it.
    ''' </summary>
    Private PWfrm As PleaseWait
    ''' <summary>
    ''' Reads the database file path from the per-user application settings store, which gives an
    ''' empty string if it was never saved. Builds a Jet OLE DB connection string around that path.
    ''' The connection is only configured here and is not opened.
    ''' </summary>
    Public Sub Connect()
        Dim Conn As New ADODB.Connection
        Dim DbPath As String
        DbPath = GetSetting("RalmeRio_DBPath", "DB", "DbPath", "")
        Conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DbPath & ";Persist Security Info=False"
        con = Conn
    End Sub

    Public Sub SetServerIP(ByVal sip As String)
        ServerIP = sip
    End Sub

    Public Sub SetComID(ByVal cid As String)
        ComID = cid
    End Sub

    Public Sub SetSupr1ID(ByVal s1id As String)
        Supr1ID = s1id
    End Sub

    Public Sub SetSupr2ID(ByVal s2id As String)
        Supr2ID = s2id
    End Sub


    ''' <summary>
    ''' Turns a date-like value into a Date with no time part. The value is cut to its first 10
    ''' characters, parsed, rebuilt as year/MM/dd text and converted again.
    ''' </summary>
    Public Function ReturnDate(ByVal inputDate) As Date
        Dim temp As String

        ' Ten characters fit a four-digit year plus month, day and two separators. Any text that
        ' follows, such as a time, is dropped, so the date must come first in the input.
        If Len(inputDate) > 10 Then
            inputDate = Left(inputDate, 10)
        End If

        ' Month and day below 10 get a leading zero, so the rebuilt text always has the fixed form
        ' year/MM/dd. For example, month 3 and day 7 become "03" and "07".
        temp = CStr(CStr(Year(CDate(inputDate))) & "/" & IIf(Month(CDate(inputDate)) < 10, "0" & CStr(Month(CDate(inputDate))), Month(CDate(inputDate))) & "/" & IIf(Day(CDate(inputDate)) < 10, "0" & CStr(Day(CDate(inputDate))), Day(CDate(inputDate))))
        ReturnDate = CDate(temp)

    End Function

    ''' <summary>
    ''' Opens the reports form on the same Report.html path that WriteFile writes. WriteFile has to
    ''' run first for the form to show current output.
    ''' </summary>
    Private Function ShowReport()
        Dim Frm As New frmReports
        Frm.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
        Frm.Show()
    End Function

    ''' <summary>
    ''' Replaces Report.html in the common application-data folder with PrintData. Errors are shown
    ''' in a message box titled with Source instead of being raised.
    ''' </summary>
    Private Function WriteFile(ByVal PrintData As String, ByVal Source As String)

        Dim strPath As String = Application.CommonAppDataPath & "\Report.html"
        'Check if file exists before deleting
        If System.IO.File.Exists(strPath) Then
            Try
                System.IO.File.Delete(strPath)
            Catch e As Exception
                MsgBox(e.Message, MsgBoxStyle.Critical, Source)
            End Try
        End If

        Dim fs As FileStream
        Dim fWriter As StreamWriter
        Try
            fs = New FileStream(strPath, FileMode.Create)
            fWriter = New StreamWriter(fs)
            fWriter.Write(PrintData)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Source)
        Finally
            ' Closing the writer flushes its buffered text into the stream before the stream
            ' itself is closed.
            If Not fWriter Is Nothing Then fWriter.Close()
            If Not fs Is Nothing Then fs.Close()
        End Try
    End Function

    ''' <summary>
    ''' The History fields are the inputs that CreateAndLoad_DataTable reads. A screen sets them
    ''' before calling SaveHistory, and they keep their values between calls until overwritten.
    ''' </summary>
    Public History_TrackChanges As String = ""
    Public History_Reason As String = ""
    Public History_Form_Id As Integer
    ' The History form ids (tblFormdtl.Form_id) that screens give by name; the others give the
    ' number itself.
    Public Enum FORMID
        TermsAndConditions = 2
    End Enum
    ''' <summary>
    ''' Expected values are "New", "Edit" or "Delete". GetTransaction_Type maps any other text to 4.
    ''' </summary>
    Public History_Transaction_Type As String
    Public History_Transaction_Comments As String

    ''' <summary>
    ''' Sends one deletion-log row, built by CreateHeaderTable and LoadHeadervalues, to the web
    ''' service as XML. An exception returns its message. The function exits with Nothing when the
    ''' reply contains "Error:" (after showing it) or is empty. Any other reply text is returned.
    ''' </summary>
    Public Function DeleteHistory(ByVal FormName As String, ByVal TranDesc As String, ByVal Remarks As String, ByVal Reason As String) As String

        Dim ssSystem As New WovenServ.WovenService
        Dim strError As String
        Dim ListOfOrders As New DataSet
        Dim Dt As DataTable
        Dt = CreateHeaderTable()
        LoadHeadervalues(Dt, FormName, TranDesc, Remarks, Reason)
        ListOfOrders.Tables.Add(Dt)

        Try

            If ssSystem Is Nothing Then
                ssSystem = New WovenServ.WovenService
            End If

            ' The DataSet travels as XML text, so the table name tbldellog becomes the element
            ' name for the row.
            strError = ssSystem.SaveDeleteHistory(ListOfOrders.GetXml(), 0)

            If strError.IndexOf("Error:") >= 0 Then
                MsgBox(strError, MsgBoxStyle.Critical, "Error")
                Exit Function
            ElseIf strError = "" Then
                Exit Function
            End If

        Catch ex As Exception
            strError = ex.Message
            MsgBox(strError, MsgBoxStyle.Critical, "Error")
            Return strError
        End Try
        Return strError
    End Function

    ''' <summary>
    ''' Empty schema for insert-log rows. LoadHeadervaluesForInsert fills UserName, Type, TranDesc
    ''' and Remarks, and leaves InsertLogId and DtTime null.
    ''' </summary>
    Public Function CreateDatatableHeder() As DataTable
        Dim HeadDt As DataTable
        HeadDt = New DataTable("tblInsertLog")
        With HeadDt
            .Columns.Add("InsertLogId", Type.GetType("System.Int64"))
            .Columns.Add("DtTime", Type.GetType("System.String"))
            .Columns.Add("UserName", Type.GetType("System.String"))
            .Columns.Add("Type", Type.GetType("System.String"))
            .Columns.Add("TranDesc", Type.GetType("System.String"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
        End With
        Return HeadDt
    End Function


    ''' <summary>
    ''' Schema for deletion-log rows. The column names must match the keys LoadHeadervalues writes,
    ''' because setting DataRow.Item with an unknown column name throws.
    ''' </summary>
    Public Function CreateHeaderTable() As DataTable
        Dim HeadDt As DataTable
        HeadDt = New DataTable("tbldellog")
        With HeadDt
            .Columns.Add("UserName", Type.GetType("System.String"))
            .Columns.Add("FormName", Type.GetType("System.String"))
            .Columns.Add("TranDesc", Type.GetType("System.String"))
            .Columns.Add("Machine", Type.GetType("System.String"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
            .Columns.Add("ReadFlag", Type.GetType("System.String"))
            .Columns.Add("ReadUser", Type.GetType("System.String"))
            .Columns.Add("Reason", Type.GetType("System.String"))
        End With
        Return HeadDt
    End Function

    ''' <summary>
    ''' Appends one row stamped with the logged-in user's name and this machine's name. The row is
    ''' marked unread: ReadFlag is "N" and ReadUser is empty. HeadDt must have the CreateHeaderTable
    ''' columns.
    ''' </summary>
    Public Function LoadHeadervalues(ByRef HeadDt As DataTable, ByVal FormName As String, ByVal TranDesc As String, ByVal Remarks As String, ByVal Reason As String)
        Dim HeadRow As DataRow
        HeadRow = HeadDt.NewRow
        HeadRow.Item("UserName") = gblUserDet.strUserName
        HeadRow.Item("FormName") = FormName
        HeadRow.Item("TranDesc") = TranDesc
        HeadRow.Item("Machine") = System.Environment.MachineName
        HeadRow.Item("Remarks") = Remarks
        HeadRow.Item("ReadFlag") = "N"
        HeadRow.Item("ReadUser") = ""
        HeadRow.Item("Reason") = Reason
        HeadDt.Rows.Add(HeadRow)
    End Function


    ''' <summary>
    ''' Counterpart of LoadHeadervalues for tables from CreateDatatableHeder. The FormName argument
    ''' is stored in the Type column.
    ''' </summary>
    Public Function LoadHeadervaluesForInsert(ByRef HeadDt As DataTable, ByVal FormName As String, ByVal TranDesc As String, ByVal Remarks As String)
        Dim HeadRow As DataRow
        HeadRow = HeadDt.NewRow
        HeadRow.Item("UserName") = gblUserDet.strUserName
        HeadRow.Item("Type") = FormName
        HeadRow.Item("TranDesc") = TranDesc
        HeadRow.Item("Remarks") = Remarks
        HeadDt.Rows.Add(HeadRow)
    End Function


    ''' <summary>
    ''' Shows the wait form without blocking and repaints it at once. Without the repaint it may not
    ''' be drawn before the caller's long work holds up the UI thread.
    ''' </summary>
    Public Sub ShowProcessingWindow()
        PWfrm = New PleaseWait
        PWfrm.Show()
        PWfrm.Refresh()
    End Sub

    ''' <summary>
    ''' Closes the form last opened by ShowProcessingWindow, if there is one. Then gives focus back
    ''' to the calling form.
    ''' </summary>
    Public Sub CloseProcessingWindow(ByVal sender As Form)
        If PWfrm Is Nothing Then
        Else
            PWfrm.Close()
        End If
        sender.Focus()
    End Sub

    ''' <summary>
    ''' Uses its own local PleaseWait, not the shared PWfrm, and shows it modally. This call
    ''' therefore blocks until that form closes, and CloseProcessingWindow cannot reach it.
    ''' </summary>
    Public Sub ShowForm()
        Dim PWfrm As New PleaseWait
        PWfrm.ShowDialog()
    End Sub

#Region "Image Functions"

    ''' <summary>
    ''' Returns src scaled down to width w with its aspect ratio kept, when it is wider than w. An
    ''' image that is narrower comes back as the same object. On an exception it shows the message
    ''' and returns Nothing.
    ''' </summary>
    Public Function SavePhoto(ByVal src As Image, ByVal dest As String, ByVal w As Integer, ByVal h As Integer, ByVal qty As Long) As Image
        Try
            Dim img As Image = src
            If img.Width > w Then
                ' Example: a 1000x600 image with w 200 gives ratio 5, so the new bitmap is
                ' 200x120. Math.Max keeps the height at least 1 for very wide images.
                Dim ratio As Double = CDbl(img.Width / w)
                Dim thumbImage As Image = New Bitmap(w, Math.Max(1, CInt(img.Height / ratio)))
                Dim targetRegion As New Rectangle(0, 0, w, thumbImage.Height)
                Dim g As Graphics = Graphics.FromImage(thumbImage)
                g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
                g.CompositingQuality = System.Drawing.Drawing2D.CompositingQuality.HighQuality
                g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.High

                ' The whole source rectangle is drawn into the target region, so the full picture
                ' is shrunk rather than cropped.
                g.DrawImage(img, targetRegion, 0, 0, img.Width, img.Height, GraphicsUnit.Pixel)
                g.Dispose()
                img = thumbImage
            End If
            Dim encoders As ImageCodecInfo() = ImageCodecInfo.GetImageEncoders()
            Dim jpegEncoder As ImageCodecInfo = Nothing
            For i As Integer = 0 To encoders.Length - 1
                If encoders(i).FormatDescription.Equals("JPEG") Then
                    jpegEncoder = encoders(i)
                    Exit For
                End If
            Next
            Dim encParams As New EncoderParameters(1)
            Dim encParam As New EncoderParameter(Encoder.Quality, qty)
            encParams.Param(0) = encParam
            Return img
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Limits the width to 200 pixels through SavePhoto, then serializes the result with
    ''' ConvertImageToByteArray. The saving comes from having fewer pixels, and the bytes are BMP
    ''' data. If SavePhoto returns Nothing, the result is Nothing too.
    ''' </summary>
    Public Function CompressImage(ByVal imgSrc As Image) As Byte()
        Return ConvertImageToByteArray(SavePhoto(imgSrc, "", 200, 200, 100))
    End Function

    ''' <summary>
    ''' Decodes image bytes through a MemoryStream. Any failure, including a null or undecodable
    ''' array, returns Nothing instead of throwing. The stream is left open because an Image created
    ''' by FromStream needs its stream for as long as it lives.
    ''' </summary>
    Public Function ConvertByteArrayToImage(ByVal imgbytes() As Byte) As Image
        Dim newimage As Image = Nothing
        Try
            Dim s As New MemoryStream(imgbytes, 0, imgbytes.Length)
            ' The stream wraps the same array, so this writes the bytes over themselves. Resetting
            ' Position to 0 lets FromStream read from the start.
            s.Write(imgbytes, 0, imgbytes.Length)
            s.Position = 0
            newimage = Image.FromStream(s, True)
        Catch ex As Exception
            newimage = Nothing
        End Try
        Return newimage
    End Function

    ''' <summary>
    ''' Serializes the image in the uncompressed BMP format. Returns Nothing if the image is Nothing
    ''' or saving fails.
    ''' </summary>
    Public Function ConvertImageToByteArray(ByVal imageToConvert As Image) As Byte()
        Try
            Using ms As New MemoryStream
                imageToConvert.Save(ms, ImageFormat.Bmp)
                Dim imgByte As Byte() = ms.ToArray
                Return imgByte
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Writes the bytes as they are to FilePath, creating or truncating the file, so the file keeps
    ''' whatever format the data already has. Returns False for null data or any I/O failure, and
    ''' True after a complete write.
    ''' </summary>
    Public Function ConvertBytesToImageFile(ByVal ImageData As Byte(), ByVal FilePath As String) As Boolean
        Dim Res As Boolean
        If IsNothing(ImageData) Then
            Return False
        End If
        Try
            Dim fs As New FileStream(FilePath, FileMode.Create, FileAccess.Write)
            Dim writer As New BinaryWriter(fs)
            writer.Write(ImageData)
            writer.Flush()
            writer.Close()
            fs.Close()
            writer = Nothing
            fs.Dispose()
            Res = True
        Catch ex As Exception
            Res = False
        End Try
        Return Res
    End Function


#End Region


    ''' <summary>
    ''' Maps operation names to codes: "New" 1, "Edit" 2, "Delete" 3. Anything else, including
    ''' Nothing, empty text or different casing, gives 4.
    ''' </summary>
    Public Function GetTransaction_Type(ByVal strOptype As String) As Integer
        GetTransaction_Type = IIf(strOptype = "New", 1, IIf(strOptype = "Edit", 2, IIf(strOptype = "Delete", 3, 4)))
    End Function

    ''' <summary>
    ''' Builds the one-row TblHistory table from the History fields and the global user id, for
    ''' SaveHistory to send. Transaction_Type stores the code as text, so "Edit" becomes 2 and then
    ''' "2".
    ''' </summary>
    Public Function CreateAndLoad_DataTable() As DataTable

        Dim DtName As DataTable
        DtName = New DataTable("TblHistory")
        With DtName
            .Columns.Add("UserId", Type.GetType("System.Int32"))
            .Columns.Add("Form_Id", Type.GetType("System.Int32"))
            .Columns.Add("Transaction_Type", Type.GetType("System.String"))
            .Columns.Add("Transaction_Comments", Type.GetType("System.String"))
            .Columns.Add("TrackChanges", Type.GetType("System.String"))
            .Columns.Add("Reason", Type.GetType("System.String"))
        End With

        Dim DtRow As DataRow
        DtRow = DtName.NewRow
        DtRow("UserId") = gblUserId
        DtRow("Form_Id") = History_Form_Id
        DtRow("Transaction_Type") = Val(GetTransaction_Type(History_Transaction_Type))
        DtRow("Transaction_Comments") = IIf(IsDBNull(History_Transaction_Comments), "", History_Transaction_Comments)
        DtRow("TrackChanges") = History_TrackChanges
        DtRow("Reason") = History_Reason
        DtName.Rows.Add(DtRow)

        Return DtName
    End Function


    ''' <summary>
    ''' Sends the history row to the web service. Replies are handled as in DeleteHistory: an
    ''' "Error:" reply is shown and gives Nothing, and an empty reply gives Nothing. Other replies
    ''' and exception messages are returned.
    ''' </summary>
    Public Function SaveHistory()

        Dim WebSys As New WovenServ.WovenService
        Dim Ds As New DataSet
        Dim strError, ivalue As String

        Try
            Ds.Tables.Add(CreateAndLoad_DataTable())
            If WebSys Is Nothing Then
                WebSys = New WovenServ.WovenService
            End If

            If Ds Is Nothing Then
                Exit Function
            End If

            If Ds.Tables.Count = 0 Then
                Exit Function
            End If

            If Ds.Tables(0).Rows.Count = 0 Then
                Exit Function
            End If

            strError = WebSys.SaveHistory(Ds)

            If strError.IndexOf("Error:") >= 0 Then
                MsgBox(strError, MsgBoxStyle.Critical, "Error")
                Exit Function
            ElseIf strError = "" Then
                Exit Function
            End If

        Catch ex As Exception

            strError = ex.Message
            MsgBox(strError, MsgBoxStyle.Critical, "Error")
            SaveHistory = strError
            Exit Function
        End Try

        SaveHistory = strError
    End Function


    ''' <summary>
    ''' Footer table schema under the given name. WriteFooter_XmlFile makes one per office block, so
    ''' each block becomes its own group of elements in the XML.
    ''' </summary>
    Public Function CreateDataTable(ByVal TableName As String) As DataTable
        Dim HeadDt As DataTable
        HeadDt = New DataTable(TableName)
        With HeadDt
            .Columns.Add("Office", Type.GetType("System.String"))
            .Columns.Add("Address1", Type.GetType("System.String"))
            .Columns.Add("Address2", Type.GetType("System.String"))
            .Columns.Add("VATNo", Type.GetType("System.String"))
            .Columns.Add("CoReg", Type.GetType("System.String"))
            .Columns.Add("EmailId", Type.GetType("System.String"))
        End With
        Return HeadDt
    End Function

    ''' <summary>
    ''' Adds one footer row. The arguments go in column order: office label, two address lines, VAT
    ''' number, company registration, email.
    ''' </summary>
    Public Function LoadTablevalues(ByRef HeadDt As DataTable, ByVal Office As String, ByVal Address1 As String,
                                     ByVal Address2 As String, ByVal VATNo As String,
                                     ByVal CoReg As String, ByVal EmailID As String)
        Dim HeadRow As DataRow
        HeadRow = HeadDt.NewRow
        HeadRow.Item("Office") = Office
        HeadRow.Item("Address1") = Address1
        HeadRow.Item("Address2") = Address2
        HeadRow.Item("VATNo") = VATNo
        HeadRow.Item("CoReg") = CoReg
        HeadRow.Item("EmailId") = EmailID
        HeadDt.Rows.Add(HeadRow)
    End Function

    ''' <summary>
    ''' Writes a FooterDetails DataSet of three one-row tables into the application folder,
    ''' replacing any existing file. Only the registered-office row takes values from the global
    ''' company details (address and city). The other two rows carry just their labels.
    ''' </summary>
    Public Function WriteFooter_XmlFile()
        Dim MasterDs As New DataSet("FooterDetails")
        Dim Dt As DataTable
        Dt = CreateDataTable("Table1")
        LoadTablevalues(Dt, "REG. OFFICE:", gblCompDet.Addr1, gblCompDet.City, "", "", "")
        MasterDs.Tables.Add(Dt)

        Dt = CreateDataTable("Table2")
        LoadTablevalues(Dt, "OFFICE:", "", "", "", "", "")
        MasterDs.Tables.Add(Dt)


        Dt = CreateDataTable("Table3")
        LoadTablevalues(Dt, "B'DESH OFFICE:", "", "", "", "", "")
        MasterDs.Tables.Add(Dt)

        ' WriteXml with only a path writes data without a schema, so a reader has to infer column
        ' types or supply them.
        MasterDs.WriteXml(gblApplicationPath + "\TorsatraFooter.Xml")
    End Function

    ''' <summary>
    ''' Counts the rows whose column equals StrVal and returns True when the count is above 0,
    ''' otherwise False. Single quotes are doubled so the value stays inside the SQL string literal:
    ''' it's becomes 'it''s'. TableName and ColumnName go into the SQL text unchanged.
    ''' </summary>
    Public Function IsExist(ByVal TableName As String, ByVal ColumnName As String, ByVal StrVal As String) As Boolean
        Dim MasterDs As New DataSet
        Dim strQ As String
        Dim intCid As Integer
        strQ = "select Count('X')as Occurence from " & TableName & "  where " & ColumnName & " = '" & Replace(StrVal, "'", "''") & "'"
        MasterDs = ExecuateQuery(strQ)
        intCid = Val(MasterDs.Tables(0).Rows(0).Item(0))
        If intCid > 0 Then
            IsExist = True
        Else
        End If
    End Function

    ''' <summary>
    ''' Same count with one more condition. Id is appended after And as raw SQL, so the caller
    ''' passes a complete condition, not just a value.
    ''' </summary>
    Public Function IsExistUpdate(ByVal TableName As String, ByVal ColumnName As String, ByVal StrVal As String, ByVal Id As String) As Boolean
        Dim MasterDs As New DataSet
        Dim strQ As String
        Dim intCid As Integer
        strQ = "select Count('X')as Occurence from " & TableName & "  where " & ColumnName & " = '" & Replace(StrVal, "'", "''") & "'  And " & Id & ""
        MasterDs = ExecuateQuery(strQ)
        intCid = Val(MasterDs.Tables(0).Rows(0).Item(0))
        If intCid > 0 Then
            IsExistUpdate = True
        Else
        End If
    End Function
End Module
