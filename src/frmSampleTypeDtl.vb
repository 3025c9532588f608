' Provides a dialog that edits the sample-type entries held for one sample type in a shared
' DataTable, showing them in a four-column spread grid: requested date, send date, approved flag
' and remarks. The constructor copies the matching table rows into the grid, turning stored
' month/day/year strings into day/month/year for display. Add, Del and the grid events change rows
' and enable the Save button, which serves as the unsaved-changes marker. LoadSubDetailValues
' checks the send dates, replaces every table row for this sample type with the grid contents, and
' sets DialogResult to OK.
Option Strict Off
Option Explicit On 

Imports System.Data.SqlClient
Imports CallavelControls.Common
Imports Microsoft.VisualBasic.Compatibility


Public Class frmSampleTypeDtl
   Inherits System.Windows.Forms.Form
   Dim intCriticalID As Integer
   ''' <summary>
   ''' Format used when writing dates into CurTable; ReturnDate in the constructor reads them back
   ''' as MDY, so both sides must keep the same order.
   ''' </summary>
   Dim OSDateFormat As String = "dd/MM/yyyy"
   Dim sqlDateFormat As String = "MM/dd/yyyy"
   ''' <summary>
   ''' Grid column numbers; the constructor writes columns 1 to 4 by literal number in this same
   ''' order.
   ''' </summary>
   Const ColReqDt = 1
   Const ColSendDt = 2
   Const ColApproved = 3
   Const ColRemarks = 4
   Public CurTable As DataTable

   Public Sub LoadSubDetailValues()
        Dim Row As Integer

        ' Validation pass: any row without a valid send date, or with a send date before today,
        ' stops the save with DialogResult unchanged and the table untouched.
        For Row = 1 To grdSampType.MaxRows
            With grdSampType
                .Row = Row
                .Col = ColReqDt
                .Col = ColSendDt

                If Not IsDate(.Text) Then
                    MsgBox("Please Enter Send Date !", MsgBoxStyle.Exclamation, Text)
                    Exit Sub
                Else
                    Dim RequestedDt As Date
                    Dim sendDt As Date

                    .Col = ColReqDt
                    ' The send date is compared with the current date, not with the value
                    ' shown in the requested date column.
                    RequestedDt = Now.Date
                    .Col = ColSendDt
                    sendDt = CDate(.Text)

                    If RequestedDt > sendDt Then
                        MsgBox("Send Date is Earlier than Requested Date !", MsgBoxStyle.Exclamation, Text)
                        Exit Sub
                    End If
                End If
            End With
        Next

        Dim i As Integer
