' Validates the sample form before saving, in two stages: header fields first, then the detail
' grids. Valid_ToSave checks header controls in a fixed order and stops at the first failure,
' showing a message box, focusing the control and marking it with ShowError. Detail_ToSave scans
' the assortment, fabric and trim grids. Each grid must have at least one usable row, and every
' ticked fabric or trim row must have its required cells filled; on a failure it switches tabmain
' to that grid's tab and activates the cell at fault. The trim grid's key-up handler clears a
' cell's CellTag when its text is emptied, so a blanked cell reads as unselected in the checks
' that test CellTag.
Imports VA.Common
Imports VA.Enumeration
Imports VA.DBConnection.dbTransaction
Imports System.Data.SqlClient
Imports VA.Merchandising.BusinessLogic
Imports VA.Merchandising.Transaction
Imports VA.Costing.BusinessLogic
Imports VA.Costing.Transaction
Imports System.Text.StringBuilder
Imports VA.Admin.BusinessLogic
Imports VA.Common.Enumeration
Imports VA.Garments.Transaction
Imports System.Math


Partial Public Class frmSample
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Resets CellTag to 0 when the user empties the text of trim column 2, 3, 7, 10 or 13, so the
    ''' cell stops carrying an earlier tag value. Detail_ToSave then treats a zero tag in column 2
    ''' or 7 as nothing selected.
    ''' </summary>
    Private Sub grdTrimDetails_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyUpEvent) Handles grdTrimDetails.KeyUpEvent
        With grdTrimDetails
            ' The spread control reads Text and CellTag through its current Row and Col, so both
            ' must point at the active cell before the test.
            .Row = .ActiveRow
            Select Case .ActiveCol
                Case 2
                    .Row = .ActiveRow : .Col = 2 : If Trim(.Text) = "" Then .CellTag = 0
                Case 3
                    .Row = .ActiveRow : .Col = 3 : If Trim(.Text) = "" Then .CellTag = 0
                Case 7
                    .Row = .ActiveRow : .Col = .ActiveCol : If Trim(.Text) = "" Then .CellTag = 0
                Case 10
                    .Row = .ActiveRow : .Col = .ActiveCol : If Trim(.Text) = "" Then .CellTag = 0
                Case 13
                    .Row = .ActiveRow : .Col = .ActiveCol : If Trim(.Text) = "" Then .CellTag = 0
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Returns True only when every header check passes. The checks form an ElseIf chain, so only
    ''' the first missing field is reported. Lookup fields are judged by their Tag, and Val of an
    ''' empty or non-numeric Tag gives 0, which counts as not selected.
    ''' </summary>
    Private Function Valid_ToSave() As Boolean
        Dim strMessage As String
        Valid_ToSave = False
        If Val(txtCompany.Tag) = 0 Then
            MsgBox("Please Select the Company ", MsgBoxStyle.Critical, Me.Text)
            ' Focus is moved only when the box is editable.
            If txtCompany.ReadOnly = False Then txtCompany.Focus()
            strMessage = "Please Select  the Company"
            ShowError(Me.txtCompany, strMessage)
        ElseIf Val(txtBuyer.Tag) = 0 Then
            MsgBox("Please Select the Buyer ", MsgBoxStyle.Critical, Me.Text)
            If txtBuyer.ReadOnly = False Then txtBuyer.Focus()
            strMessage = "Please Select the Buyer"
            ShowError(txtBuyer, strMessage)
        ElseIf Val(txtSeason.Tag) = 0 Then
            MsgBox("Please Select the Season", MsgBoxStyle.Critical, Me.Text)
            If txtSeason.ReadOnly = False Then txtSeason.Focus()
            strMessage = "Please Select the Season"
            ShowError(txtSeason, strMessage)
        ElseIf Val(txtSupplier.Tag) = 0 Then
            MsgBox("Please Select the Supplier", MsgBoxStyle.Information, Me.Text)
            If txtSupplier.ReadOnly = False Then txtSupplier.Focus()
            strMessage = "Please Select the Supplier"
            ShowError(txtSupplier, strMessage)
        ElseIf Val(txtGarDesc.Tag) = 0 Then
            MsgBox("Please Select the Garment ", MsgBoxStyle.Critical, Me.Text)
            If txtGarDesc.ReadOnly = False Then txtGarDesc.Focus()
            strMessage = "Please Select the Garment"
            ShowError(txtGarDesc, strMessage)
        ElseIf Len(Me.cboSampleType.Text) = 0 Then
            MsgBox("Please Select the Sample Type", MsgBoxStyle.Critical, Me.Text)
            Me.cboSampleType.Focus()
        Else
            ' The date window applies only when OpType is "New", so saving an existing record
            ' skips it. CDate throws if the box does not hold a parsable date.
            If OpType = "New" Then
                If CDate(txtSampDt.Text) > Today Then
                    MsgBox("Future Date not Allowed", MsgBoxStyle.Critical, Me.Text)
                    If txtSampDt.Enabled = True Then txtSampDt.Focus()
                    strMessage = "Future Date not Allowed"
                    ShowError(txtSampDt, strMessage)
                    Exit Function
                ElseIf DateDiff(DateInterval.Day, CDate(txtSampDt.Text), Today) > 7 Then
                    MsgBox("Past Date not Allowed more then 7 days", MsgBoxStyle.Critical, Me.Text)
                    If txtSampDt.Enabled = True Then txtSampDt.Focus()
                    strMessage = "Past Date not Allowed"
                    ShowError(txtSampDt, strMessage)
                    ' Leaves with the False set at the top of the function, so the remaining
                    ' checks are skipped.
                    Exit Function
                End If
            End If
            ' Val of a blank box is 0, so an empty quantity and a zero quantity both fail here.
            If Val(txtQty.Text) = 0 Then
                MsgBox("Please Enter The Qty.", MsgBoxStyle.Critical, Me.Text)
                If txtQty.Enabled = True Then txtQty.Focus()
                strMessage = "Please Enter The Qty."
                ShowError(txtQty, strMessage)
            ElseIf Val(txtQty.Text) <> Val(txtTotAssort.Text) Then
                MsgBox("Miss Match AssortmentQty with OrderQty", MsgBoxStyle.Critical, Me.Text)
                If txtQty.Enabled = True Then txtQty.Focus()
                strMessage = "Miss Match With Assort"
                ShowError(txtQty, strMessage)
            ElseIf Len(txtStyle.Text) = 0 Then
                MsgBox("Please Enter The Style.", MsgBoxStyle.Critical, Me.Text)
                If txtStyle.Enabled = True Then txtStyle.Focus()
                strMessage = "Please Enter The Style."
                ShowError(txtStyle, strMessage)
            ElseIf Val(txtMerchand.Tag) = 0 Then
                MsgBox("Please Select the Merchandiser ", MsgBoxStyle.Critical, Me.Text)
                If txtMerchand.ReadOnly = False Then txtMerchand.Focus()
                strMessage = "Please Select the Merchandiser"
                ShowError(txtMerchand, strMessage)
            ElseIf Val(txtUOM.Tag) = 0 Then
                MsgBox("Please Select the UOM ", MsgBoxStyle.Critical, Me.Text)
                If txtUOM.ReadOnly = False Then txtUOM.Focus()
                strMessage = "Please Select the UOM"
                ShowError(txtUOM, strMessage)
            ElseIf Len(txtFabric.Text) = 0 Then
                MsgBox("Please Enter the Fabric ", MsgBoxStyle.Critical, Me.Text)
                If txtFabric.ReadOnly = False Then txtFabric.Focus()
                strMessage = "Please Enter the Fabric"
                ShowError(txtFabric, strMessage)
            ElseIf Val(TextBoxDivision.Tag) = 0 Then
                MsgBox("Please Select the Division ", MsgBoxStyle.Critical, Me.Text)
                If TextBoxDivision.ReadOnly = False Then TextBoxDivision.Focus()
                strMessage = "Please Select the Division"
                ShowError(TextBoxDivision, strMessage)
            Else
                Valid_ToSave = True
            End If
        End If
    End Function

    ''' <summary>
    ''' Checks the grids in a fixed order (assortment, fabric, trims) and returns False at the first
    ''' problem. It returns True only after all three pass.
    ''' </summary>
    Private Function Detail_ToSave() As Boolean

        Dim AssortRow As Integer
        Dim AssortQty As Long
        Dim AssortDesc As String
        Dim FabRow As Integer
        Dim AssortValid As Boolean = False
        Dim FabValid As Boolean = False
        Dim TrimValid As Boolean = False
        With grdAssort
            ' Scanning starts at row 2, so row 1 is never counted. The loop does not stop early;
            ' any one qualifying row sets the flag.
            For AssortRow = 2 To .MaxRows
                .Row = AssortRow
                .Col = 1
                AssortDesc = Trim(.Text)
                .Col = .MaxCols
                ' A row qualifies when column 1 has non-blank text and the last column holds a
                ' non-zero value. A description with zero quantity does not count.
                If Len(AssortDesc) <> 0 And Val(.Text) <> 0 Then
                    AssortValid = True
                End If
            Next
        End With
        If AssortValid = False Then
            MsgBox("Please Enter Atleas One Assort Details", MsgBoxStyle.Critical, Me.Text)
            Return False
        End If
        Dim FabRowMax As Integer = grdFabDetails.MaxRows
        ' Only rows whose column 1 evaluates to 1 are validated. Other rows are skipped entirely,
        ' even if partly filled.
        For row As Integer = 1 To FabRowMax
            With grdFabDetails
                .Row = row
                .Col = 1
                If Val(.Text) = 1 Then
                    FabValid = True
                    .Row = row
                    .Col = 2
                    ' Nothing compared with a number acts as 0, so this is a zero test: a blank or
                    ' zero CellTag means no fabric was chosen.
                    If Val(.CellTag) = Nothing Then
                        MsgBox("Please Select The Fabric", MsgBoxStyle.Critical, Me.Text)
                        ' Tab index 1 holds the fabric grid. SetActiveCell takes the column first,
                        ' then the row.
                        tabmain.SelectedIndex = 1
                        .SetActiveCell(2, row)
                        .Focus()
                        Return False
                    End If

                    .Col = 6
                    If Val(.CellTag) = Nothing Then
                        MsgBox("Please Select The Fabric Color ", MsgBoxStyle.Critical, Me.Text)
                        tabmain.SelectedIndex = 1
                        .SetActiveCell(6, row)
                        .Focus()
                        Return False
                    End If
                    .Col = 7
                    If Val(.CellTag) = Nothing Then
                        MsgBox("Please Select The Garment color", MsgBoxStyle.Critical, Me.Text)
                        tabmain.SelectedIndex = 1
                        .SetActiveCell(7, row)
                        .Focus()
                        Return False
                    End If
                    .Col = 8
                    ' The quantity is read from the cell text, not its tag, so a typed 0 fails the
                    ' same as a blank.
                    If Val(.Text) = Nothing Then
                        MsgBox("Please Enter The Qty.", MsgBoxStyle.Critical, Me.Text)
                        tabmain.SelectedIndex = 1
                        .SetActiveCell(8, row)
                        .Focus()
                        Return False
                    End If
                    .Col = 10
                    If Val(.CellTag) = Nothing Then
                        MsgBox("Please Select The UOMCode.", MsgBoxStyle.Critical, Me.Text)
                        tabmain.SelectedIndex = 1
                        .SetActiveCell(10, row)
                        .Focus()
                        Return False
                    End If

                    .Col = 16
                    ' Len returns 0 for empty text, which equals Nothing here. Any non-empty text,
                    ' even spaces, passes.
                    If Len(.Text) = Nothing Then
                        MsgBox("Please Select The Source.", MsgBoxStyle.Critical, Me.Text)
                        tabmain.SelectedIndex = 1
                        .SetActiveCell(16, row)
                        .Focus()
                        Return False
                    End If
                End If
            End With
        Next

        ' The flag is set only by ticked rows, so a fabric grid whose rows are all unticked fails
        ' here.
        If FabValid = False Then
            MsgBox("Please Enter Atleast One Fabric Details", MsgBoxStyle.Critical, Me.Text)
            tabmain.SelectedIndex = 1
            grdFabDetails.Focus()
            Return False
        End If


        Dim TrimRowMax As Integer = grdTrimDetails.MaxRows
        ' Trim rows follow the same rules as fabric rows, using tab index 2 and required columns
        ' 2, 5, 7 and 12.
        For row As Integer = 1 To TrimRowMax
            With grdTrimDetails
                .Row = row
                .Col = 1
                If Val(.Text) = 1 Then
                    TrimValid = True
                    .Row = row
                    .Col = 2
                    If Val(.CellTag) = Nothing Then
                        MsgBox("Please Select The TrimDescription", MsgBoxStyle.Critical, Me.Text)
                        tabmain.SelectedIndex = 2
                        .SetActiveCell(2, row)
                        .Focus()
                        Return False
                    End If
                    .Col = 5
                    ' As with fabric, the trim quantity comes from the text, so zero or blank is
                    ' rejected.
                    If Val(.Text) = Nothing Then
                        MsgBox("Please Enter The Qty.", MsgBoxStyle.Critical, Me.Text)
                        tabmain.SelectedIndex = 2
                        .SetActiveCell(5, row)
                        .Focus()
                        Return False

                    End If

                    .Col = 7
                    If Val(.CellTag) = Nothing Then
                        MsgBox("Please Select The UOMCode.", MsgBoxStyle.Critical, Me.Text)
                        tabmain.SelectedIndex = 2
                        .SetActiveCell(7, row)
                        .Focus()
                        Return False
                    End If


                    .Col = 12
                    If Len(.Text) = Nothing Then
                        MsgBox("Please Select The Source.", MsgBoxStyle.Critical, Me.Text)
                        tabmain.SelectedIndex = 2
                        .SetActiveCell(12, row)
                        .Focus()
                        Return False
                    End If

                End If
            End With
        Next
        ' This runs only after every ticked trim row has passed. It fails when no row in the trim
        ' grid was ticked.
        If TrimValid = False Then
            MsgBox("Please Enter Atleast One Trims Details", MsgBoxStyle.Critical, Me.Text)
            tabmain.SelectedIndex = 2
            grdTrimDetails.Focus()
            Return False
        End If
        Return True
    End Function

End Class
