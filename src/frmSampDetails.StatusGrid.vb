' Fills the sample-detail grid from a data set, prints that same data through an Excel_Reports
' method, and opens the header panel with a stepped animation. SampleStatusReport stores the
' incoming data set in the form's Ds field and writes column captions to row 0. It then writes one
' grid row per sample, or one row per fabric line in the fabric view, treating consecutive table
' rows with the same SampNo as one sample. ButtonPrint_Click later passes that Ds, together with
' entries of the form's strHeader array, to the report method that strHeader(0) names.
' ButtonShow_Click grows the header panel one pixel at a time and pushes the grid down with it,
' and ButtonExit_Click closes the form.
Imports System.Data.SqlClient
Imports iDate.iDate
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Configuration.ConfigurationManager


Partial Public Class frmSampDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the grid from NewDS. Table 0 holds the sample rows, repeated per colour and grouped by
    ''' SampNo, and Table 1 holds the fabric lines. When withfabric is set, each sample gets one row
    ''' per fabric line (one row where it has none), and the grid keeps one empty row at its end.
    ''' </summary>
    Public Sub SampleStatusReport(ByVal NewDS As DataSet, ByVal withfabric As Boolean)
        Dim flag As Integer = 0
        Dim Ban As Integer = 0
        Ds = New DataSet
        ' Ds is a form field that ButtonPrint_Click also reads, so the data shown here is the data
        ' that gets printed.
        Ds = NewDS


        If withfabric Then
            ' The fabric view starts with a single row and grows as each sample's rows are written.
            grdDetails.MaxRows = 1
        Else
            ' The main view gets one grid row per table row, but only the first row of each SampNo
            ' group is written. For example, five table rows for two samples leave grid rows 3 to
            ' 5 blank.
            grdDetails.MaxRows = Ds.Tables(0).Rows.Count
        End If

        grdDetails.MaxCols = 30
        grdDetails.Row = 0
        grdDetails.Col = 1
        With grdDetails
            ' Row 0 is the caption row, and data rows start at 1. Column 11's width is set later,
            ' when each data row is written.
            .Row = 0 : .Col = 1 : .Text = "Slno" : .ColWidth(1) = 4 : .TypeHAlign = 2
            .Col = 2 : .Text = "Sample No" : .ColWidth(2) = 5
            .Col = 3 : .Text = "Buyer" : .ColWidth(3) = 15
            .Col = 4 : .Text = "Division" : .ColWidth(4) = 8
            .Col = 5 : .Text = "Program Ref." : .ColWidth(5) = 10
            .Col = 6 : .Text = "Sample Type" : .ColWidth(6) = 10
            .Col = 7 : .Text = "Style No" : .ColWidth(7) = 10
            .Col = 8 : .Text = "Style Picture"
            .Col = 9 : .Text = "CAD Received Date"
            .Col = 10 : .Text = "Original Sample Receipt"
            .Col = 11 : .Text = "Origal Sample Required" : .ColWidth(12) = 10
            .Col = 12 : .Text = "Fabric Description" : .ColWidth(12) = 15
            .Col = 13 : .Text = "Composition" : .ColWidth(13) = 15
            .Col = 14 : .Text = "GSM"
            .Col = 24 : .Text = "Position"
            ' Composition, GSM and Position are filled only from fabric lines, so the main view
            ' hides them with zero width.
            If Not withfabric Then
                .ColWidth(13) = 0
                .ColWidth(14) = 0
                .ColWidth(24) = 0
            End If
            .Col = 15 : .Text = "Fabric Origin"
            .Col = 16 : .Text = "Fabric Factory" : .ColWidth(16) = 25
            .Col = 17 : .Text = "Fabric Received Target Date"
            .Col = 18 : .Text = "Fabric Received Date"
            .Col = 19 : .Text = "Sample Sending Date"
            .Col = 20 : .Text = "Wash" : .ColWidth(20) = 15
            .Col = 21 : .Text = "Style Description" : .ColWidth(21) = 15
            .Col = 22 : .Text = "Embroidery" : .ColWidth(22) = 50 : .SelLength = 100
            .Col = 23 : .Text = "Print Description" : .ColWidth(22) = 15
            .Col = 25 : .Text = "Color" : .ColWidth(25) = 10
            .Col = 26 : .Text = "Size"
            .Col = 27 : .Text = "TotalPcs"
            .Col = 28 : .Text = "Pattern" : .ColWidth(28) = 15
            .Col = 29 : .Text = "Approved" : .ColWidth(29) = 8
            .Col = 30 : .Text = "Remarks" : .ColWidth(30) = 15
        End With
        Try
            Dim intCnt As Integer = 0
            Dim i, j, k, Indx As Integer
            ' A new sample is detected only by comparing with the previous row. A SampNo that
            ' appears again after a different one is therefore written as another sample with its
            ' own serial number.
            For i = 0 To Ds.Tables(0).Rows.Count - 1
                If Not withfabric Then  'without Fabric that is Main Grid
                    If i > 0 Then
                        ' intCnt is the zero-based sample index, so the grid row is intCnt + 1 and
                        ' the serial number is intCnt + 1. For SampNo A, A, B: i=0 writes row 1 as
                        ' serial 1, i=1 is skipped, and i=2 raises intCnt to 1 and writes row 2 as
                        ' serial 2.
                        If Ds.Tables(0).Rows(i - 1).Item("SampNo") = Ds.Tables(0).Rows(i).Item("SampNo") Then Continue For
                        intCnt = intCnt + 1
                    End If
                    With grdDetails
                        .Row = 1 + intCnt
                        .Col = 1 : .Text = intCnt + 1 : .CellType = 5 : .TypeHAlign = 2
                        .Col = 2 : .Text = Ds.Tables(0).Rows(i).Item("SampleSNo") : .CellType = 5 : .TypeHAlign = 2
                        .Col = 3 : .Text = Ds.Tables(0).Rows(i).Item("Buyer") : .CellType = 5 : .TypeTextWordWrap = True
                        .Col = 4 : .Text = Ds.Tables(0).Rows(i).Item("Division") : .CellType = 5 : .TypeTextWordWrap = True
                        .Col = 5 : .Text = Ds.Tables(0).Rows(i).Item("ProgramRef") : .CellType = 5 : .TypeTextWordWrap = True
                        .Col = 6 : .Text = Ds.Tables(0).Rows(i).Item("SampleType") : .CellType = 5 : .TypeTextWordWrap = True
                        .Col = 7 : .Text = Ds.Tables(0).Rows(i).Item("Style") : .CellType = 5 : .TypeTextWordWrap = True
                        ' Column 8 is a picture cell. The row is 20 high unless a stored picture
                        ' is found below.
                        .Col = 8 : .CellType = 9 : .TypePictStretch = True : .TypePictCenter = True : .TypePictMaintainScale = True : .RowHeight(1 + intCnt) = 20
                        ' Image = 1 marks a stored picture. A byte array longer than one byte
                        ' makes the row 40 high and is loaded as an image. If loading fails, the
                        ' error is swallowed, so the row stays 40 high with no picture.
                        If Ds.Tables(0).Rows(i).Item("Image") = 1 Then
                            Dim bytes() As Byte = CType(Ds.Tables(0).Rows(i).Item("SamplePict"), Byte())
                            If bytes.Length > 1 Then
                                .RowHeight(1 + intCnt) = 40
                                Dim ms As IO.MemoryStream = New IO.MemoryStream(bytes)
                                Try
                                    Dim image As Image = image.FromStream(ms)
                                    .TypePictPicture = image
                                Catch excp As Exception
                                End Try
                            Else
                                .RowHeight(1 + intCnt) = 20
                            End If
                        End If
                        ' The date 01/01/1900 is shown as an empty cell, and any other value is
                        ' shown as it comes.
                        .Col = 9 : .Text = IIf(Ds.Tables(0).Rows(i).Item("CadRcdDate") = "01/01/1900", "", Ds.Tables(0).Rows(i).Item("CadRcdDate")) : .CellType = 5
                        .Col = 10 : .Text = Ds.Tables(0).Rows(i).Item("OriginalSampleReceiptDate") : .CellType = 5
                        .Col = 11
                        ' LCase makes "Y" and "y" both count as available. Any other value,
                        ' including empty, shows Not Available.
                        If LCase(Ds.Tables(0).Rows(i).Item("OrigSampleReq")) = "y" Then
                            .Text = "Available"
                        Else
                            .Text = "Not Available"
                        End If
                        .CellType = 5 : .ColWidth(11) = 10
                        .Col = 23 : .Text = Ds.Tables(0).Rows(i).Item("PrintDesc") : .CellType = 5 : .TypeTextWordWrap = True
                        .Col = 12 : .Text = Ds.Tables(0).Rows(i).Item("FabricDescription") : .CellType = 5 : .TypeTextWordWrap = True
                        .Col = 15 : .Text = Ds.Tables(0).Rows(i).Item("FabricOrigin") : .CellType = 5 : .TypeTextWordWrap = True
                        .Col = 16 : .Text = Ds.Tables(0).Rows(i).Item("Factory") : .CellType = 5 : .TypeTextWordWrap = True
                        .Col = 17 : .Text = Ds.Tables(0).Rows(i).Item("FabricRcdTargetDate") : .CellType = 5
                        .Col = 18 : .Text = Ds.Tables(0).Rows(i).Item("FabricRcdDate") : .CellType = 5
                        .Col = 19 : .Text = Ds.Tables(0).Rows(i).Item("SampleSendingDate") : .CellType = 5
                        .Col = 20 : .Text = Ds.Tables(0).Rows(i).Item("WashDesc") : .CellType = 5 : .TypeTextWordWrap = True
                        .Col = 21 : .Text = Ds.Tables(0).Rows(i).Item("StyleDesc") : .CellType = 5 : .TypeTextWordWrap = True
                        .Col = 22 : .Text = Ds.Tables(0).Rows(i).Item("EmbroideryDesc") : .CellType = 5 : .TypeTextWordWrap = True
                        'Color
                        Dim Clr As String = ""
                        ' Colours come from every table 0 row with this SampNo, joined with a
                        ' trailing space. For example, rows Red and Navy give "Red Navy ".
                        Dim Dr() As DataRow = Ds.Tables(0).Select("SampNo='" & Ds.Tables(0).Rows(i).Item("SampNo") & "'")
                        For k = 0 To Dr.Length - 1
                            Clr = Clr & Dr(k)("Color") & " "
                        Next
                        .Col = 25 : .Text = Clr : .CellType = 5 : .TypeTextWordWrap = True
                        .Col = 26 : .Text = Ds.Tables(0).Rows(i).Item("SampleSize") : .CellType = 5
                        .Col = 27 : .Text = Ds.Tables(0).Rows(i).Item("TotPcs") : .CellType = 5 : .TypeHAlign = 2
                        .Col = 28 : .Text = Ds.Tables(0).Rows(i).Item("Pattern") : .CellType = 5 : .TypeTextWordWrap = True
                        .Col = 29 : .Text = Ds.Tables(0).Rows(i).Item("Approved") : .CellType = 5 : .TypeHAlign = 2 : .TypeTextWordWrap = True
                        .Col = 30 : .Text = Ds.Tables(0).Rows(i).Item("Remarks") : .CellType = 5 : .TypeTextWordWrap = True
                    End With
                Else ' Fabric Grid
                    ' In the fabric view, drFabric holds this sample's lines from table 1. It is
                    ' only assigned when a second table exists.
                    Dim drFabric() As DataRow
                    If i > 0 Then
                        If Ds.Tables(0).Rows(i - 1).Item("SampNo") = Ds.Tables(0).Rows(i).Item("SampNo") Then Continue For
                        intCnt = intCnt + 1
                    End If
                    ' Each sample starts on row MaxRows, the grid's first free row.
                    grdDetails.Row = grdDetails.MaxRows
                    If Ds.Tables.Count > 1 Then
                        drFabric = Ds.Tables(1).Select("SampNo='" & Ds.Tables(0).Rows(i).Item("SampNo") & "'")
                    End If

                    With grdDetails
                        .Col = 1
                        .Text = intCnt + 1 : .CellType = 5 : .TypeHAlign = 2
                        .Col = 2
                        ' Unlike the main view, column 2 shows SampNo rather than SampleSNo.
                        ' Division and Sample Type (columns 4 and 6) are not written here.
                        .Text = Ds.Tables(0).Rows(i).Item("SampNo") : .CellType = 5 : .TypeHAlign = 2
                        .Col = 3
                        .Text = Ds.Tables(0).Rows(i).Item("Buyer") : .CellType = 5 : .TypeTextWordWrap = True
                        .Col = 5
                        .Text = Ds.Tables(0).Rows(i).Item("ProgramRef") : .CellType = 5 : .TypeTextWordWrap = True
                        .Col = 7
                        .Text = Ds.Tables(0).Rows(i).Item("Style") : .CellType = 5 : .TypeTextWordWrap = True
                        ' Row is set to MaxRows again so that the picture and its row height apply
                        ' to the sample's first row.
                        .Col = 8 : .Row = .MaxRows : .CellType = 9 : .TypePictStretch = True : .TypePictCenter = True : .TypePictMaintainScale = True : .RowHeight(.MaxRows) = 20
                        ' The picture rules match the main view: height 40 only for a stored
                        ' picture with more than one byte, and a failed load is ignored.
                        If Ds.Tables(0).Rows(i).Item("Image") = 1 Then
                            Dim bytes() As Byte = CType(Ds.Tables(0).Rows(i).Item("SamplePict"), Byte())
                            If bytes.Length > 1 Then
                                .RowHeight(.MaxRows) = 40
                                Dim ms As IO.MemoryStream = New IO.MemoryStream(bytes)
                                Try
                                    Dim image As Image = image.FromStream(ms)
                                    .TypePictPicture = image
                                Catch excp As Exception
                                End Try
                            Else
                                .RowHeight(.MaxRows) = 20
                            End If
                        End If
                        .Col = 9
                        .Text = IIf(Ds.Tables(0).Rows(i).Item("CadRcdDate") = "01/01/1900", "", Ds.Tables(0).Rows(i).Item("CadRcdDate")) : .CellType = 5
                        .Col = 10
                        .Text = Ds.Tables(0).Rows(i).Item("OriginalSampleReceiptDate") : .CellType = 5
                        .Col = 11
                        If LCase(Ds.Tables(0).Rows(i).Item("OrigSampleReq")) = "y" Then
                            .Text = "Available"
                        Else
                            .Text = "Not Available"
                        End If
                        .CellType = 5 : .ColWidth(11) = 10
                        .Col = 23 : .Text = Ds.Tables(0).Rows(i).Item("PrintDesc") : .CellType = 5 : .TypeTextWordWrap = True

                        ' Indx keeps the sample's first row, because the fabric loop below moves
                        ' Row down as it adds lines.
                        Indx = .Row
                        ' Each fabric line is written on row MaxRows and the grid then grows by
                        ' one. Starting at MaxRows 1 with two fabric lines, rows 1 and 2 are
                        ' filled and MaxRows ends at 3. A sample with no fabric lines adds its one row.
                        For j = 0 To drFabric.Length - 1
                            .Row = .MaxRows
                            .Col = 12 : .Text = drFabric(j).Item("Fabric") : .CellType = 5 : .TypeTextWordWrap = True
                            .Col = 13 : .Text = drFabric(j).Item("Composition") : .CellType = 5 : .TypeTextWordWrap = True
                            .Col = 14 : .Text = drFabric(j).Item("GSM") : .CellType = 5
                            .Col = 24 : .Text = drFabric(j).Item("Position") : .CellType = 5
                            .MaxRows = .MaxRows + 1
                        Next
                        If drFabric.Length = 0 Then .MaxRows = .MaxRows + 1

                        ' The other columns go on the sample's first row.
                        .Row = Indx
                        ' These per-sample columns appear once, on the first row, while the rows
                        ' below it show only fabric columns.
                        .Col = 15 : .Text = Ds.Tables(0).Rows(i).Item("FabricOrigin") : .CellType = 5 : .TypeTextWordWrap = True
                        .Col = 16 : .Text = Ds.Tables(0).Rows(i).Item("Factory") : .CellType = 5 : .TypeTextWordWrap = True
                        .Col = 17 : .Text = Ds.Tables(0).Rows(i).Item("FabricRcdTargetDate") : .CellType = 5
                        .Col = 18 : .Text = Ds.Tables(0).Rows(i).Item("FabricRcdDate") : .CellType = 5
                        .Col = 19 : .Text = Ds.Tables(0).Rows(i).Item("SampleSendingDate") : .CellType = 5
                        .Col = 20 : .Text = Ds.Tables(0).Rows(i).Item("WashDesc") : .CellType = 5 : .TypeTextWordWrap = True
                        .Col = 21 : .Text = Ds.Tables(0).Rows(i).Item("StyleDesc") : .CellType = 5 : .TypeTextWordWrap = True
                        .Col = 22 : .Text = Ds.Tables(0).Rows(i).Item("EmbroideryDesc") : .CellType = 5 : .TypeTextWordWrap = True

                        'Color
                        Dim Clr As String = ""
                        ' The colour list is built the same way as in the main view, from all
                        ' table 0 rows that share this SampNo.
                        Dim Dr() As DataRow = Ds.Tables(0).Select("SampNo='" & Ds.Tables(0).Rows(i).Item("SampNo") & "'")
                        For k = 0 To Dr.Length - 1
                            Clr = Clr & Dr(k)("Color") & " "
                        Next

                        .Col = 25 : .Text = Clr : .CellType = 5 : .TypeTextWordWrap = True
                        .Col = 26 : .Text = Ds.Tables(0).Rows(i).Item("SampleSize") : .CellType = 5
                        .Col = 27 : .Text = Ds.Tables(0).Rows(i).Item("TotPcs") : .CellType = 5 : .TypeHAlign = 2
                        .Col = 28 : .Text = Ds.Tables(0).Rows(i).Item("Pattern") : .CellType = 5 : .TypeTextWordWrap = True
                        .Col = 29 : .Text = Ds.Tables(0).Rows(i).Item("Approved") : .CellType = 5 : .TypeTextWordWrap = True
                        .Col = 30 : .Text = Ds.Tables(0).Rows(i).Item("Remarks") : .CellType = 5 : .TypeHAlign = 2 : .TypeTextWordWrap = True
                    End With
                End If

            Next

        Catch ex As Exception
            ' Rows written before the error stay in the grid. Samples after the failing row are
            ' not written.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Prints the form's Ds, which SampleStatusReport replaced with the data set it displayed.
    ''' </summary>
    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        Dim xlsReportObj As New Excel_Reports
        With xlsReportObj
            Try
                ' strHeader(0) names the report. Any other value matches no case, and nothing is
                ' printed.
                Select Case strHeader(0)
                    Case "SampleStatusReport"
                        ' Eight header entries, indices 1 to 8, are passed in order after the data
                        ' set.
                        .SampleStatusReport_New(Ds, strHeader(1), strHeader(2), strHeader(3), strHeader(4), strHeader(5), strHeader(6), strHeader(7), strHeader(8))
                    Case "CostingStatusReport"
                        ' This call passes strHeader(10) ahead of strHeader(9), with strHeader(11)
                        ' last. The arguments are positional, so that order decides which value
                        ' each parameter receives.
                        .CostingStatusReport_New(Ds, strHeader(1), strHeader(2), strHeader(3), strHeader(4), strHeader(5), strHeader(6), strHeader(7), strHeader(8), strHeader(10), strHeader(9), strHeader(11))
                    Case "ProjectedProfitReport"
                        ' This report takes only header entries 1 to 6.
                        .ProjectedProfitReport_New(Ds, strHeader(1), strHeader(2), strHeader(3), strHeader(4), strHeader(5), strHeader(6))
                End Select
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End With
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Dim str As String = StrCond()

        Me.Close()
    End Sub
    ''' <summary>
    ''' Hides the button so it cannot start the animation twice, then grows the header panel
    ''' downward. The grid panel and grid grow and move with it.
    ''' </summary>
    Private Sub ButtonShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShow.Click
        Me.ButtonShow.Visible = False
        ' Ht starts at 23 whatever the header's current height is. GS and P start from the grid
        ' panel's current size and position.
        Dim Ht As Integer = 23
        Dim GS As Integer = PanelGrid.Size.Height
        Dim P As Point = PanelGrid.Location
        ' The loop runs while the header is 117 pixels or less. Starting from 23, it sets heights
        ' 24 to 118, which is 95 steps. If the header is already taller than 117, nothing moves.
        Do Until PanelHeader.Size.Height > 117 'Height of the Grid
            Dim I As Integer = 0
            ' This counting loop is the only delay between steps, so the animation's speed depends
            ' on how fast the processor counts to 600000.
            While I < 600000
                I = I + 1
            End While
            Ht = Ht + 1
            GS = GS + 1
            ' Each step makes the grid panel one pixel taller and moves it one pixel down. Its
            ' bottom edge therefore moves two pixels per step.
            P.Y = P.Y + 1
            PanelHeader.Size = New Size(995, Ht)
            PanelGrid.Size = New Size(995, GS)
            PanelGrid.Location = P
            ' The grid gets the same size and location values as its panel, with the width fixed
            ' at 995 like both panels.
            grdDetails.Size = New Size(995, GS)
            grdDetails.Location = P
        Loop
    End Sub
End Class
