' Validates and saves a sample cut slip. Valid_ToSave checks the header fields and the slip date,
' and Detail_ToSave checks the fabric and assortment grids. SampleCutSlipSAve runs both checks,
' then packs the form into a three-table DataSet for the WovenService call. Each check stops at
' the first failing field, shows a message, moves focus there and returns False, so saving halts
' before the service is called. Delete skips both checks and sends the same tables with OpType set
' to Delete, while OpType, the grids and the text boxes' Tag ids are the state all three methods
' share.
Imports Target.WovenServ

Partial Public Class frmCutSlips
    Inherits System.Windows.Forms.Form

#Region "Function Declarations"
#End Region

#Region "Save Functions"
    ''' <summary>
    ''' Branches are tried in order, so only the first missing field is reported, and Flag stays
    ''' False unless every check passes. Company, buyer and garment are judged by the numeric id in
    ''' Tag, sample type and style by their text, so a typed company, buyer or garment name with no
    ''' picked id still fails.
    ''' </summary>
    Private Function Valid_ToSave() As Boolean
        Dim Msg As String
        Dim Flag As Boolean = False
        If Val(txtCompany.Tag) = 0 Then
            MsgBox("Please Select the Company ", MsgBoxStyle.Critical, Me.Text)
            ' Focus moves only when the box is editable; ShowError marks the box either way.
            If txtCompany.ReadOnly = False Then
                txtCompany.Focus()
            End If
            Msg = "Please Select  the Company"
            ShowError(txtCompany, Msg)
        ElseIf Val(txtBuyer.Tag) = 0 Then
            MsgBox("Please Select the Buyer ", MsgBoxStyle.Critical, Me.Text)
            If txtBuyer.ReadOnly = False Then
                txtBuyer.Focus()
            End If
            Msg = "Please Select the Buyer"
            ShowError(txtBuyer, Msg)
        ElseIf Len(txtSampleType.Text) = 0 Then
            MsgBox("Please Select The SampleType.", MsgBoxStyle.Critical, Me.Text)
            ' Sample type, style and date test Enabled rather than ReadOnly before taking focus.
            If txtSampleType.Enabled Then
                txtSampleType.Focus()
            End If
            Msg = "Please Enter The Style."
            ShowError(txtSampleType, Msg)
        ElseIf Len(txtStyle.Text) = 0 Then
            MsgBox("Please select The Style.", MsgBoxStyle.Critical, Me.Text)
            If txtStyle.Enabled Then
                txtStyle.Focus()
            End If
            Msg = "Please Enter The Style."
            ShowError(txtStyle, Msg)
        ElseIf Val(txtGarDesc.Tag) = 0 Then
            MsgBox("Please Select the Garment ", MsgBoxStyle.Critical, Me.Text)
            If txtGarDesc.ReadOnly = False Then
                txtGarDesc.Focus()
            End If
            Msg = "Please Select the Garment"
            ShowError(txtGarDesc, Msg)
        ElseIf OpType = "New" Then
            If txtCutSlipDt.Text > Today Then
                MsgBox("Future Date not Allowed", MsgBoxStyle.Critical, Me.Text)
                If txtCutSlipDt.Enabled Then
                    txtCutSlipDt.Focus()
                End If
                Msg = "Future Date not Allowed"
                ShowError(txtCutSlipDt, Msg)
                GoTo EndFn
            ElseIf DateDiff(DateInterval.Day, CDate(txtCutSlipDt.Text), Today) > 7 Then
                MsgBox("Past Date not Allowed more then 7 days", MsgBoxStyle.Critical, Me.Text)
                If txtCutSlipDt.Enabled Then
                    txtCutSlipDt.Focus()
                End If
                Msg = "Past Date not Allowed"
                ShowError(txtCutSlipDt, Msg)
                GoTo EndFn
            Else
                Flag = True
            End If
        Else
            Flag = True
        End If
