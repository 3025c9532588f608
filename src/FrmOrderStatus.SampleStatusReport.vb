' Fills the form's spreadsheet grid with a sample status report from a DataSet whose first table
' holds one or more rows per sample, keyed by SampNo. SampleStatusReport stores the DataSet in the
' form's DS field and writes the captions for all 28 columns. It then walks the first table once,
' collapsing consecutive rows that share a SampNo into one grid entry. Without fabric detail the
' grid is sized before filling and each sample gets one row. With fabric detail the grid starts at
' one row and grows, giving each sample one row per matching line in the second table. An error
' while filling stops the walk and is shown in a message box.
Imports FPSpread

Partial Public Class FrmOrderStatus
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region



#Region "Samples Status Report"
    ''' <summary>
    ''' withfabric picks the layout. False gives one row per distinct sample and hides the
    ''' Composition, GSM and Position columns. True lists each fabric line from the second table on
    ''' its own row under the sample. A sample's rows in the first table must be adjacent, because
    ''' duplicates are only detected against the previous row. Rows with the same SampNo that are
    ''' not adjacent become separate grid entries.
    ''' </summary>
    Sub SampleStatusReport(ByVal NewDS As DataSet, ByVal withfabric As Boolean)
        ' RowCntBuy is the zero-based index of the current sample group, so RowCntBuy + 1 is the
        ' serial shown in column 1. FabRowCnt remembers the first grid row of the current sample
        ' in the fabric layout.
        Dim RowCnt, RowCntBuy, FabRowCnt, ctr As Integer
        Dim drFab() As DataRow


        ' DS ends up referring to the caller's DataSet. The DataSet created on this line is
        ' replaced by the next assignment.
        DS = New DataSet
        DS = NewDS

        ' In the fabric layout the grid starts with one data row and is enlarged as fabric lines
        ' are written. Otherwise it gets one row per source row, which is the most the loop can
        ' fill because it writes at most one grid row per source row.
        If withfabric = True Then
            grdDetails.MaxRows = 1
        Else
            grdDetails.MaxRows = DS.Tables(0).Rows.Count
        End If
        grdDetails.MaxCols = 28
        grdDetails.Row = 0

        grdDetails.Col = 1
        With grdDetails
            ' Row 0 takes the captions. Each caption is written by moving Col and then setting
            ' Text, so ColWidth(.Col) sizes whichever column was selected just before.
            .Row = 0
            .Col = 1
            .Text = "Slno"
            .ColWidth(.Col) = 4
            .TypeHAlign = TypeHAlignConstants.TypeHAlignCenter
            .Col = 2
            .Text = "Sample No"
            .Col = 3
            .Text = "Buyer"
            .ColWidth(.Col) = 20
            .Col = 4
            .Text = "Program Ref."
            .Col = 5
            .Text = "Style No"
            .Col = 6
            .Text = "Style"
            .Col = 7
            .Text = "CADRecdDate"
            .Col = 8
            .Text = "Original Sample Receipt"
            .Col = 9
            .Text = "Origal Sample Req."
            .ColWidth(10) = 10

            .Col = 10
            .Text = "Fabric Desc"
            .ColWidth(.Col) = 15

            .Col = 11
            .Text = "Composition"
            .ColWidth(.Col) = 15

            .Col = 12
            .Text = "GSM"
            .Col = 22
            .Text = "Position"
            ' Composition, GSM and Position are only filled from the second table, so the
            ' single-row layout hides them with zero width while keeping their captions.
            If withfabric = False Then
                .ColWidth(11) = 0
                .ColWidth(12) = 0
                .ColWidth(22) = 0

            End If
            .Col = 13
            .Text = "Fabric Origin"
            .Col = 14
            .Text = "Fabric Factory"
            .ColWidth(.Col) = 25
            .Col = 15
            .Text = "Fabric Recd TargetDt"
            .Col = 16
            .Text = "Fabric Rec Dt"
            .Col = 17
            .Text = "Sample Sending Dt"
            .Col = 18
            .Text = "Wash"
            .ColWidth(.Col) = 15
            .Col = 19
            .Text = "Style Description"
            .ColWidth(.Col) = 15
            .Col = 20
            .Text = "Embroidery"
            .ColWidth(.Col) = 50
            .SelLength = 100
            .Col = 21
            .Text = "Print Description"
            .ColWidth(.Col) = 15
            .Col = 23
            .Text = "Color"
            .ColWidth(.Col) = 10
            .Col = 24
            .Text = "Size"
            .Col = 25
            .Text = "TotalPcs"
            .Col = 26
            .Text = "Pattern"
            .ColWidth(.Col) = 15
            .Col = 27
            .Text = "Approved"
            .ColWidth(.Col) = 8
            .Col = 28
            .Text = "Remarks"
            .ColWidth(.Col) = 15

            ' These three locals are reused for every sample's picture.
            Dim img As Byte()
            Dim ms As System.IO.MemoryStream
            Dim RawImage As Image
            Try
                RowCntBuy = 0
                For RowCnt = 0 To DS.Tables(0).Rows.Count - 1
                    ' Single-row layout: each sample group gets exactly one grid row, with all
                    ' fields taken from the group's first source row.
                    If withfabric = False Then
                        If RowCnt > 0 Then
                            ' A row whose SampNo equals the previous row's skips every cell write,
                            ' and a new SampNo advances RowCntBuy. The first source row is never
                            ' compared. Example: SampNo A, A, B fills grid rows 1 and 2 and skips
                            ' the second A.
                            If DS.Tables(0).Rows(RowCnt - 1)("SampNo") = DS.Tables(0).Rows(RowCnt)("SampNo") Then
                                GoTo LoopCnt
                            Else
                                RowCntBuy = RowCntBuy + 1
                            End If
                        End If
                        ' Row 0 holds the captions, so sample group n (zero-based) lands on grid
                        ' row n + 1.
                        .Row = 1 + RowCntBuy
                        .Col = 1
                        .Text = RowCntBuy + 1
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignCenter
                        .Col = 2
                        ' This layout shows the SampleSNo field in column 2, while the fabric
                        ' layout shows SampNo.
                        .Text = DS.Tables(0).Rows(RowCnt)("SampleSNo")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignCenter
                        .Col = 3
                        .Text = DS.Tables(0).Rows(RowCnt)("Buyer")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeTextWordWrap = True

                        .Col = 4
                        .Text = DS.Tables(0).Rows(RowCnt)("ProgramRef")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeTextWordWrap = True

                        .Col = 5
                        .Text = DS.Tables(0).Rows(RowCnt)("Style")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeTextWordWrap = True

                        .Col = 6
                        ' Column 6 becomes a picture cell scaled to fit, and the row starts at
                        ' height 20 whether or not a picture follows.
                        .CellType = CellTypeConstants.CellTypePicture
                        .TypePictStretch = True
                        .TypePictCenter = True
                        .TypePictMaintainScale = True
                        .RowHeight(1 + RowCntBuy) = 20

                        ' A picture is only tried when the Image flag equals 1 and SamplePict
                        ' holds more than one byte. Only then does the row grow to 40. If the
                        ' bytes do not decode as an image, the exception is swallowed and the
                        ' taller row keeps an empty picture cell.
                        If DS.Tables(0).Rows(RowCnt)("Image") = 1 Then
                            img = CType(DS.Tables(0).Rows(RowCnt)("SamplePict"), Byte())
                            If img.Length > 1 Then
                                .RowHeight(1 + RowCntBuy) = 40
                                ms = New System.IO.MemoryStream(img)
                                Try
                                    RawImage = Image.FromStream(ms)
                                    .TypePictPicture = RawImage
                                Catch ex As Exception
                                End Try
                            Else
                                .RowHeight(1 + RowCntBuy) = 20
                            End If
                        End If

                        .Col = 7
                        ' A CadRcdDate equal to the text 01/01/1900 shows as an empty cell, and
                        ' any other value is shown as is. IIf evaluates both branches, so the
                        ' field is read either way.
                        .Text = IIf(DS.Tables(0).Rows(RowCnt)("CadRcdDate") = "01/01/1900", "", DS.Tables(0).Rows(RowCnt)("CadRcdDate"))
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .Col = 8
                        .Text = DS.Tables(0).Rows(RowCnt)("OriginalSampleReceiptDate")
                        .CellType = CellTypeConstants.CellTypeStaticText

                        .Col = 9
                        ' LCase makes the flag case-insensitive. y or Y shows Available, and any
                        ' other value shows Not Available.
                        If LCase(DS.Tables(0).Rows(RowCnt)("OrigSampleReq")) = "y" Then
                            .Text = "Available"
                        Else
                            .Text = "Not Available"
                        End If
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .ColWidth(9) = 10


                        .Col = 21
                        .Text = DS.Tables(0).Rows(RowCnt)("PrintDesc")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeTextWordWrap = True

                        .Col = 10
                        ' Here column 10 takes the single FabricDescription field from the first
                        ' table. The fabric layout fills it once per fabric line from the second
                        ' table instead.
                        .Text = DS.Tables(0).Rows(RowCnt)("FabricDescription")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeTextWordWrap = True

                        .Col = 13
                        .Text = DS.Tables(0).Rows(RowCnt)("FabricOrigin")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeTextWordWrap = True

                        .Col = 14
                        .Text = DS.Tables(0).Rows(RowCnt)("Factory")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeTextWordWrap = True

                        .Col = 15
                        .Text = DS.Tables(0).Rows(RowCnt)("FabricRcdTargetDate")
                        .CellType = CellTypeConstants.CellTypeStaticText

                        .Col = 16
                        .Text = DS.Tables(0).Rows(RowCnt)("FabricRcdDate")
                        .CellType = CellTypeConstants.CellTypeStaticText

                        .Col = 17
                        .Text = DS.Tables(0).Rows(RowCnt)("SampleSendingDate")
                        .CellType = CellTypeConstants.CellTypeStaticText

                        .Col = 18
                        .Text = DS.Tables(0).Rows(RowCnt)("WashDesc")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeTextWordWrap = True

                        .Col = 19
                        .Text = DS.Tables(0).Rows(RowCnt)("StyleDesc")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeTextWordWrap = True

                        .Col = 20
                        .Text = DS.Tables(0).Rows(RowCnt)("EmbroideryDesc")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeTextWordWrap = True

                        Dim color As String = ""
                        ' Colors are gathered from every first-table row with this SampNo, not
                        ' only the adjacent ones, and each is followed by a space. Example: two
                        ' rows with Red and Blue give "Red Blue ".
                        Dim drs() As DataRow = DS.Tables(0).Select("SampNo='" & DS.Tables(0).Rows(RowCnt)("SampNo") & "'")
                        For ctr = 0 To drs.Length - 1
                            color = color & drs(ctr)("Color") & " "
                        Next
                        .Col = 23
                        .Text = color
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeTextWordWrap = True

                        .Col = 24
                        .Text = DS.Tables(0).Rows(RowCnt)("SampleSize")
                        .CellType = CellTypeConstants.CellTypeStaticText

                        .Col = 25
                        .Text = DS.Tables(0).Rows(RowCnt)("TotPcs")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignCenter

                        .Col = 26
                        .Text = DS.Tables(0).Rows(RowCnt)("Pattern")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeTextWordWrap = True

                        .Col = 27
                        .Text = DS.Tables(0).Rows(RowCnt)("Approved")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignCenter
                        .TypeTextWordWrap = True

                        .Col = 28
                        .Text = DS.Tables(0).Rows(RowCnt)("Remarks")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeTextWordWrap = True
LoopCnt:
                    Else
                        ' Fabric layout: the sample always starts on the grid's current last row,
                        ' MaxRows, because the grid grows one row per fabric line. The first
                        ' source row also starts there, which is row 1 because MaxRows was set to
                        ' 1.
                        If RowCnt > 0 Then
                            If DS.Tables(0).Rows(RowCnt - 1)("SampNo") = DS.Tables(0).Rows(RowCnt)("SampNo") Then
                                GoTo LoopCnt1
                            Else
                                RowCntBuy = RowCntBuy + 1
                                .Row = (.MaxRows)
                            End If
                        Else
                            .Row = (.MaxRows)
                        End If
                        If DS.Tables.Count > 1 Then
                            ' Fabric lines are only looked up when a second table exists.
                            ' Otherwise drFab is empty.
                            drFab = DS.Tables(1).Select("SampNo='" & DS.Tables(0).Rows(RowCnt)("SampNo") & "'")
                        Else
                            ' With only one table the fabric loop below runs zero times, and the
                            ' sample takes a single row.
                            drFab = New DataRow() {}
                        End If
                        .Col = 1
                        .Text = RowCntBuy + 1
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignCenter
                        .Col = 2
                        ' Column 2 shows SampNo here, the same value used for grouping and for the
                        ' fabric lookup.
                        .Text = DS.Tables(0).Rows(RowCnt)("SampNo")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignCenter
                        .Col = 3
                        .Text = DS.Tables(0).Rows(RowCnt)("Buyer")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeTextWordWrap = True
                        .Col = 4
                        .Text = DS.Tables(0).Rows(RowCnt)("ProgramRef")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeTextWordWrap = True

                        .Col = 5
                        .Text = DS.Tables(0).Rows(RowCnt)("Style")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeTextWordWrap = True

                        .Col = 6
                        ' Row already equals MaxRows here, so the picture and row height apply to
                        ' the sample's first grid row.
                        .Row = .MaxRows
                        .CellType = CellTypeConstants.CellTypePicture
                        .TypePictStretch = True
                        .TypePictCenter = True
                        .TypePictMaintainScale = True
                        .RowHeight(.MaxRows) = 20

                        If DS.Tables(0).Rows(RowCnt)("Image") = 1 Then
                            img = CType(DS.Tables(0).Rows(RowCnt)("SamplePict"), Byte())
                            If img.Length > 1 Then
                                .RowHeight(.MaxRows) = 40
                                ms = New System.IO.MemoryStream(img)
                                Try
                                    RawImage = Image.FromStream(ms)
                                    .TypePictPicture = RawImage

                                Catch ex As Exception
                                End Try
                            Else
                                .RowHeight(.MaxRows) = 20
                            End If
                        End If

                        .Col = 7
                        .Text = IIf(DS.Tables(0).Rows(RowCnt)("CadRcdDate") = "01/01/1900", "", DS.Tables(0).Rows(RowCnt)("CadRcdDate"))
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .Col = 8
                        .Text = DS.Tables(0).Rows(RowCnt)("OriginalSampleReceiptDate")
                        .CellType = CellTypeConstants.CellTypeStaticText

                        .Col = 9
                        If LCase(DS.Tables(0).Rows(RowCnt)("OrigSampleReq")) = "y" Then
                            .Text = "Available"
                        Else
                            .Text = "Not Available"
                        End If
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .ColWidth(9) = 10


                        .Col = 21
                        .Text = DS.Tables(0).Rows(RowCnt)("PrintDesc")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeTextWordWrap = True


                        ' FabRowCnt keeps the sample's start row because the loop below moves Row
                        ' down with each fabric line.
                        FabRowCnt = .Row
                        For ctr = 0 To drFab.Length - 1
                            ' Each fabric line goes on the current last row. The first line
                            ' therefore shares the sample's start row, and each later line goes on
                            ' the row the previous pass added. Example: a sample starting at row 3
                            ' with two fabric lines fills rows 3 and 4 and leaves MaxRows at 5.
                            .Row = .MaxRows
                            .Col = 10
                            .Text = drFab(ctr)("Fabric")
                            .CellType = CellTypeConstants.CellTypeStaticText
                            .TypeTextWordWrap = True

                            .Col = 11
                            .Text = drFab(ctr)("Composition")
                            .CellType = CellTypeConstants.CellTypeStaticText
                            .TypeTextWordWrap = True

                            .Col = 12
                            .Text = drFab(ctr)("GSM")
                            .CellType = CellTypeConstants.CellTypeStaticText

                            .Col = 22
                            .Text = drFab(ctr)("Position")
                            .CellType = CellTypeConstants.CellTypeStaticText

                            ' Adds one grid row per fabric line, so after the loop MaxRows is one
                            ' past the last fabric line. The next sample's picture and fabric
                            ' lines start on that row. A sample with no fabric lines adds one row
                            ' after the loop.
                            .MaxRows = .MaxRows + 1
                        Next ctr
                        ' A sample with no fabric lines still needs its own row, so the grid grows
                        ' once and the next sample starts below it.
                        If drFab.Length = 0 Then
                            .MaxRows = .MaxRows + 1
                        End If
                        ' The trailing columns go on the fabric start row.
                        If Not FabRowCnt = 1 Then
                            .Row = FabRowCnt
                        Else
                            .Row = FabRowCnt
                        End If

                        ' The remaining sample-level fields are written once, on the start row,
                        ' and not repeated on the extra fabric rows.
                        .Col = 13
                        .Text = DS.Tables(0).Rows(RowCnt)("FabricOrigin")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeTextWordWrap = True

                        .Col = 14
                        .Text = DS.Tables(0).Rows(RowCnt)("Factory")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeTextWordWrap = True

                        .Col = 15
                        .Text = DS.Tables(0).Rows(RowCnt)("FabricRcdTargetDate")
                        .CellType = CellTypeConstants.CellTypeStaticText

                        .Col = 16
                        .Text = DS.Tables(0).Rows(RowCnt)("FabricRcdDate")
                        .CellType = CellTypeConstants.CellTypeStaticText

                        .Col = 17
                        .Text = DS.Tables(0).Rows(RowCnt)("SampleSendingDate")
                        .CellType = CellTypeConstants.CellTypeStaticText

                        .Col = 18
                        .Text = DS.Tables(0).Rows(RowCnt)("WashDesc")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeTextWordWrap = True

                        .Col = 19
                        .Text = DS.Tables(0).Rows(RowCnt)("StyleDesc")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeTextWordWrap = True

                        .Col = 20
                        .Text = DS.Tables(0).Rows(RowCnt)("EmbroideryDesc")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeTextWordWrap = True


                        Dim color As String = ""
                        ' The color list is built the same way as in the single-row layout, from
                        ' every first-table row with this SampNo.
                        Dim drs() As DataRow = DS.Tables(0).Select("SampNo='" & DS.Tables(0).Rows(RowCnt)("SampNo") & "'")
                        For ctr = 0 To drs.Length - 1
                            color = color & drs(ctr)("Color") & " "
                        Next
                        .Col = 23
                        .Text = color
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeTextWordWrap = True

                        .Col = 24
                        .Text = DS.Tables(0).Rows(RowCnt)("SampleSize")
                        .CellType = CellTypeConstants.CellTypeStaticText

                        .Col = 25
                        .Text = DS.Tables(0).Rows(RowCnt)("TotPcs")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignCenter

                        .Col = 26
                        .Text = DS.Tables(0).Rows(RowCnt)("Pattern")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeTextWordWrap = True

                        .Col = 27
                        .Text = DS.Tables(0).Rows(RowCnt)("Approved")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeTextWordWrap = True

                        .Col = 28
                        .Text = DS.Tables(0).Rows(RowCnt)("Remarks")
                        .CellType = CellTypeConstants.CellTypeStaticText
                        ' Unlike in the single-row layout, Remarks is centred here.
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignCenter
                        .TypeTextWordWrap = True

LoopCnt1:
                    End If
                Next
            Catch ex As Exception
                ' Any exception, such as a column missing from either table, stops filling at that
                ' source row. Rows already written stay in the grid, and the message box uses the
                ' form's caption as its title.
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try

        End With
    End Sub

#End Region

End Class