Next1:
        ' Removes every existing row for this sample type; the scan restarts from index 0 after
        ' each Delete because a removed row shifts the later indexes.
        For i = 0 To CurTable.Rows.Count - 1
            If CurTable.Rows(i)("STypeID") = Val(txtSampleType.Tag) Then
                CurTable.Rows(i).Delete()
                GoTo Next1
            End If
        Next
        With grdSampType
            ' Rebuilds one table row per grid row, so the table ends up holding exactly the grid
            ' contents for this sample type.
            For Row = 1 To grdSampType.MaxRows
                Dim NewRow As DataRow
                NewRow = CurTable.NewRow
                .Row = Row
                NewRow.Item("STypeId") = Val(txtSampleType.Tag)
                .Row = Row
                .Col = ColReqDt
                ' The requested date is always stored as today, formatted month/day/year, whatever
                ' the grid shows.
                NewRow.Item("ReqDt") = Format(Now(), sqlDateFormat)
                .Row = Row
                .Col = ColSendDt
                NewRow.Item("SendDt") = Format(CDate(.Text), sqlDateFormat)
                .Col = ColApproved
                ' A checked approval cell reads 1 and is stored as "Y"; anything else is stored as
                ' "N".
                NewRow.Item("Approved") = IIf(Val(.Text) = 1, "Y", "N")
                .Col = ColRemarks
                NewRow.Item("Remarks") = .Text
                ' SlNo is the 1-based grid row position.
                NewRow.Item("SlNo") = Row
                NewRow.Item("CriticalId") = intCriticalID
                CurTable.Rows.Add(NewRow)
            Next
        End With

      Me.DialogResult = Windows.Forms.DialogResult.OK
   End Sub

   ''' <summary>
   ''' Reorders the "/"-separated parts of a date string, e.g. MDY to DMY turns "03/15/2024" into
   ''' "15/03/2024". Format pairs with no Case branch reach End Function and return Nothing.
   ''' </summary>
   Private Function ReturnDate(ByVal InputFormat As String, _
                               ByVal OutPutFormat As String, _
                               ByVal DateString As String) As String

      'Since SQL Server date format cannot be automated, we
      'have to manually make this separator universal for date
      'MM/DD/YYYY -sql server date format and so on
      Dim colSQLFormatedDate() As String
      colSQLFormatedDate = DateString.Split(CChar("/"))
      Select Case InputFormat
         Case "MDY"
            Select Case OutPutFormat
               Case "DMY"
                  Return (colSQLFormatedDate(1) & "/" & colSQLFormatedDate(0) & "/" & colSQLFormatedDate(2))
               Case Else

            End Select
         Case "DMY"
            Select Case OutPutFormat
               Case "MDY"
                  Return (colSQLFormatedDate(1) & "/" & colSQLFormatedDate(0) & "/" & colSQLFormatedDate(2))
               Case Else

            End Select
         Case "YMD"
            Select Case OutPutFormat
               Case "DMY"
                  Return (colSQLFormatedDate(2) & "/" & colSQLFormatedDate(1) & "/" & colSQLFormatedDate(0))
               Case Else

            End Select
         Case Else

      End Select
   End Function


   Public Sub New(ByVal Table As DataTable, _
                  ByVal critDt As Date, _
                  ByVal DueDt As Date, _
                  ByVal Samptype As String, _
                  ByVal SampID As Integer, _
                  ByVal CriticalID As Integer)

      MyBase.New()

      InitializeComponent()

      Me.CurTable = Table
      intCriticalID = CriticalID
      dtpCritical.Value = critDt
      dtpdue.Value = DueDt
      txtSampleType.Text = Samptype
      txtSampleType.Tag = SampID


      Dim FoundRows() As DataRow
      Dim i As Integer
      ' Picks the rows whose STypeID equals the sample id; these fill the grid in the order Select
      ' returns them.
      FoundRows = Table.Select("STypeID = " & SampID.ToString)
      i = 0
      grdSampType.MaxRows = 0

      If Not Table Is Nothing Then

         With Table
            For Each dRow As DataRow In FoundRows
               Dim dRowNew As DataRow
               i = i + 1
               dRowNew = dRow


               ' MaxRows starts at 0 and grows by one per found row, so it ends equal to the
               ' number of matches.
               If grdSampType.MaxRows < i + 1 Then
                   grdSampType.MaxRows += 1
               End If

               grdSampType.Row = i
               grdSampType.Col = 1
               grdSampType.Text = ReturnDate("MDY", "DMY", CStr(dRowNew!ReqDt))
               grdSampType.Col = 2
               grdSampType.Text = ReturnDate("MDY", "DMY", CStr(dRowNew!SendDt))
               grdSampType.Col = 3
               ' Stored "Y" becomes a checked value of 1 in the approval column.
               grdSampType.Text = IIf(dRowNew!Approved = "Y", 1, 0)
               grdSampType.Col = 4
               grdSampType.Text = CStr(dRowNew!Remarks)


               dRowNew = Nothing
            Next
         End With

      End If

      ' With no existing entries, one blank row is added and Save is enabled; loaded data starts
      ' with Save disabled until the user changes something.
      If grdSampType.MaxRows = 0 Then
         Add(grdSampType)
         btnSave.Enabled = True
      Else
         btnSave.Enabled = False
      End If


   End Sub

   ''' <summary>
   ''' Increments MaxRows first so the grid has room, then inserts a blank row. The first row goes
   ''' to position 1; later rows go just below the active row, and the cursor moves to column 2, the
   ''' send date, of the new row.
   ''' </summary>
   Public Sub Add(ByVal grid As AxFPSpread.AxvaSpread)

      grid.MaxRows = grid.MaxRows + 1
      If grid.MaxRows = 1 Then
         grid.InsertRows(1, 1)
         grid.SetActiveCell(2, 1)
      Else
         grid.InsertRows(grid.ActiveRow + 1, 1)
         grid.SetActiveCell(2, grid.ActiveRow + 1)
      End If
      grid.Focus()
   End Sub


   Public Sub Del(ByVal grid As AxFPSpread.AxvaSpread)
      ' Returns at once on an empty grid, so MaxRows never drops below zero.
      If grid.MaxRows = 0 Then Exit Sub
      modCommon.Delete_Row(grid.ActiveRow, grid, 1)
      grid.MaxRows = grid.MaxRows - 1
      grid.Row = grid.ActiveRow
      grid.Focus()
   End Sub

   Private Sub btnColorAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorAdd.Click
      Add(grdSampType)
      Me.btnSave.Enabled = True
   End Sub

   Private Sub btColorSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btColorSub.Click
      ' Save is enabled even when nothing is deleted.
      Me.btnSave.Enabled = True
      If grdSampType.MaxRows = 0 Then
         Exit Sub
      Else
         Del(grdSampType)
      End If
   End Sub

   Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
      LoadSubDetailValues()
   End Sub

   Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
      Me.btnSave.Enabled = True
      grdSampType.MaxRows = 0
   End Sub

   Private Sub grdSampType_EditChange(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_EditChangeEvent) Handles grdSampType.EditChange
      Me.btnSave.Enabled = True
   End Sub

   Private Sub grdSampType_SelChange(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_SelChangeEvent) Handles grdSampType.SelChange
      Me.btnSave.Enabled = True
   End Sub

   Private Sub grdSampType_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdSampType.KeyDownEvent
      Me.btnSave.Enabled = True
      ' Enter in the remarks column of the last row adds a new row, letting entry continue by
      ' keyboard.
      If grdSampType.ActiveRow = grdSampType.MaxRows And grdSampType.ActiveCol = 4 Then
         If e.keyCode = Keys.Enter Then
            Add(grdSampType)
         End If
      End If
   End Sub

   Private Sub grdSampType_ClickEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_ClickEvent) Handles grdSampType.ClickEvent
      ' Only clicks in column 3, the approval checkbox, count as a change.
      If e.col = 3 Then
         Me.btnSave.Enabled = True
      End If
   End Sub

   Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
      ' With unsaved changes, Yes runs the full save, which sets OK only if validation passes; No
      ' sets Cancel.
      If btnSave.Enabled Then
         If MsgBox("Do You Want To Save !", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
            LoadSubDetailValues()
         Else
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
         End If
      End If
   End Sub
End Class