EndFn:
        Return Flag
    End Function
    ''' <summary>
    ''' A fabric row counts only when column 1 holds 1, and each such row must carry a fabric id in
    ''' the column 2 CellTag. The assortment check needs a row with 1 in column 1 whose column 2
    ''' colour is not blank.
    ''' </summary>
    Private Function Detail_ToSave() As Boolean
        ' Ok starts False, so the early jump to EndFn on a missing fabric id returns False.
        Dim Ok As Boolean
        Dim Flag As Boolean = False
        Dim Col2 As Boolean = False
        Dim Colour As String
        With grdFabDetails
            For Cnt As Integer = 1 To .MaxRows
                .Row = Cnt
                .Col = 1
                If Val(.Text) = 1 Then
                    Col2 = True
                    .Row = Cnt
                    .Col = 2
                    If Val(.CellTag) = 0 Then
                        MsgBox("Please Select The Fabric", MsgBoxStyle.Critical, Me.Text)
                        ' Switches to the second tab page so the fabric cell being highlighted is
                        ' visible before focus moves to it.
                        tabmain.SelectedIndex = 1
                        .SetActiveCell(3, Cnt)
                        .Focus()
                        GoTo EndFn
                    End If
                End If
            Next
        End With
        ' Col2 records whether any fabric row was ticked; the assortment grid is checked only once
        ' at least one fabric row passed.
        If Col2 = False Then
            MsgBox("Please Enter Atleast One Fabric Details", MsgBoxStyle.Critical, Me.Text)
            tabmain.SelectedIndex = 1
            grdFabDetails.Focus()
            Ok = False
            With grdFabDetails
                .Row = 1
                .Col = 2
                .SetActiveCell(2, 1)
                .Focus()
            End With
        Else
            With GrdAssort
                For Cnt As Integer = 1 To .MaxRows
                    .Row = Cnt
                    .Col = 2
                    ' A colour counts only if its row holds 1 in column ColSel; for example colour
                    ' Red with 0 in ColSel is blanked and does not set Flag.
                    Colour = Trim(.Text)
                    .Col = ColSel
                    If Val(.Text) <> 1 Then Colour = ""
                    .Col = .MaxCols - 1
                    If Len(Colour) <> 0 Then Flag = True
                Next
            End With
            If Flag = False Then
                MsgBox("Please Enter Atleas One Assort Details", MsgBoxStyle.Critical, Me.Text)
                Ok = False
                With GrdAssort
                    .Row = 1
                    .Col = 2
                    .SetActiveCell(2, 1)
                    .Focus()
                End With
            Else
                Ok = True
            End If
        End If
EndFn:
        Return Ok
    End Function
    Private Sub SampleCutSlipSAve()
        Dim Msg As String
        Dim Row As Long
        Dim StyleId As Integer
        Dim i As Long
        Dim ColorId As Integer
        Dim Assort As Long
        Dim cutSlip As Long
        Dim CutslipNo As String
        Dim CutslipDate As String
        Dim Colour As String
        Dim FabVal As String
        Dim AssVal As String
        Dim KnitWoven As String
        Dim tblCutslip As DataTable
        Dim xmldoc As Xml.XmlDocument
        Dim exc As Exception
        Dim Result As String
        Dim tblFabric As DataTable
        Dim tblAssort As DataTable

        ' Validation runs for every operation except Delete, so a delete sends whatever the form
        ' currently holds.
        If OpType <> "Delete" Then
            If Valid_ToSave() = False Then Exit Sub
            If Detail_ToSave() = False Then Exit Sub
        End If
        ' The DataSet collects one header table followed by the fabric and assortment detail
        ' tables; the table and column names here are what the service receives.
        Dim ds As New DataSet("SampleCutSlipHdr")
        Dim nOrder As Long
        nOrder = 0
        Dim nFabric As Long
        nFabric = 0
        Dim nAssort As Long
        nAssort = 0
        Dim nOtherExp As Long
        nOtherExp = 0
        Dim nStyle As Long
        nStyle = 0
        Dim dr As DataRow
        Dim Errmsg As String

        xmldoc = New Xml.XmlDocument
        Dim objCutslip As WovenService
        Me.Cursor = Cursors.WaitCursor

        If OptKnitted.Checked = True Then
            KnitWoven = "K"
        ElseIf OptWoven.Checked = True Then
            KnitWoven = "W"
        End If

        tblCutslip = New DataTable("tblSample_CutSlipHdr")
        With tblCutslip
            .Columns.Add("SCutSlipNo", Type.GetType("System.Int32"))
            .Columns.Add("SCutSlipId", Type.GetType("System.Int32"))
            .Columns.Add("SCutslipDate", Type.GetType("System.String"))
            .Columns.Add("BuyerId", Type.GetType("System.Int32"))
            .Columns.Add("STypeId", Type.GetType("System.Int32"))
            .Columns.Add("StylishId", Type.GetType("System.Int32"))
            .Columns.Add("GarmentID", Type.GetType("System.Int32"))
            .Columns.Add("Company_id", Type.GetType("System.Int32"))
            .Columns.Add("Fiscal_Year", Type.GetType("System.String"))
            .Columns.Add("BoxNo", Type.GetType("System.String"))
            .Columns.Add("Optype", Type.GetType("System.String"))
        End With

        ' Exactly one header row is built, and its ids come from the Tag values of the lookup
        ' boxes, where Val turns an empty Tag into 0.
        dr = tblCutslip.NewRow
        dr("SCutSlipNo") = Val(txtCutSlipNo.Text)
        dr("SCutSlipId") = Val(txtCutSlipNo.Tag)
        ' Builds a yyyyMMdd string by padding month and day below 10 with a leading zero, so month
        ' 3 and day 5 become 03 and 05 after the four-digit year.
        CutslipDate = Year(txtCutSlipDt.Text) & IIf(Month(txtCutSlipDt.Text) < 10, "0" & Month(txtCutSlipDt.Text), Month(txtCutSlipDt.Text)) & IIf(Day(txtCutSlipDt.Text) < 10, "0" & Day(txtCutSlipDt.Text), Day(txtCutSlipDt.Text))
        dr("SCutslipDate") = CutslipDate
        dr("BuyerId") = Val(txtBuyer.Tag)
        dr("STypeId") = Val(txtSampleType.Tag)
        dr("StylishId") = Val(txtStyle.Tag)
        dr("GarmentID") = Val(txtGarDesc.Tag)
        dr("Company_id") = Val(txtCompany.Tag)
        dr("Fiscal_Year") = Val(finyear)
        dr("BoxNo") = Trim(txtBoxNo.Text)
        dr("OpType") = OpType

        tblCutslip.Rows.Add(dr)
        ds.Tables.Add(tblCutslip)

        tblFabric = New DataTable("tblSample_CutSlipFabricDtl")
        With tblFabric
            .Columns.Add("SCutSlipId", Type.GetType("System.Int32"))
            .Columns.Add("SFabId", Type.GetType("System.Int32"))
            .Columns.Add("Brcode", Type.GetType("System.Int32"))
            .Columns.Add("FabricType", Type.GetType("System.String"))
            .Columns.Add("FabricQuaility", Type.GetType("System.String"))
            .Columns.Add("FabricComposition", Type.GetType("System.String"))
            .Columns.Add("GSM", Type.GetType("System.String"))
            .Columns.Add("Width", Type.GetType("System.String"))
            .Columns.Add("Color", Type.GetType("System.String"))
            .Columns.Add("HOD", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With

        ' Only rows ticked in column 1 are sent, the same tick rule Detail_ToSave checks, and each
        ' row carries the header's slip id and the operation type.
        For Row = 1 To grdFabDetails.MaxRows
            With grdFabDetails
                .Row = Row
                .Col = 1
                If Val(.Text) = 1 Then
                    dr = tblFabric.NewRow
                    nFabric = nFabric + 1
                    .Row = Row
                    dr("SCutSlipId") = Val(txtCutSlipNo.Tag)
                    .Col = 2
                    ' Column 2 holds both the fabric id in its CellTag and the barcode in its
                    ' text.
                    dr("SFabId") = Val(.CellTag)
                    dr("Brcode") = Trim(.Text)
                    .Col = 3
                    dr("FabricType") = Trim(.Text)
                    .Col = 4
                    dr("FabricQuaility") = Trim(.Text)
                    .Col = 5
                    dr("FabricComposition") = Trim(.Text)
                    .Col = 6
                    dr("GSM") = Trim(.Text)
                    .Col = 7
                    dr("Width") = Trim(.Text)
                    .Col = 8
                    dr("color") = Trim(.Text)
                    .Col = 9
                    dr("HOD") = Trim(.Text)
                    dr("OpType") = Trim(OpType)
                    tblFabric.Rows.Add(dr)
                End If
            End With
        Next
        ds.Tables.Add(tblFabric)
        tblAssort = New DataTable("TblSample_CutSlipAssortDtl")
        With tblAssort
            .Columns.Add("SCutSlipId", Type.GetType("System.Int32"))
            .Columns.Add("SColorID", Type.GetType("System.Int32"))
            .Columns.Add("Colour", Type.GetType("System.String"))
            .Columns.Add("Qty", Type.GetType("System.Int32"))
            .Columns.Add("Size", Type.GetType("System.String"))
            .Columns.Add("Abarcode", Type.GetType("System.Int32"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With
        Assort = 0

        ' Here the assortment tick is read from column 1, while Detail_ToSave reads it from column
        ' ColSel.
        For Row = 1 To GrdAssort.MaxRows
            With GrdAssort
                .Row = Row
                .Col = 1

                If Val(.Text) = 1 Then

                    .Row = Row
                    .Col = 2
                    Colour = Trim(.Text)
                    ' The colour id comes from the column 2 CellTag and the colour name from its
                    ' text.
                    ColorId = Val(.CellTag)
                    dr = tblAssort.NewRow
                    dr("SCutSlipId") = Val(txtCutSlipNo.Tag)
                    dr("SColorID") = Val(ColorId)
                    dr("Colour") = Trim(Colour)

                    .Row = Row
                    .Col = 3
                    dr("Size") = Trim(.Text)
                    .Row = Row
                    .Col = 4
                    dr("Qty") = Val(.Text)
                    .Row = Row
                    .Col = 5
                    dr("Abarcode") = Val(.Text)
                    dr("OpType") = Trim(OpType)
                    tblAssort.Rows.Add(dr)
                End If
            End With
        Next
        ds.Tables.Add(tblAssort)
        ' The name returned by CreateFileName is passed to the service as its second argument.
        Errmsg = CreateFileName("SampleCutSlipSave")
        objCutslip = New WovenService
        Try
            ' If the call throws, the proxy is disposed, the cursor restored and the message
            ' shown, and the sub exits before Init so the user's entries stay on the form.
            Result = objCutslip.kSampleCutSlipSave(GetXMLDoc(ds), Errmsg)
        Catch exc
            objCutslip.Dispose()
            Me.Cursor = Cursors.Default
            MsgBox(exc.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

        objCutslip.Dispose()
        Me.Cursor = Cursors.Default
        ' A positive numeric Result means success and is shown as the slip number; text such as an
        ' error message gives Val 0 and falls to the else branch.
        If Val(Result) > 0 Then
            Me.Cursor = Cursors.Default
            txtCutSlipNo.Text = Val(Result)
            ' HistorySave runs after a successful save or delete, before the confirmation message.
            HistorySave()
            If OpType <> "Delete" Then
                txtCutSlipNo.Text = Val(Result)
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
            End If
        Else
            ' A non-blank failure message is shown and the sub exits without Init, keeping the
            ' form for correction; a blank Result skips the message and reaches Init.
            If Len(Trim(Result)) <> 0 Then
                MsgBox(Result, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
        End If
        ' Init runs after success and after a blank failure result, but not after a thrown call or
        ' a failure message.
        Init()

    End Sub
#End Region
End Class
