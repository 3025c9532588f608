' Recalculates costing figures for the pre-costing form from its spread grids, handles the
' attachment grid's buttons, passes image editor events to the web service, checks whether a
' costing number is used in order headers and rebuilds an amendment summary table. The spread
' controls work through a cursor: each step sets Row and Col before reading or writing Text,
' CellType or CellTag, so the cell a step touches depends on the assignments just before it.
' FabricCalculation and both trims routines write their totals to text boxes and then call
' MISCalculations. Edits in GrdMisc outside row 12 also go to MISCalculations.
Imports Target.CommonClass
Imports Isst.ImageEditor.UI
Partial Public Class FrmPreCosting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses on SaveImage and RetriveImage bind to whichever
    ''' editor instance is assigned to this field; while it is Nothing, no events reach them.
    ''' </summary>
    Private WithEvents imgEditor As frmImageEditor
    ''' <summary>
    ''' An edit in row 12 recomputes the percentage in row 9, column 2; an edit in any other row
    ''' reruns MISCalculations. The checked radio button picks one of columns 4 to 7 (G1 to 4, G2 to
    ''' 5, G3 to 6, G4 to 7). PCF is read from row 7 of that column and FabricQty from row 12. The
    ''' other three columns are then switched to right-aligned static text.
    ''' </summary>
    Private Sub GrdMisc_EditChange(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_EditChangeEvent) Handles GrdMisc.EditChange

        Dim FabricQty As Double = 0
        Dim MiscQty As Double = 0
        Dim Net As Double
        Dim PCF As Double = 0
        Net = 0
        ' ActiveRow is the row being edited, so only a change in row 12 takes the percentage path.
        If GrdMisc.ActiveRow = 12 Then
            If RbtnG1.Checked = True Then
                ' G1 reads column 4, so columns 5, 6 and 7 are turned into static text below.
                GrdMisc.Row = 7
                GrdMisc.Col = 4
                PCF = Val(GrdMisc.Text)

                GrdMisc.Row = 12
                GrdMisc.Col = 4
                FabricQty = Val(GrdMisc.Text)

                GrdMisc.Col = 5
                GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                GrdMisc.Col = 6
                GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                GrdMisc.Col = 7
                GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

            ElseIf RbtnG2.Checked = True Then
                GrdMisc.Row = 7
                GrdMisc.Col = 5
                PCF = Val(GrdMisc.Text)

                GrdMisc.Row = 12
                GrdMisc.Col = 5
                FabricQty = Val(GrdMisc.Text)
                GrdMisc.Col = 4
                GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                GrdMisc.Col = 6
                GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                GrdMisc.Col = 7
                GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

            ElseIf RbtnG3.Checked = True Then
                GrdMisc.Row = 7
                GrdMisc.Col = 6
                PCF = Val(GrdMisc.Text)

                GrdMisc.Row = 12
                GrdMisc.Col = 6
                FabricQty = Val(GrdMisc.Text)
                GrdMisc.Col = 4
                GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                GrdMisc.Col = 5
                GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight


                GrdMisc.Col = 7
                GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

            ElseIf RbtnG4.Checked = True Then
                GrdMisc.Row = 7
                GrdMisc.Col = 7
                PCF = Val(GrdMisc.Text)

                GrdMisc.Row = 12
                GrdMisc.Col = 7
                FabricQty = Val(GrdMisc.Text)
                GrdMisc.Col = 4
                GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                GrdMisc.Col = 5
                GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                GrdMisc.Col = 6
                GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
            Else

                ' With no group button checked, all four columns become static text, and PCF and
                ' FabricQty keep their initial value of 0.
                GrdMisc.Col = 4
                GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                GrdMisc.Col = 5
                GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                GrdMisc.Col = 6
                GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

                GrdMisc.Col = 7
                GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

            End If
            ' Net is the ratio of row 7 to row 12 in the chosen column. For example, PCF 45 and
            ' FabricQty 50 give Net 0.9, and row 9 then shows (1 - 0.9) * 100 = 10.
            Net = (PCF / FabricQty)
            GrdMisc.Row = 9
            GrdMisc.Col = 2
            ' The rounded Double is converted implicitly to text when it is assigned to the cell.
            GrdMisc.Text = Math.Round((1 - Net) * 100, 2)
        Else
            ' Rows other than 12 feed the general misc totals instead.
            MISCalculations()
        End If
    End Sub

    ''' <summary>
    ''' Column 4 buttons open the attachment dialog, and column 5 buttons build a download address.
    ''' Both first read the document name from column 2 and the type index from the column 3 combo
    ''' box. They prompt and move focus back to the offending cell when the type is unselected or
    ''' the name is blank.
    ''' </summary>
    Private Sub GrdAttach_ButtonClicked(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_ButtonClickedEvent) Handles GrdAttach.ButtonClicked
        With GrdAttach
            If e.col = 4 Then
                Dim FTYPE As String = "C"
                Dim FNAme As String = ""
                Dim TYP As Integer = 0
                Dim extn As String = ""
                Dim OpType As String = Me.OpType
                .Row = e.row : .Col = 2 : FNAme = Trim(.Text)
                ' TypeComboBoxCurSel is the selected list index, and a negative value means
                ' nothing is chosen.
                .Row = e.row : .Col = 3 : TYP = Val(.TypeComboBoxCurSel)
                If TYP < 0 Then
                    MsgBox("Please Select Document Type")
                    .Row = e.row : .Col = 3 : .Focus() : Exit Sub
                End If
                ' Indexes 0 to 8 map to file extensions in list order. Any other index leaves extn
                ' empty.
                Select Case TYP
                    Case 0
                        extn = ".zip"
                    Case 1
                        extn = ".rtf"
                    Case 2
                        extn = ".txt"
                    Case 3
                        extn = ".doc"
                    Case 4
                        extn = ".pdf"
                    Case 5
                        extn = ".xls"
                    Case 6
                        extn = ".gif"
                    Case 7
                        extn = ".jpg"
                    Case 8
                        extn = ".png"
                End Select
                ' The dialog is shown modally, so the handler waits here until it closes.
                If FNAme <> "" Then
                    Dim frmfileattach As New frmFileAttachment()
                    Dim param As String
                    param = ""
                    frmfileattach.WebBrowser1.Navigate(param)
                    frmfileattach.ShowDialog()
                Else
                    MsgBox("Please Enter Document Name")
                    .Row = e.row : .Col = 2 : .Focus() : Exit Sub
                End If
            ElseIf e.col = 5 Then
                Dim FTYPE As String = "C"
                Dim FNAme As String = ""
                Dim TYP As Integer = 0
                Dim extn As String = ""
                Dim OpType As String = Me.OpType
                .Row = e.row : .Col = 2 : FNAme = Trim(.Text)
                .Row = e.row : .Col = 3 : TYP = Val(.TypeComboBoxCurSel)
                If TYP < 0 Then
                    MsgBox("Please Select Document Type")
                    .Row = e.row : .Col = 3 : .Focus() : Exit Sub
                End If
                Select Case TYP
                    Case 0
                        extn = ".zip"
                    Case 1
                        extn = ".rtf"
                    Case 2
                        extn = ".txt"
                    Case 3
                        extn = ".doc"
                    Case 4
                        extn = ".pdf"
                    Case 5
                        extn = ".xls"
                    Case 6
                        extn = ".gif"
                    Case 7
                        extn = ".jpg"
                    Case 8
                        extn = ".png"
                End Select
                If FNAme <> "" Then
                    Dim frm As New frmDownload()
                    ' The name, escaped, and the extension are appended to the configured download
                    ' address.
                    Dim javaScript As String = My.Settings.FILE_DOWNLOAD_URL & "?FCODE=" & FTYPE & "&FNAME=" & Uri.EscapeDataString(FNAme) & "&FTYPE=" & extn & "&OPTYPE=" & "''"
                    ' FCODE is sent as the fixed C held in FTYPE. For example, the name Spec Sheet
                    ' with type index 4 gives FNAME=Spec%20Sheet&FTYPE=.pdf in the query string.
                    frm.WebBrowser1.Navigate(javaScript)
                Else
                    MsgBox("Invalid Document Name")
                    .Row = e.row : .Col = 2 : .Focus() : Exit Sub
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Handles the editor's save event by passing the XML, image id and bytes to ImageSave on a new
    ''' service instance, and returns that call's string to the editor.
    ''' </summary>
    Private Function SaveImage(ByVal xmlDocument As System.Xml.XmlDocument, ByVal imageID As Integer, ByVal arrImage() As Byte) As String Handles imgEditor.SaveImageEvent
        Dim objService As New WovenServ.WovenService
        Return objService.ImageSave(xmlDocument, imageID, arrImage)
    End Function
    ''' <summary>
    ''' Handles the editor's load event by returning the DataSet that ImageRetrive produces for the
    ''' given id.
    ''' </summary>
    Private Function RetriveImage(ByVal ImageId As Integer) As DataSet Handles imgEditor.GetImageEvent
        Dim objService As New WovenServ.WovenService
        Return objService.ImageRetrive(ImageId)
    End Function
    ''' <summary>
    ''' For each row with 1 in column 1, writes width (column 5) times consumption (column 7) into
    ''' column 10. It then sums column 10 into four group totals by the label in column 12. Each net
    ''' text box gets its group total plus txtNetPer percent. For example, width 58 and consumption
    ''' 1.2 give 69.600; with 5 percent, a group total of 69.6 becomes 73.080.
    ''' </summary>
    Private Sub FabricCalculation()
        Dim Group1 As Double = 0
        Dim Group2 As Double = 0
        Dim Group3 As Double = 0
        Dim Group4 As Double = 0
        Dim NetGr1 As Double = 0
        Dim NetGr2 As Double = 0
        Dim NetGr3 As Double = 0
        Dim NetGr4 As Double = 0
        Dim Width As Double = 0
        Dim Consumption As Double = 0
        txtGroup1.Text = "0.000"
        txtGroup2.Text = "0.000"
        txtGroup3.Text = "0.000"
        txtGroup4.Text = "0.000"
        With GrdFabric
            For iRow As Integer = 1 To .MaxRows
                .Row = iRow : .Col = 1
                ' Rows not marked with 1 add nothing to any group, and their column 10 is left as
                ' it was.
                If Val(.Text) = 1 Then
                    .Col = 5 : Width = Val(.Text)
                    .Col = 7 : Consumption = Val(.Text)
                    .Col = 10
                    ' If either factor is zero or negative, the row's column 10 is set to 0.000
                    ' rather than a negative or meaningless product.
                    If Width > 0 And Consumption > 0 Then
                        .Text = Format(Width * Consumption, "#0.000")
                    Else : .Text = Format(0, "#0.000")
                    End If
                    .Row = iRow
                    .Col = 12
                    ' The label must match Group1 to Group4 exactly after trimming, and a row with
                    ' any other label is left out of every total.
                    If Trim(.Text) = "Group1" Then
                        .Col = 10
                        ' The sum reads back the formatted cell text, so each row contributes its
                        ' value rounded to three decimals.
                        Group1 = Group1 + Val(.Text)
                    ElseIf Trim(.Text) = "Group2" Then
                        .Col = 10
                        Group2 = Group2 + Val(.Text)
                    ElseIf Trim(.Text) = "Group3" Then
                        .Col = 10
                        Group3 = Group3 + Val(.Text)
                    ElseIf Trim(.Text) = "Group4" Then
                        .Col = 10
                        Group4 = Group4 + Val(.Text)
                    End If
                End If
            Next
        End With
        txtGroup1.Text = Format(Group1, "#0.000")
        txtGroup2.Text = Format(Group2, "#0.000")
        txtGroup3.Text = Format(Group3, "#0.000")
        txtGroup4.Text = Format(Group4, "#0.000")
        ' The percentage is applied only when it is positive; otherwise each net box simply
        ' repeats its group total.
        If Val(txtNetPer.Text) > 0 Then
            ' The check reads the formatted text, so a total below 0.0005 shows 0.000 and is
            ' treated as zero.
            If Val(txtGroup1.Text) > 0 Then
                NetGr1 = Group1 * Val(txtNetPer.Text) / 100
                txtNet1.Text = Format(Group1 + NetGr1, "#0.000")
            Else
                txtNet1.Text = Format(0, "#0.000")
            End If
            If Val(txtGroup2.Text) > 0 Then
                NetGr2 = Group2 * Val(txtNetPer.Text) / 100
                txtNet2.Text = Format(Group2 + NetGr2, "#0.000")
            Else
                txtNet2.Text = Format(0, "#0.000")
            End If
            If Val(txtGroup3.Text) > 0 Then
                NetGr3 = Group3 * Val(txtNetPer.Text) / 100
                txtNet3.Text = Format(Group3 + NetGr3, "#0.000")
            Else
                txtNet3.Text = Format(0, "#0.000")
            End If
            If Val(txtGroup4.Text) > 0 Then
                NetGr4 = Group4 * Val(txtNetPer.Text) / 100
                txtNet4.Text = Format(Group4 + NetGr4, "#0.000")
            Else
                txtNet4.Text = Format(0, "#0.000")
            End If
        Else
            txtNet1.Text = Format(Group1, "#0.000")
            txtNet2.Text = Format(Group2, "#0.000")
            txtNet3.Text = Format(Group3, "#0.000")
            txtNet4.Text = Format(Group4, "#0.000")
        End If
        ' Runs after every fabric total is written, so the misc figures use the new values.
        MISCalculations()
    End Sub

    ''' <summary>
    ''' Returns True when tblorderhdr has at least one row whose F_CostNo equals the numeric value
    ''' of txtCostNo.Tag. The query returns a single Exist column of 1 or 0. Val turns a non-numeric
    ''' tag into 0, and that value is placed directly in the SQL text.
    ''' </summary>
    Private Function CheckCostingUsed() As Boolean
        Dim pvtDs As New DataSet
        Dim pvtRows() As DataRow
        Dim stSql As String
        Dim stXml As String


        Dim objServ As New WovenServ.WovenService

        stSql = " select case when count(F_CostNo) >0 then 1 else  0 end as Exist" _
        & " from tblorderhdr " _
        & " where F_CostNo= " & Val(txtCostNo.Tag.ToString())
        ' The service result's XML is turned into a DataSet by GetDataSet before it is inspected.
        stXml = objServ.ExecuteQuery(stSql).OuterXml
        pvtDs = GetDataSet(stXml, "")

        ' A result with no table or no rows counts as not used.
        If pvtDs.Tables.Count = 0 Then
            CheckCostingUsed = False
        ElseIf pvtDs.Tables(0).Rows.Count = 0 Then
            CheckCostingUsed = False
        ElseIf pvtDs.Tables(0).Rows.Count > 0 Then
            Dim counter As Integer = 0
            ' Only the first column of the first row is read; it holds the 1 or 0 from the CASE
            ' expression.
            counter = CType(Val(pvtDs.Tables(0).Rows(0)(0)), Integer)
            If counter > 0 Then
                CheckCostingUsed = True
            Else : CheckCostingUsed = False
            End If
        Else
        End If
    End Function


    ''' <summary>
    ''' Loads every unit-of-measure conversion row once, then prices each row that has 1 in column 1
    ''' into column 8. It sums column 8 into txtGrandtrims and adds txtNetPerTrims percent for
    ''' txtNetTrims. For example, consumption 2 and unit value 0.5 with both units Piece give 2 *
    ''' 0.5 * 12 = 12.000, and 10 percent makes the net 13.200.
    ''' </summary>
    Private Sub TrimsCalculations()


        Dim ConversionValue As Double
        Dim ConversionOpr As String
        Dim Consumption As Double = 0
        Dim Unitvalue As Double = 0
        Dim TotalVal As Double = 0
        Dim ConvertedTotal As Double = 0
        Dim pvtRows() As DataRow
        Dim BaseUnit As String = ""
        Dim TargetUnit As String = ""
        Dim BaseUnitId As Integer = 0
        Dim TargetUnitId As Integer = 0
        Dim strSQL As String
        Dim strXML As String
        Dim ds As New DataSet
        Dim objServ As New WovenServ.WovenService
        strSQL = " select UOMConverterId,Base_UOMID,Target_UOMId,ToConvertOpr,ToConvertValue " _
                & " from tblUOMConvertMst "
        ' This query runs outside the Try, so a failure here propagates to the caller instead of
        ' showing the message box.
        strXML = objServ.ExecuteQuery(strSQL).OuterXml
        ds = GetDataSet(strXML, "")

        Try
            With GrdTrims
                For iRow As Integer = 1 To .MaxRows
                    .Row = iRow : .Col = 1
                    If Val(.Text) = 1 Then
                        .Col = 3 : Consumption = Val(.Text)
                        ' The CellTag of column 4 is stored in TargetUnitId and that of column 6
                        ' in BaseUnitId. The lookup below then matches column 6's id against
                        ' Base_UOMID and column 4's id against Target_UOMId.
                        .Col = 4 : BaseUnit = Trim(.Text) : TargetUnitId = Val(.CellTag)
                        .Col = 5 : Unitvalue = Val(.Text)
                        .Col = 6 : TargetUnit = Trim(.Text) : BaseUnitId = Val(.CellTag)
                        ' The conversion variables are declared outside the loop, so when no table
                        ' came back they keep the previous row's values.
                        If ds.Tables.Count > 0 Then
                            pvtRows = ds.Tables(0).Select("Base_UOMID ='" & BaseUnitId & "' And Target_UOMId='" & TargetUnitId & "'")

                            If pvtRows.Length > 0 Then
                                ' If several conversion rows match, only the first is used.
                                ConversionValue = pvtRows(0)("ToConvertValue")
                                ConversionOpr = CType(pvtRows(0)("ToConvertOpr"), String)
                            Else
                                ConversionValue = 0
                                ConversionOpr = ""
                            End If
                        End If

                        .Col = 8
                        ' A zero unit value or consumption gives 0.000 before any unit comparison.
                        If Unitvalue = 0 Or Consumption = 0 Then
                            .Text = Format(0, "0.000")
                        ElseIf LCase(BaseUnit) = LCase(TargetUnit) Then
                            If LCase(BaseUnit) = "dozen" Then
                                .Text = Format(Val(Consumption * Unitvalue), "0.000")
                            Else
                                .Text = Format(Val(Consumption * Unitvalue) * 12, "0.000")
                            End If
                        ElseIf LCase(ConversionOpr) = "x" And ConversionValue <> 0 Then
                            .Text = Format(Val(Unitvalue * ConversionValue) * Consumption * 12, "#0.000")
                        ElseIf LCase(ConversionOpr) = "/" And ConversionValue <> 0 Then
                            .Text = Format(Val(Unitvalue / ConversionValue) * Consumption * 12, "#0.000")
                        Else : .Text = Format(0, "0.000")
                        End If
                        .Col = 8
                        ' Adds the cell's formatted text, so each row contributes its
                        ' three-decimal rounded value.
                        ConvertedTotal = ConvertedTotal + Val(.Text)
                    End If
                Next iRow

                txtGrandtrims.Text = Format(ConvertedTotal, "#0.000")
                txtNetTrims.Text = Format(ConvertedTotal, "#0.000")
                Dim NetTrims As Double
                Dim NetPer As Double
                NetPer = Val(txtNetPerTrims.Text)
                NetTrims = Val(txtGrandtrims.Text)
                ' The net percentage applies only when both it and the grand total are positive;
                ' otherwise net equals grand.
                If NetPer > 0 And NetTrims > 0 Then
                    txtNetTrims.Text = Format(Val(NetTrims) + Val(NetTrims * NetPer / 100), "#0.000")
                Else : txtNetTrims.Text = Format(Val(NetTrims), "#0.000")
                End If
                MISCalculations()
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as TrimsCalculations, except that a checked row is priced only when
    ''' column 14 reads 0. An empty cell gives 0 through Val and is priced, while any other value
    ''' leaves that row's column 8 untouched and out of the totals.
    ''' </summary>
    Private Sub TrimsCalculationsFactory()


        Dim ConversionValue As Double
        Dim ConversionOpr As String
        Dim Consumption As Double = 0
        Dim Unitvalue As Double = 0
        Dim TotalVal As Double = 0
        Dim ConvertedTotal As Double = 0
        Dim pvtRows() As DataRow
        Dim BaseUnit As String = ""
        Dim TargetUnit As String = ""
        Dim BaseUnitId As Integer = 0
        Dim TargetUnitId As Integer = 0
        Dim strSQL As String
        Dim strXML As String
        Dim ds As New DataSet
        Dim objServ As New WovenServ.WovenService
        strSQL = " select UOMConverterId,Base_UOMID,Target_UOMId,ToConvertOpr,ToConvertValue " _
                & " from tblUOMConvertMst "
        strXML = objServ.ExecuteQuery(strSQL).OuterXml
        ds = GetDataSet(strXML, "")

        Try
            With GrdTrims
                For iRow As Integer = 1 To .MaxRows
                    .Row = iRow : .Col = 1
                    If Val(.Text) = 1 Then
                        .Col = 14
                        If Val(.Text) = 0 Then
                            .Col = 3 : Consumption = Val(.Text)
                            .Col = 4 : BaseUnit = Trim(.Text) : TargetUnitId = Val(.CellTag)
                            .Col = 5 : Unitvalue = Val(.Text)
                            .Col = 6 : TargetUnit = Trim(.Text) : BaseUnitId = Val(.CellTag)
                            If ds.Tables.Count > 0 Then
                                pvtRows = ds.Tables(0).Select("Base_UOMID ='" & BaseUnitId & "' And Target_UOMId='" & TargetUnitId & "'")

                                If pvtRows.Length > 0 Then
                                    ConversionValue = pvtRows(0)("ToConvertValue")
                                    ConversionOpr = CType(pvtRows(0)("ToConvertOpr"), String)
                                Else
                                    ConversionValue = 0
                                    ConversionOpr = ""
                                End If
                            End If

                            .Col = 8
                            If Unitvalue = 0 Or Consumption = 0 Then
                                .Text = Format(0, "0.000")
                            ElseIf LCase(BaseUnit) = LCase(TargetUnit) Then
                                If LCase(BaseUnit) = "dozen" Then
                                    .Text = Format(Val(Consumption * Unitvalue), "0.000")
                                Else
                                    .Text = Format(Val(Consumption * Unitvalue) * 12, "0.000")
                                End If
                            ElseIf LCase(ConversionOpr) = "x" And ConversionValue <> 0 Then
                                .Text = Format(Val(Unitvalue * ConversionValue) * Consumption * 12, "#0.000")
                            ElseIf LCase(ConversionOpr) = "/" And ConversionValue <> 0 Then
                                .Text = Format(Val(Unitvalue / ConversionValue) * Consumption * 12, "#0.000")
                            Else : .Text = Format(0, "0.000")
                            End If
                            .Col = 8
                            ConvertedTotal = ConvertedTotal + Val(.Text)
                        End If
                    End If
                Next iRow

                txtGrandtrims.Text = Format(ConvertedTotal, "#0.000")
                txtNetTrims.Text = Format(ConvertedTotal, "#0.000")
                Dim NetTrims As Double
                Dim NetPer As Double
                NetPer = Val(txtNetPerTrims.Text)
                NetTrims = Val(txtGrandtrims.Text)
                If NetPer > 0 And NetTrims > 0 Then
                    txtNetTrims.Text = Format(Val(NetTrims) + Val(NetTrims * NetPer / 100), "#0.000")
                Else : txtNetTrims.Text = Format(Val(NetTrims), "#0.000")
                End If
                MISCalculations()
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds TempAmendNo so that it holds the highest Amendno for each CostNo in
    ''' tblFactoryCostAmendHdr.
    ''' </summary>
    Private Sub TempAmend()
        Dim strSQL As String
        Dim strXML As String
        Dim objServ As New WovenServ.WovenService

        ' The drop must run first because SELECT INTO fails if the target table already exists.
        strSQL = " IF Exists(Select * From Sysobjects where Name='TempAmendNo') drop table TempAmendNo "
        strXML = objServ.ExecuteQuery(strSQL).OuterXml

        ' Grouping by CostNo gives one row per costing, carrying its maximum amendment number.
        strSQL = " select Max(Amendno) as Amendno,CostNo into TempAmendNo from tblFactoryCostAmendHdr Group by CostNo "
        strXML = objServ.ExecuteQuery(strSQL).OuterXml
    End Sub
End Class
