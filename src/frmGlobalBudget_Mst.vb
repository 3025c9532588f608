''' <summary>
''' Maintains one company's yearly budget as a grid of buyer, merchandiser and sales-country rows,
''' with twelve monthly amounts and a row total for each. The toolbar and function keys set OpType
''' to New, Edit or Delete. BudgetHelp loads a saved budget into the header controls and the grid,
''' and keeps its id in dtpkrYear.Tag. Cell lookups fill each row's names into Text and their ids
''' into CellTag, and they tick the row's select column. Save checks the header and grid, packs the
''' header and the ticked rows into a DataSet, and sends it as XML through
''' WovenService.SaveGlobalBudget. Edit and Delete work on the budget id that BudgetHelp stored, so
''' a budget must be loaded before either one is saved.
''' </summary>
Public Class frmGlobalBudget_Mst

   ''' <summary>
   ''' Holds the current mode: "" after Clear, or "New", "Edit" or "Delete" as set by the toolbar.
   ''' Save copies it into the header's Optype column and picks its success message from it.
   ''' BudgetHelp refuses to run while it is "New" or "Edit".
   ''' </summary>
   Dim OpType As String
   Dim HelpColor As Color = Color.FromArgb(247, 254, 214)
   Dim IsRepeat As Boolean
   Dim gblDs As New DataTable
   Dim DestDt As New DataTable
   Dim StrReason As String
   Dim BoolCostRate As Boolean = False
   Dim BoolCostRateConfrm As Boolean = False
   ''' <summary>
   ''' Save builds a fresh instance on every call, and sets it to Nothing after the service returns
   ''' an error.
   ''' </summary>
   Public dsGloablBudget As DataSet      'To Hold the Dataset for the Header and Detail part of GlobalBudget
   ''' <summary>
   ''' Grid layout. Column 1 is the tick that marks a row for saving. Columns 2 to 4 are lookup
   ''' cells whose Text shows a name and whose CellTag holds the chosen id. Columns 5 to 16 are the
   ''' months in calendar order, so the month number is col - COLJAN + 1 (for example, 7 - 5 + 1 = 3
   ''' for March). Column 17 is the row total. Loops written as COLJAN To COLDEC rely on the months
   ''' being contiguous.
   ''' </summary>
   Private Const COLSEL As Integer = 1
   Private Const COLBUYER As Integer = 2
   Private Const COLMERCHANDISER As Integer = 3
   Private Const COLSALESCOUNTRY As Integer = 4
   Private Const COLJAN As Integer = 5
   Private Const COLFEB As Integer = 6
   Private Const COLMAR As Integer = 7
   Private Const COLAPR As Integer = 8
   Private Const COLMAY As Integer = 9
   Private Const COLJUN As Integer = 10
   Private Const COLJUL As Integer = 11
   Private Const COLAUG As Integer = 12
   Private Const COLSEP As Integer = 13
   Private Const COLOCT As Integer = 14
   Private Const COLNOV As Integer = 15
   Private Const COLDEC As Integer = 16
   Private Const COLTOTAL As Integer = 17

   ''' <summary>
   ''' These are reset to empty before every Enter/F2 lookup in the grid. BuyerIds is passed to
   ''' BuyerHelp1 and SalesCountryHelp, and SalesCountryHelp first overwrites it with the current
   ''' row's buyer id.
   ''' </summary>
   Dim BuyerIds As String = String.Empty
   Dim MerchandiserIds As String = String.Empty
   Dim SalesCountryIds As String = String.Empty

   ''' <summary>
   ''' oldYear is the year of the budget last loaded or saved, and starts as the current calendar
   ''' year on Load. newYear follows the year picker. ValidateRecordForTheYear queries the service
   ''' only when the two differ, and on a clash it moves the picker back to oldYear.
   ''' </summary>
   Dim oldYear As Double
   Dim newYear As Double


   Private lngOrderSLNo As Long
   Private TLockDays As Double
   Private FLockDays As Double
   Private TLockDt As String
   Private FLockDt As String
   Private blnSpec As Boolean
   Private blnWo As Boolean
   Private blnAssorted As Boolean
   Dim strcost As String
   Private IntBufferDays As Integer
   Dim PicDs As DataSet
   Dim PicDt As DataTable
   Dim PicDr As DataRow
   Dim PicDc As New DataColumn("Image")
   Dim InitialDir As String = "C:\"
   Dim TempImg As Image
   Dim ImgLstt As New ImageList

   Public Sub New()
      MyBase.New()

      'This call is required by the Windows Form Designer.
      InitializeComponent()

   End Sub

   ''' <summary>
   ''' Relabels the twelve month headers with the new two-digit year, and records the picked year so
   ''' it can be compared with oldYear.
   ''' </summary>
   Private Sub dtpkrYear_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpkrYear.ValueChanged
      SetHeaderTextWithYear()
      newYear = Val(dtpkrYear.Text)
   End Sub

   ''' <summary>
   ''' Button 8 is hidden here, so the F10 shortcut (which checks Visible) does nothing unless
   ''' something makes it visible again. Init clears the grid and resets the toolbar before the
   ''' header defaults are applied. The company id goes into txtCompany.Tag, which Save, BudgetHelp
   ''' and the print routine read through Val.
   ''' </summary>
   Private Sub frmGlobalBudgetMstr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

      tbrGeneral.Buttons(8).Visible = False
      strcost = gblParameterValue("PreCostApp", CStr(gblCompDet.CompanyId))
      Init()
      setHdrControlsToDefault()
      SetHeaderTextWithYear()
      EnableDetail(False)
      txtCompany.Text = Trim(gblCompDet.Company)
      txtCompany.Tag = Val(gblCompDet.CompanyId)

      ' Starts the year comparison from today's year, before any budget is loaded.
      oldYear = Year(Date.Today)

   End Sub

   ''' <summary>
   ''' Adds a blank row below the active row. MaxRows grows by one, InsertRows opens the gap, and
   ''' the current row moves to the new row, which is the captured active row + 1. Nothing happens
   ''' while the grid is disabled.
   ''' </summary>
   Private Sub btnColorAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorAdd.Click
      Dim row As Integer
      If GridDetails.Enabled = True Then
         row = Me.GridDetails.ActiveRow
         If GridDetails.MaxRows >= 5 Then
            GridDetails.Row = GridDetails.ActiveRow
            Me.GridDetails.Col = COLBUYER
            GridDetails.MaxRows = GridDetails.MaxRows + 1
            Me.GridDetails.InsertRows(GridDetails.ActiveRow + 1, 1)
            Me.GridDetails.Row = Val(row + 1)
            GridDetails.Focus()
         Else
            GridDetails.Row = GridDetails.ActiveRow
            GridDetails.MaxRows = GridDetails.MaxRows + 1
            Me.GridDetails.InsertRows(GridDetails.ActiveRow + 1, 1)
            Me.GridDetails.Row = Val(row + 1)
            GridDetails.Focus()
         End If
      End If
   End Sub

   ''' <summary>
   ''' Removes the active row and shrinks MaxRows by one. When the grid has no rows at all, it is
   ''' rebuilt with 20 blank rows instead.
   ''' </summary>
   Private Sub CmdDestSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDestSub.Click
      If GridDetails.Enabled = True Then
         With GridDetails
            If .MaxRows > 0 Then
               .Row = .ActiveRow
               .Action = FPSpreadADO.ActionConstants.ActionDeleteRow
               .MaxRows = .MaxRows - 1
            ElseIf .MaxRows < 1 Then
               Call setGridToDefault()
            ElseIf .MaxRows >= 5 Then
               .Row = .ActiveRow
               .Action = FPSpreadADO.ActionConstants.ActionInsertRow
               .MaxRows = .MaxRows + 1
            End If
         End With
      End If
   End Sub

   ''' <summary>
   ''' Clicking the year label opens the same budget lookup as F2 or Enter in the year picker.
   ''' </summary>
   Private Sub lblYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblYear.Click
      BudgetHelp()
   End Sub

   ''' <summary>
   ''' F2 or Enter in the year picker opens the budget lookup. BudgetHelp itself refuses to run in
   ''' New or Edit mode, or when a budget is already loaded.
   ''' </summary>
   Private Sub dtpkrYear_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpkrYear.KeyDown
      If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then

         BudgetHelp()
      End If
   End Sub

   ''' <summary>
   ''' Dispatches on each toolbar button's Tag string. The function-key handler below reaches the
   ''' same cases by index.
   ''' </summary>
   Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
      With e.Button
         Select Case .Tag
            ' Add restores the logged-in company, clears the grid and the loaded budget id through
            ' Init, and only then sets OpType. The order matters because Clear resets OpType to
            ' "".
            Case "Add"
               txtCompany.Text = Trim(gblCompDet.Company)
               txtCompany.Tag = Val(gblCompDet.CompanyId)

               Init()
               OpType = "New"
               setHdrControlsToDefault()

               DtPckBudgetDate.Enabled = True
               EnableDetail(True)
               ToolbarWhenAdd(Me.tbrGeneral)
               dtpkrYear.Focus()
            ' Edit keeps whatever BudgetHelp loaded. SaveValidation later refuses an Edit save
            ' when dtpkrYear.Tag holds no budget id.
            Case "Edit"
               OpType = "Edit"
               EnableHeader(True)
               EnableDetail(True)
               ToolbarWhenAdd(Me.tbrGeneral)
               DtPckBudgetDate.Enabled = True
               dtpkrYear.Focus()
            ' Delete sends only a header row, carrying the loaded id and Optype "Delete". Init
            ' runs after Save whatever Save reported, so the form always ends cleared with the
            ' year picker focused.
            Case "Delete"
               If MsgBox("Do You want to Delete(Y/N)?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
               OpType = "Delete"
               Save()
               Init()
               setHdrControlsToDefault()
               EnableDetail(False)
               dtpkrYear.Focus()
            Case "Exit"
               If MsgBox("Do You want to Exit(Y/N)?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
               Me.Close()
            Case "Help"
               BudgetHelp()
            Case "Save"
               Save()
            ' Mode discards pending changes by clearing the grid and mode without saving.
            Case "Mode"
               If MsgBox("Do You want to ignore Changes(Y/N)?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
               Init()
               setHdrControlsToDefault()
               EnableDetail(False)
               dtpkrYear.Focus()
            ' Printing reads the company and year from the header controls, not from the grid.
            ' Declining the prompt returns focus to the year picker.
            Case "Print"
               If MsgBox("Do You want to Print(Y/N)?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then dtpkrYear.Focus() : Exit Sub
               PrintGlobalBudget()
         End Select
      End With
   End Sub

   ''' <summary>
   ''' Maps function keys to toolbar buttons by index: F1→0, F3→1, F5→5, F6→2, F8→7, F9→4 and F10→8.
   ''' A key is ignored when its button is hidden, so a shortcut can't reach an action the toolbar
   ''' currently hides.
   ''' </summary>
   Private Sub frmGlobalBudgetMstr_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
      If e.KeyCode = Keys.F1 Then
         Dim btnArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(0))
         If tbrGeneral.Buttons(0).Visible Then
            tbrGeneral_ButtonClick(sender, btnArgs)
         End If
      End If
      If e.KeyCode = Keys.F3 Then
         Dim btnArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(1))
         If tbrGeneral.Buttons(1).Visible Then
            tbrGeneral_ButtonClick(sender, btnArgs)
         End If
      End If
      If e.KeyCode = Keys.F5 Then
         Dim btnArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(5))
         If tbrGeneral.Buttons(5).Visible Then
            tbrGeneral_ButtonClick(sender, btnArgs)
         End If
      End If
      If e.KeyCode = Keys.F6 Then
         Dim btnArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(2))
         If tbrGeneral.Buttons(2).Visible Then
            tbrGeneral_ButtonClick(sender, btnArgs)
         End If
      End If
      If e.KeyCode = Keys.F8 Then
         Dim btnArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(7))
         If tbrGeneral.Buttons(7).Visible Then
            tbrGeneral_ButtonClick(sender, btnArgs)
         End If
      End If
      If e.KeyCode = Keys.F9 Then
         Dim btnArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(4))
         If tbrGeneral.Buttons(4).Visible Then
            tbrGeneral_ButtonClick(sender, btnArgs)
         End If
      End If
      If e.KeyCode = Keys.F10 Then
         Dim btnArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(8))
         If tbrGeneral.Buttons(8).Visible Then
            tbrGeneral_ButtonClick(sender, btnArgs)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Any edit in a month column (5 to 16) recomputes that row's total at once. Edits in the tick
   ''' or lookup columns leave the total alone.
   ''' </summary>
   Private Sub GridDetails_EditChange(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_EditChangeEvent) Handles GridDetails.EditChange
      With GridDetails
         .Row = .ActiveRow
         Select Case .ActiveCol
            Case COLJAN To COLTOTAL - 1
               Call calculateGridTotal(.ActiveRow)
            Case Else
         End Select
      End With
   End Sub

   ''' <summary>
   ''' F2, Enter and Backspace drive the lookups, and Enter, Tab and F2 then move on to the next
   ''' cell, so Enter or F2 first opens a lookup and then advances.
   ''' </summary>
   Private Sub GridDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetails.KeyDownEvent

      '* F2 - 113, Enter - 13, Backspace - 8
      If e.keyCode = Keys.F2 Or e.keyCode = Keys.Enter Or e.keyCode = Keys.Back Then

         ' The id filters are cleared before each lookup, so no filter from an earlier lookup
         ' carries over.
         BuyerIds = String.Empty
         MerchandiserIds = String.Empty
         SalesCountryIds = String.Empty

         ' Backspace on a buyer cell that is already empty drops its id and unticks the row, so
         ' Save skips the row.
         If e.keyCode = Keys.Back Then
            GridDetails.Row = GridDetails.ActiveRow
            GridDetails.Col = COLBUYER
            If Trim(GridDetails.Text) = "" Then
               GridDetails.CellTag = ""
               GridDetails.Col = COLSEL
               GridDetails.Text = ""
               GridDetails.Col = COLBUYER
               GridDetails.Focus()
            End If
         Else
            With GridDetails
               .Row = .ActiveRow
               Select Case .ActiveCol
                  Case COLBUYER
                     ' A lookup opens only while the grid control's own Tag reads as 0 through
                     ' Val. An empty Tag also counts as 0.
                     If Val(CType(GridDetails, Control).Tag) = 0 Then
                        GridBuyerHelp(.ActiveRow, .ActiveCol)
                     End If
                  Case COLMERCHANDISER
                     If Val(CType(GridDetails, Control).Tag) = 0 Then
                        GridMerchandiserHelp(.ActiveRow, .ActiveCol)
                     End If
                  Case COLSALESCOUNTRY
                     If Val(CType(GridDetails, Control).Tag) = 0 Then
                        SalesCountryHelp(.ActiveRow, .ActiveCol)
                     End If
               End Select
            End With
         End If

      End If
      '* Enter - 13, Tab - 9, F2 - 113
      If e.keyCode = Keys.Enter Or e.keyCode = Keys.Tab Or e.keyCode = Keys.F2 Then
         ' Runs after any lookup, so a successful Enter lookup is followed at once by a move to
         ' the next cell.
         GridviewNextCell()
      End If
   End Sub

   ''' <summary>
   ''' Runs after a buyer is chosen. It looks up active users linked to that buyer in the buyer log,
   ''' and if exactly one exists it fills that merchandiser into the active row. With no matches, or
   ''' several, the cell is left for the user to pick.
   ''' </summary>
   Private Function CheckMerhandize(ByVal BuyerId As Integer)
      Dim dsMerchandiser As New DataSet
      Dim strCmd As String
      Dim strXml As String
      Dim woveService As New WovenServ.WovenService
      strCmd = "select distinct UM.UserId as MerchandiserId, UserName from tblUserMst UM join tblBuyerLog BL on UM.UserId = BL.UserId where 1=1 and UM.Active = 'Y' " & _
               " and BuyerId=" & Val(BuyerId)

      ' The service returns an XML node. Its OuterXml text is rebuilt into a DataSet by
      ' GetDataSet.
      strXml = woveService.ExecuteQuery(strCmd).OuterXml
      dsMerchandiser = GetDataSet(strXml, "")
      If dsMerchandiser.Tables.Count > 0 Then
         ' Auto-fill happens only for a single match. For example, a buyer with two linked users
         ' leaves the merchandiser cell unchanged.
         If dsMerchandiser.Tables(0).Rows.Count = 1 Then
            Me.GridDetails.Row = GridDetails.ActiveRow
            Me.GridDetails.Col = COLMERCHANDISER
            Me.GridDetails.Text = Trim(dsMerchandiser.Tables(0).Rows(0)("UserName"))
            Me.GridDetails.CellTag = Val(dsMerchandiser.Tables(0).Rows(0)("MerchandiserId"))
         End If
      Else

      End If
   End Function

   ''' <summary>
   ''' Works the same way as the merchandiser auto-fill, but for the sales countries assigned to the
   ''' buyer: exactly one assigned country is written into the active row's country cell with its
   ''' id.
   ''' </summary>
   Private Function CheckSalesCountry(ByVal Buyerid As Integer)
      Dim ds As New DataSet
      Dim strCmd As String
      Dim strXml As String
      Dim woveService As New WovenServ.WovenService
      strCmd = " SELECT BC.CountryId, CountryName, Active" & _
               " from tblCountryAssignDtl as BC,tblSalesCountryMst as CM" & _
               " where 1 = 1" & _
               " And BC.CountryId=CM.CountryId" & _
               " and BuyerId=" & Val(Buyerid)
      strXml = woveService.ExecuteQuery(strCmd).OuterXml
      ds = GetDataSet(strXml, "")
      If ds.Tables.Count > 0 Then
         If ds.Tables(0).Rows.Count = 1 Then
            Me.GridDetails.Row = GridDetails.ActiveRow
            Me.GridDetails.Col = COLSALESCOUNTRY
            Me.GridDetails.Text = Trim(ds.Tables(0).Rows(0)("CountryName"))
            Me.GridDetails.CellTag = Val(ds.Tables(0).Rows(0)("CountryId"))
         End If
      Else

      End If
   End Function

   ''' <summary>
   ''' Keeps rows consistent after typing. Once the buyer text is empty, the row's other data is
   ''' wiped, and a lookup cell whose text was erased loses its id, so validation treats it as
   ''' unselected.
   ''' </summary>
   Private Sub GridDetails_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyUpEvent) Handles GridDetails.KeyUpEvent
      With GridDetails
         Select Case .ActiveCol
            ' Typing a month amount on a row with no buyer clears the tick, the buyer id, and the
            ' text of every column from merchandiser to total. Amounts can't stand on a row
            ' without a buyer.
            Case COLJAN To COLDEC
               .Col = COLBUYER
               If .Text = "" Then
                  .Col = COLBUYER
                  .CellTag = ""

                  .Col = COLSEL
                  .Text = ""
                  For i As Integer = COLMERCHANDISER To COLTOTAL
                     GridDetails.Row = .ActiveRow
                     .Col = i
                     .Text = ""
                  Next
               End If
            ' An empty buyer clears the text and id of every column, from the tick to the total.
            Case COLBUYER To COLSALESCOUNTRY
               .Col = COLBUYER
               If .Text = "" Then
                  For i As Integer = COLSEL To COLTOTAL
                     .Row = .ActiveRow
                     .Col = i
                     .Text = ""
                     .CellTag = ""
                  Next
               End If

               ' Erasing a merchandiser or country name also drops its id. Otherwise the stale id
               ' would still pass GridValidation and be saved.
               .Col = COLMERCHANDISER
               If .Text = "" Then
                  .CellTag = ""
               End If

               .Col = COLSALESCOUNTRY
               If .Text = "" Then
                  .CellTag = ""
               End If
         End Select
      End With
   End Sub

   ''' <summary>
   ''' Ticks the active row when any of its buyer, merchandiser or country cells holds a nonzero id,
   ''' and unticks it when none does. Save and the validations act only on ticked rows.
   ''' </summary>
   Private Sub GridviewCheckBoxValidate()
      Dim blnBuyer As Boolean = False
      With GridDetails
         .Row = .ActiveRow
         Select Case .ActiveCol
            Case COLBUYER To COLSALESCOUNTRY
               .Row = .ActiveRow
               For i As Integer = COLBUYER To COLSALESCOUNTRY
                  GridDetails.Row = .ActiveRow
                  .Col = i
                  If Not Val(.CellTag) = 0 Then
                     blnBuyer = True
                  End If
               Next

               .Row = .ActiveRow
               .Col = COLSEL
               If blnBuyer Then
                  .Text = "1"
               Else
                  .Text = ""
               End If
         End Select
      End With
   End Sub


   ''' <summary>
   ''' Moves one column to the right, from buyer up to November. December wraps to the buyer column
   ''' of the next row. The tick and total columns have no case, so the cursor stays put there.
   ''' </summary>
   Private Sub GridviewNextCell()
      With GridDetails
         .Row = .ActiveRow
         If .ActiveCol <> COLSEL Then
            Select Case .ActiveCol
               Case COLBUYER
                  .SetActiveCell(.ActiveCol + 1, .ActiveRow)
                  .Focus()
               Case COLMERCHANDISER
                  .SetActiveCell(.ActiveCol + 1, .ActiveRow)
                  .Focus()
               Case COLSALESCOUNTRY
                  .SetActiveCell(.ActiveCol + 1, .ActiveRow)
                  .Focus()
               Case COLJAN
                  .SetActiveCell(.ActiveCol + 1, .ActiveRow)
                  .Focus()
               Case COLFEB
                  .SetActiveCell(.ActiveCol + 1, .ActiveRow)
                  .Focus()
               Case COLMAR
                  .SetActiveCell(.ActiveCol + 1, .ActiveRow)
                  .Focus()
               Case COLAPR
                  .SetActiveCell(.ActiveCol + 1, .ActiveRow)
                  .Focus()
               Case COLMAY
                  .SetActiveCell(.ActiveCol + 1, .ActiveRow)
                  .Focus()
               Case COLJUN
                  .SetActiveCell(.ActiveCol + 1, .ActiveRow)
                  .Focus()
               Case COLJUL
                  .SetActiveCell(.ActiveCol + 1, .ActiveRow)
                  .Focus()
               Case COLAUG
                  .SetActiveCell(.ActiveCol + 1, .ActiveRow)
                  .Focus()
               Case COLSEP
                  .SetActiveCell(.ActiveCol + 1, .ActiveRow)
                  .Focus()
               Case COLOCT
                  .SetActiveCell(.ActiveCol + 1, .ActiveRow)
                  .Focus()
               Case COLNOV
                  .SetActiveCell(.ActiveCol + 1, .ActiveRow)
                  .Focus()
               Case COLDEC
                  ' December is the last editable column, so the cursor jumps past the total to
                  ' the next row's buyer cell.
                  .SetActiveCell(COLBUYER, .ActiveRow + 1)
                  .Focus()
            End Select
         End If
      End With
   End Sub

   ''' <summary>
   ''' Opens the buyer search, starting from the typed text. On a pick it stores the id in CellTag
   ''' and the name in Text, ticks the row, and tries to auto-fill the merchandiser and the sales
   ''' country for that buyer. On cancel it keeps focus on the buyer cell.
   ''' </summary>
   Private Sub GridBuyerHelp(ByVal intActRow As Integer, ByVal intActCol As Integer)

      Dim clsSearch As New clsGblSearch
      Dim Search As clsGblSearch.BuyerType

      With GridDetails
         .Row = intActRow
         Select Case intActCol
            Case COLBUYER
               .Row = .ActiveRow
               .Col = COLBUYER
               Dim Strwhere As Object = ""
               Search = clsSearch.BuyerHelp1(.Text, False, -1, BuyerIds)
               .Row = .ActiveRow
               If Search.Ret = True Then
                  .Col = COLBUYER
                  .CellTag = Val(Search.BuyerId)
                  .Text = Trim(Search.Buyer)
                  ' The tick is set before the auto-fills run. Those calls write into the active
                  ' row's cells.
                  GridviewCheckBoxValidate()
                  .Col = COLMERCHANDISER
                  CheckMerhandize(Search.BuyerId)
                  CheckSalesCountry(Search.BuyerId)
                  .Focus()
               Else
                  .Col = COLBUYER
                  .Focus()
               End If
         End Select
      End With
   End Sub

   ''' <summary>
   ''' Allowed only once the row has a buyer id. Otherwise it warns and returns the cursor to the
   ''' buyer cell. The search is limited to users linked to that buyer, and a pick moves on to the
   ''' sales-country column.
   ''' </summary>
   Private Sub GridMerchandiserHelp(ByVal intActRow As Integer, ByVal intActCol As Integer)

      Dim clsSearch As New clsGblSearch
      Dim Search As clsGblSearch.UsersType
      Dim UserIds As String
      Dim strwhere As String

      With GridDetails
         .Row = intActRow
         .Col = COLBUYER
         If Not Val(.CellTag) = 0 Then
            strwhere = ""
            Select Case intActCol
               Case COLMERCHANDISER
                  .Row = .ActiveRow
                  .Col = COLBUYER
                  ' Appends a buyer filter to the search. For example, buyer id 42 gives " and
                  ' BL.BuyerId = 42".
                  strwhere = IIf(Not Val(.CellTag) = 0, " and BL.BuyerId = " & Val(.CellTag), "")
                  .Col = COLMERCHANDISER
                  Search = clsSearch.MerchandiserHelp(.Text, False, True, strwhere)
                  .Row = .ActiveRow
                  If Search.Ret = True Then
                     .Col = COLMERCHANDISER
                     .CellTag = Val(Search.userid)
                     .Text = Trim(Search.UserName)
                     GridviewCheckBoxValidate()
                     .Col = COLSALESCOUNTRY
                     .Focus()
                  Else
                     .Col = COLMERCHANDISER
                     .Focus()
                  End If
            End Select
         Else
            MsgBox("Please select Buyer ", MsgBoxStyle.Critical, Me.Text)
            .SetActiveCell(COLBUYER, intActRow)
            .Focus()
         End If
      End With
   End Sub

   ''' <summary>
   ''' Opens the sales-country search for the row's buyer. On a pick it stores the country id and
   ''' name, re-evaluates the tick, and moves to January.
   ''' </summary>
   Private Sub SalesCountryHelp(ByVal intActRow As Integer, ByVal intActCol As Integer)
      Dim clsSearch As clsGblSearch
      Dim Search As clsGblSearch.structSalesCountries
      clsSearch = New clsGblSearch

      With GridDetails
         .Row = intActRow
         Select Case intActCol
            Case COLSALESCOUNTRY
               .Row = .ActiveRow
               .Col = COLBUYER
               ' The buyer id is stored as text in the shared field and then passed to the search.
               ' An empty buyer gives "0".
               BuyerIds = Val(.CellTag)
               .Row = .ActiveRow
               .Col = COLSALESCOUNTRY
               Dim Strwhere As Object = ""
               Search = clsSearch.SalesCountryHelp(.Text, "", "Sales Country Help", BuyerIds)
               .Row = .ActiveRow
               If Search.Ret Then
                  .Col = COLSALESCOUNTRY
                  .CellTag = Val(Search.CountryId)
                  .Text = Trim(Search.CountryName)
                  GridviewCheckBoxValidate()
                  .Col = COLJAN
                  .Focus()
               Else
                  .Col = COLSALESCOUNTRY
                  .Focus()
               End If
         End Select
      End With
   End Sub

   ''' <summary>
   ''' When the picked year differs from oldYear, it asks the service whether this company already
   ''' has a budget for that year. If so, it warns, moves the picker back to oldYear and returns
   ''' True. In every other case it ends without Return, so the result is False.
   ''' </summary>
   Private Function ValidateRecordForTheYear() As Boolean
      Dim ds As New DataSet
      Dim woveService As New WovenServ.WovenService
      If Not oldYear = newYear Then
         ds = woveService.CheckRecordInYear(dtpkrYear.Text, Val(txtCompany.Tag))
         If ds.Tables.Count > 0 And ds.Tables(0).Rows.Count > 0 And Not Val(ds.Tables(0).Rows(0)(0)) = 0 Then
            MsgBox("Budget already exist for this company in the year", vbCritical, Me.Text)
            ' Moving the picker back fires ValueChanged, which relabels the headers and resets
            ' newYear to the old year.
            dtpkrYear.Value = CDate("#01/01/" & oldYear.ToString & "#")
            Return True
         End If
      End If

   End Function

   ''' <summary>
   ''' Looks up saved budgets for the picked year and company, and loads the chosen one into the
   ''' header and the grid. It then locks the form with the edit/delete toolbar, ready for the Edit
   ''' or Delete button.
   ''' </summary>
   Private Sub BudgetHelp()

      ' A nonzero Tag means a budget is already loaded. Clear resets the Tag to "", which is what
      ' lets the lookup run again.
      If Val(dtpkrYear.Tag) <> 0 Then
         Exit Sub
      End If

      If OpType = "New" Or OpType = "Edit" Then Exit Sub

      Dim WoveService As New WovenServ.WovenService
      Dim dsBudget As New DataSet
      Dim dtBudget As New DataTable
      Dim clsSearch As New clsGblSearch
      Dim Search As New clsGblSearch.BudgetType1
      Dim StrWhere As String

      With Search
         ' The year filter is compared as a quoted string. For example, 2024 and company 3 give "
         ' and Year = '2024' and CompanyId = 3".
         StrWhere = " and Year = '" & Val(dtpkrYear.Text) & "' and CompanyId = " & Val(txtCompany.Tag)
         Search = clsSearch.GlobalBudgetHelp(StrWhere, "", 1)
         If .Ret = True Then
            dtpkrYear.Tag = Val(.BudgetId)
            ' The search returns the budget date as text in dd/MM/yyyy form. Any other form makes
            ' ParseExact throw.
            DtPckBudgetDate.Value = Date.ParseExact(.BudgetDate, "dd/MM/yyyy", Nothing)
            ' Setting the picker to 1 January of the budget's year fires ValueChanged, which
            ' relabels the month headers.
            dtpkrYear.Value = CDate("#01/01/" & .Year & "#")
            ' Both years are set to the loaded year, so a later year check only fires once the
            ' user changes the year.
            oldYear = Val(dtpkrYear.Text)
            newYear = Val(dtpkrYear.Text)
            DtPckBudgetDate.Focus()
            dsBudget = WoveService.SelectGblBudgetDtl(Val(dtpkrYear.Tag))
            ' When the budget has no detail rows, the header stays loaded and the grid keeps its
            ' blank rows.
            If dsBudget Is Nothing Or dsBudget.Tables.Count = 0 Or dsBudget.Tables(0).Rows.Count = 0 Then Exit Sub
            dtBudget = dsBudget.Tables(0)
            ' The grid grows to fit the budget but never shrinks. For example, 25 detail rows with
            ' 20 grid rows give 25 rows, while 3 detail rows leave 20 rows.
            GridDetails.MaxRows = IIf(dtBudget.Rows.Count <= GridDetails.MaxRows, GridDetails.MaxRows, dtBudget.Rows.Count)
            For i As Integer = 0 To dsBudget.Tables(0).Rows.Count - 1
               With GridDetails
                  .Row = i + 1
                  .Col = COLBUYER
                  .Text = Trim(dsBudget.Tables(0).Rows(i)("Buyer"))
                  .CellTag = Val(dsBudget.Tables(0).Rows(i)("BuyerId"))
                  .Col = COLMERCHANDISER
                  .Text = Trim(dsBudget.Tables(0).Rows(i)("MerchandiserName"))
                  .CellTag = Val(dsBudget.Tables(0).Rows(i)("MerchandiserId"))
                  .Col = COLSALESCOUNTRY
                  .Text = Trim(dsBudget.Tables(0).Rows(i)("SalesCountryName"))
                  .CellTag = Val(dsBudget.Tables(0).Rows(i)("SalesCountryId"))
                  .Col = COLSEL
                  .Text = "1"
                  .Col = COLJAN
                  ' Zero amounts are shown as blank cells. January's CellTag carries the header
                  ' BudgetId, which Save reads back.
                  .Text = IIf(Val(Trim(CType(dsBudget.Tables(0).Rows(i)("Jan"), String))) = 0, "", Trim(CType(dsBudget.Tables(0).Rows(i)("Jan"), String)))
                  .CellTag = Val(dsBudget.Tables(0).Rows(i)("BudgetId"))
                  .Col = COLFEB
                  .Text = IIf(Val(Trim(CType(dsBudget.Tables(0).Rows(i)("Feb"), String))) = 0, "", Trim(CType(dsBudget.Tables(0).Rows(i)("Feb"), String)))
                  ' February's CellTag carries the detail row's BudgetDtlId. Save reads it back,
                  ' so the service can match edited rows to stored ones.
                  .CellTag = Val(dsBudget.Tables(0).Rows(i)("BudgetDtlId"))
                  .Col = COLMAR
                  .Text = IIf(Val(Trim(CType(dsBudget.Tables(0).Rows(i)("Mar"), String))) = 0, "", Trim(CType(dsBudget.Tables(0).Rows(i)("Mar"), String)))
                  .Col = COLAPR
                  .Text = IIf(Val(Trim(CType(dsBudget.Tables(0).Rows(i)("Apr"), String))) = 0, "", Trim(CType(dsBudget.Tables(0).Rows(i)("Apr"), String)))
                  .Col = COLMAY
                  .Text = IIf(Val(Trim(CType(dsBudget.Tables(0).Rows(i)("May"), String))) = 0, "", Trim(CType(dsBudget.Tables(0).Rows(i)("May"), String)))
                  .Col = COLJUN
                  .Text = IIf(Val(Trim(CType(dsBudget.Tables(0).Rows(i)("Jun"), String))) = 0, "", Val(dsBudget.Tables(0).Rows(i)("Jun")))
                  .Col = COLJUL
                  .Text = IIf(Val(Trim(CType(dsBudget.Tables(0).Rows(i)("Jul"), String))) = 0, "", Trim(CType(dsBudget.Tables(0).Rows(i)("Jul"), String)))
                  .Col = COLAUG
                  .Text = IIf(Val(Trim(CType(dsBudget.Tables(0).Rows(i)("Aug"), String))) = 0, "", Trim(CType(dsBudget.Tables(0).Rows(i)("Aug"), String)))
                  .Col = COLSEP
                  .Text = IIf(Val(Trim(CType(dsBudget.Tables(0).Rows(i)("Sep"), String))) = 0, "", Trim(CType(dsBudget.Tables(0).Rows(i)("Sep"), String)))
                  .Col = COLOCT
                  .Text = IIf(Val(Trim(CType(dsBudget.Tables(0).Rows(i)("Oct"), String))) = 0, "", Trim(CType(dsBudget.Tables(0).Rows(i)("Oct"), String)))
                  .Col = COLNOV
                  .Text = IIf(Val(Trim(CType(dsBudget.Tables(0).Rows(i)("Nov"), String))) = 0, "", Trim(CType(dsBudget.Tables(0).Rows(i)("Nov"), String)))
                  .Col = COLDEC
                  .Text = IIf(Val(Trim(CType(dsBudget.Tables(0).Rows(i)("Dec"), String))) = 0, "", Trim(CType(dsBudget.Tables(0).Rows(i)("Dec"), String)))
                  .Col = COLTOTAL
                  .Text = IIf(Val(Trim(CType(dsBudget.Tables(0).Rows(i)("Total"), String))) = 0, "", Trim(CType(dsBudget.Tables(0).Rows(i)("Total"), String)))
                  ' These run once per loaded row, and leave the toolbar in edit/delete state with
                  ' the header locked.
                  Call ToolbarWhenEditOrDelete(Me.tbrGeneral)
                  Call EnableHeader(False)
                  Call EnableDetail(False)
               End With
               ' The total is recomputed from the twelve month cells rather than trusting the
               ' stored Total.
               calculateGridTotal(i + 1)
            Next
         Else
            ' Cancelling the search leaves a clean 20-row grid.
            Call setGridToDefault()
         End If
      End With
   End Sub

   ''' <summary>
   ''' Sums the Val of the twelve month cells, where blank cells count as 0, and writes the sum into
   ''' the total column. For example, Jan "100", Feb blank and Mar "50.5" give a total of "150.5".
   ''' </summary>
   Private Sub calculateGridTotal(ByVal row As Integer)
      Dim total As Double = 0
      For i As Integer = COLJAN To COLDEC
         GridDetails.Row = row
         GridDetails.Col = i
         total = total + CType(Val(GridDetails.Text).ToString, Double)
      Next
      GridDetails.Row = row
      GridDetails.Col = COLTOTAL
      GridDetails.Text = total.ToString
   End Sub

   ''' <summary>
   ''' Opens a user search seeded with the picked year, passing the year as the condition along with
   ''' the current mode. On a pick it moves focus to the budget date. Any exception is shown in a
   ''' message box.
   ''' </summary>
   Public Function UsersHelp() As Boolean
      Try

         Dim clsSearch As New clsGblSearch
         Dim Search As New clsGblSearch.UsersType
         Dim wherecond As String

         wherecond = Val(dtpkrYear.Text)
         Search = clsSearch.UsersHelp1(dtpkrYear.Text, 1, wherecond, OpType, "Merchandiser Help")

         If Search.Ret = True Then
            DtPckBudgetDate.Focus()
         End If

      Catch ex As Exception
         MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
      End Try

   End Function

   ''' <summary>
   ''' The company box stays disabled in both cases. Only the budget date and the year follow the
   ''' flag.
   ''' </summary>
   Private Sub EnableHeader(ByVal Enable As Boolean)
      Me.txtCompany.Enabled = False
      Me.DtPckBudgetDate.Enabled = Enable
      Me.dtpkrYear.Enabled = Enable
   End Sub

   ''' <summary>
   ''' Chooses the cell types: static text in one branch, and a checkbox, edit cells and
   ''' right-aligned number cells for the months in the other.
   ''' </summary>
   Private Sub GridStatic()
      If OpType <> "New" Or OpType <> "Edit" Then
         With GridDetails
            .Col = COLSEL
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
            .Col = COLBUYER
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
            .Col = COLMERCHANDISER
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
            .Col = COLSALESCOUNTRY
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText

            .Col = COLJAN
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

            .Col = COLFEB
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

            .Col = COLMAR
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

            .Col = COLAPR
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

            .Col = COLMAY
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

            .Col = COLJUN
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

            .Col = COLJUL
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

            .Col = COLAUG
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

            .Col = COLSEP
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

            .Col = COLOCT
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

            .Col = COLNOV
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

            .Col = COLDEC
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

         End With
      Else
         With GridDetails
            .Col = COLSEL
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeCheckBox

            .Col = COLBUYER
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeEdit

            .Col = COLMERCHANDISER
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeEdit

            .Col = COLSALESCOUNTRY
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeEdit

            .Col = COLJAN
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeNumber
            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight


            .Col = COLFEB
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeNumber
            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

            .Col = COLMAR
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeNumber
            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

            .Col = COLAPR
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeNumber
            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

            .Col = COLMAY
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeNumber
            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

            .Col = COLJUN
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeNumber
            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

            .Col = COLJUL
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeNumber
            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

            .Col = COLAUG
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeNumber
            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

            .Col = COLSEP
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeNumber
            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

            .Col = COLOCT
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeNumber
            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

            .Col = COLNOV
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeNumber
            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

            .Col = COLDEC
            .CellType = FPSpreadADO.CellTypeConstants.CellTypeNumber
            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

         End With
      End If
   End Sub

   Private Sub EnableDetail(ByVal Enable As Boolean)
   End Sub

   ''' <summary>
   ''' Row 0 addresses the grid's column-header row, and only the twelve month headers are
   ''' rewritten.
   ''' </summary>
   Private Sub SetHeaderTextWithYear()

      With GridDetails

         .Row = 0

         For i As Integer = COLJAN To COLDEC
            .Col = i
            ' The month's short name and the two-digit year: with year 2024 the first month column
            ' reads "Jan - 24", and calling this again replaces the year instead of stacking it.
            ' The year text must be at least 4 characters.
            .Text = MonthName(i - COLJAN + 1, True) & " - " & dtpkrYear.Text.Substring(2, 2)
         Next

      End With

   End Sub

   ''' <summary>
   ''' Checks the header, the ticked rows and duplicates, in that order, and stops at the first
   ''' failure. It then builds a header table and, unless deleting, a detail table from the ticked
   ''' rows. Both go as XML to SaveGlobalBudget. The reply string decides whether to report an error
   ''' or reset the form.
   ''' </summary>
   Private Sub Save()

      Try
         '//Creating the header ad detail DataTable to Collect th Data for the Detail and Header Part of grid seperataly
         Dim dtHeader As New DataTable("tblGlobalBudgetHdr")
         Dim dtDetail As New DataTable("tblGlobalBudgetDtl")
         Dim dr As DataRow

         Dim woveService As WovenServ.WovenService = New WovenServ.WovenService
         Dim strxml As String

         ' Each save starts from an empty DataSet, so tables from an earlier attempt are never
         ' sent again.
         dsGloablBudget = New DataSet

         If Not SaveValidation() Then
            Exit Sub
         End If

         If Not GridValidation() Then
            Exit Sub
         End If
         If Not gridDublicateValidation() Then
            Exit Sub
         End If

         ' The inner Try catches failures while building the tables or calling the service, and
         ' ends the save. The outer one catches anything thrown by the validations or by the reply
         ' handling.
         Try

            With dtHeader
               ' These column names and types shape the XML handed to the service.
               .Columns.Add("BudgetId", Type.GetType("System.Int64"))
               .Columns.Add("BudgetDate", Type.GetType("System.String"))
               .Columns.Add("CompanyId", Type.GetType("System.Int64"))
               .Columns.Add("Year", Type.GetType("System.String"))
               .Columns.Add("CreatedBy", Type.GetType("System.Int64"))
               .Columns.Add("CreatedOn", Type.GetType("System.String"))
               .Columns.Add("ModifiedBy", Type.GetType("System.Int64"))
               .Columns.Add("ModifiedOn", Type.GetType("System.String"))
               .Columns.Add("Optype", Type.GetType("System.String"))
            End With

            dr = dtHeader.NewRow()


            ' A new budget has an empty Tag, so it sends BudgetId 0. Edit and Delete send the id
            ' that BudgetHelp loaded.
            dr("BudgetId") = Val(dtpkrYear.Tag)
            dr("BudgetDate") = DtToYMD(DtPckBudgetDate.Value)
            dr("CompanyId") = Val(txtCompany.Tag)
            dr("Year") = Val(dtpkrYear.Text)
            dr("CreatedBy") = Val(gblUserId)
            dr("CreatedOn") = DtToYMD(Today)
            ' New records send ModifiedBy 0 and a fixed 1900-01-01 ModifiedOn. Edit and Delete
            ' send the current user and today's date.
            If OpType = "New" Then
               dr("ModifiedBy") = Val(0)
               dr("ModifiedOn") = DtToYMD(CDate("#1900/01/01#"))
            Else
               dr("ModifiedBy") = Val(gblUserId)
               dr("ModifiedOn") = DtToYMD(Today)
            End If

            dr("Optype") = OpType

            dtHeader.Rows.Add(dr)

            ' A delete sends no detail table.
            If Not OpType = "Delete" Then
               With dtDetail
                  .Columns.Add("BudgetDtlId", Type.GetType("System.Int64"))
                  .Columns.Add("BudgetId", Type.GetType("System.Int64"))
                  .Columns.Add("Jan", Type.GetType("System.Decimal"))
                  .Columns.Add("Feb", Type.GetType("System.Decimal"))
                  .Columns.Add("Mar", Type.GetType("System.Decimal"))
                  .Columns.Add("Apr", Type.GetType("System.Decimal"))
                  .Columns.Add("May", Type.GetType("System.Decimal"))
                  .Columns.Add("Jun", Type.GetType("System.Decimal"))
                  .Columns.Add("Jul", Type.GetType("System.Decimal"))
                  .Columns.Add("Aug", Type.GetType("System.Decimal"))
                  .Columns.Add("Sep", Type.GetType("System.Decimal"))
                  .Columns.Add("Oct", Type.GetType("System.Decimal"))
                  .Columns.Add("Nov", Type.GetType("System.Decimal"))
                  .Columns.Add("Dec", Type.GetType("System.Decimal"))
                  .Columns.Add("Total", Type.GetType("System.Decimal"))
                  .Columns.Add("BuyerId", Type.GetType("System.Int64"))
                  .Columns.Add("MerchandiserId", Type.GetType("System.Int64"))
                  .Columns.Add("SalesCountryId", Type.GetType("System.Int64"))
               End With
               With GridDetails
                  ' Walks every grid row but copies only ticked ones. Unticked rows, even when
                  ' filled in, are left out of the save.
                  For i As Integer = 1 To .MaxRows
                     .Row = i
                     .Col = COLSEL
                     If Val(.Text) <> 0 Then
                        dr = dtDetail.NewRow()             '//Create a new row for the dataTable
                        .Col = COLBUYER
                        dr("BuyerId") = Val(.CellTag)
                        .Col = COLMERCHANDISER
                        dr("MerchandiserId") = Val(.CellTag)
                        .Col = COLSALESCOUNTRY
                        dr("SalesCountryId") = Val(.CellTag)
                        .Col = COLJAN
                        dr("Jan") = Val(.Text)
                        ' The ids come back from the hidden CellTags that BudgetHelp set: the
                        ' header id from January and the detail id from February. Rows added in
                        ' this session have empty tags, so they send 0 for both.
                        dr("BudgetId") = Val(.CellTag)
                        .Col = COLFEB
                        dr("Feb") = Val(.Text)
                        dr("BudgetDtlId") = Val(.CellTag)
                        .Col = COLMAR
                        dr("Mar") = Val(.Text)
                        .Col = COLAPR
                        dr("Apr") = Val(.Text)
                        .Col = COLMAY
                        dr("May") = Val(.Text)
                        .Col = COLJUN
                        dr("Jun") = Val(.Text)
                        .Col = COLJUL
                        dr("Jul") = Val(.Text)
                        .Col = COLAUG
                        dr("Aug") = Val(.Text)
                        .Col = COLSEP
                        dr("Sep") = Val(.Text)
                        .Col = COLOCT
                        dr("Oct") = Val(.Text)
                        .Col = COLNOV
                        dr("Nov") = Val(.Text)
                        .Col = COLDEC
                        dr("Dec") = Val(.Text)
                        .Col = COLTOTAL
                        ' The total is taken from the column that calculateGridTotal maintains,
                        ' not recomputed here.
                        dr("Total") = Val(.Text)
                        dtDetail.Rows.Add(dr)
                     End If
                  Next
               End With
            End If
            If OpType = "Delete" Then
               dsGloablBudget.Tables.Add(dtHeader)
            Else
               dsGloablBudget.Tables.Add(dtHeader)
               dsGloablBudget.Tables.Add(dtDetail)
            End If
            ' GetXMLDoc turns the DataSet into the XML document the service receives. The reply is
            ' a string.
            strxml = woveService.SaveGlobalBudget(GetXMLDoc(dsGloablBudget))

            woveService = Nothing

         Catch ex As Exception
            woveService = Nothing
            MsgBox(ex.Message)
            Exit Sub
         End Try

         ' A reply containing "Error" is shown as an error, and the form is left as it was so the
         ' user can correct it.
         If InStr(strxml, "Error") > 0 Then
            MsgBox(strxml, vbCritical, Me.Text)
            DestDt = Nothing
            dsGloablBudget = Nothing
         ElseIf Val(strxml) <> 0 Or strxml = "" Then
            If OpType = "New" Then
               MsgBox("Record saved successfully ", MsgBoxStyle.Information, Me.Text)
               Call Init()
               setHdrControlsToDefault()
               EnableDetail(False)
               ' After the reset, the year still on the picker becomes oldYear for the next year
               ' check.
               oldYear = Val(dtpkrYear.Text)
            ElseIf OpType = "Edit" Then
               MsgBox("Record Updated successfully ", MsgBoxStyle.Information, Me.Text)
               Call Init()
               setHdrControlsToDefault()
               EnableDetail(False)
               oldYear = Val(dtpkrYear.Text)
            ElseIf OpType = "Delete" Then
               MsgBox("Record Deleted successfully ", MsgBoxStyle.Information, Me.Text)
               Call Init()
               setHdrControlsToDefault()
               EnableDetail(False)
               oldYear = Val(dtpkrYear.Text)
            End If
         Else
            MsgBox(strxml, vbCritical, Me.Text)
         End If

      Catch ex As Exception
         MsgBox(ex.Message, vbCritical, Me.Text)
      End Try

   End Sub

   ''' <summary>
   ''' Clears the grid and form state, then puts the toolbar in its load state. Errors are shown
   ''' rather than thrown.
   ''' </summary>
   Private Sub Init()
      Try
         Call Clear()

         Call ToolbarWhenLoad(Me.tbrGeneral)
      Catch ex As Exception
         MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
      End Try
   End Sub

   ''' <summary>
   ''' Resetting the year picker's Tag to "" drops the loaded budget id. Val then reads it as 0,
   ''' which reopens BudgetHelp and makes the next save a new one.
   ''' </summary>
   Private Sub Clear()
      Call setGridToDefault()
      DtPckBudgetDate.Value = Date.Now
      OpType = ""
      dtpkrYear.Tag = ""
      DtPckBudgetDate.Enabled = False
   End Sub

   ''' <summary>
   ''' Setting MaxRows to 0 first discards every cell, its text and its tags. Going back to 20 then
   ''' leaves 20 blank rows.
   ''' </summary>
   Private Sub setGridToDefault()

      GridDetails.MaxRows = 0
      GridDetails.MaxRows = 20
      Call SetHeaderTextWithYear()

   End Sub

   ''' <summary>
   ''' Only the year can be changed in the default state. The budget date stays locked until Add or
   ''' Edit.
   ''' </summary>
   Private Sub setHdrControlsToDefault()
      txtCompany.Enabled = False
      dtpkrYear.Enabled = True
      DtPckBudgetDate.Enabled = False
   End Sub

   ''' <summary>
   ''' Prints the saved budget for the header's company and year. Two stored procedures take the
   ''' same two parameters. The header result supplies the report's Company and Year parameters, and
   ''' the detail result feeds the report's data source. The layout file is read from the Rdlc
   ''' folder under the startup path.
   ''' </summary>
   Private Sub PrintGlobalBudget()

      Dim ds As New DataSet
      Dim dsHeader As New DataSet
      Dim dsBudgetDetails As New DataSet

      Dim strSql As String

      Dim WovenService As New WovenServ.WovenService
      Dim Cmd As New WovenServ.SqlParameter
      Dim Cmd1 As New WovenServ.SqlParameter

      Dim xmlDoc As New Xml.XmlDataDocument
      Dim ds1 As New DataSet
      Dim ds2 As New DataSet

      Dim strWhere As String = ""
      Dim CompanyName As String = ""

      ' Both parameter objects are shared by the header and detail procedure calls.
      Cmd.ParameterName = "@companyId"
      Cmd.DbType = WovenServ.DbType.Int32
      Cmd.Value = Val(txtCompany.Tag)


      Cmd1.ParameterName = "@year"
      Cmd1.DbType = WovenServ.DbType.Int32
      Cmd1.Value = Val(dtpkrYear.Text)


      xmlDoc = New Xml.XmlDataDocument
      WovenService = New WovenServ.WovenService

      dsHeader = WovenService.ReturnDatasetFromProcedure("gblBudgetHeaderPrint", New WovenServ.SqlParameter() {Cmd, Cmd1})


      xmlDoc = New Xml.XmlDataDocument
      WovenService = New WovenServ.WovenService

      dsBudgetDetails = WovenService.ReturnDatasetFromProcedure("gblBudgetDtlPrint", New WovenServ.SqlParameter() {Cmd, Cmd1})


      Dim rptViewer As New frmRDLCReportViewer
      Dim rptFolder As String = System.Windows.Forms.Application.StartupPath & "\Rdlc\GblBudgetReport.rdlc"

      rptViewer.ReportViewer1.LocalReport.ReportPath = rptFolder
      Dim paramCompName As New Microsoft.Reporting.WinForms.ReportParameter
      paramCompName.Name = "Company"
      ' The header result must contain at least one row, or this indexing throws before the viewer
      ' opens.
      paramCompName.Values.Add(Trim(dsHeader.Tables(0).Rows(0)("Company")))

      Dim paramYear As New Microsoft.Reporting.WinForms.ReportParameter
      paramYear.Name = "Year"
      paramYear.Values.Add(Val(dsHeader.Tables(0).Rows(0)("Year")))

      Dim params As New List(Of Microsoft.Reporting.WinForms.ReportParameter)


      'REPORT PARAMETERS
      params.Add(paramCompName)
      params.Add(paramYear)


      rptViewer.ReportViewer1.LocalReport.EnableExternalImages = True
      ' The data source name must match the dataset name defined in the report layout, or the
      ' report has no data.
      rptViewer.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("gblBudget_gblBudgetDtlPrint", dsBudgetDetails.Tables(0)))
      rptViewer.ReportViewer1.LocalReport.SetParameters(params)
      rptViewer.ShowInTaskbar = True
      rptViewer.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
      rptViewer.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
      rptViewer.ReportViewer1.ZoomPercent = 100
      rptViewer.ReportViewer1.RefreshReport()
      rptViewer.TopMost = True
      rptViewer.Show()

   End Sub

   ''' <summary>
   ''' Header checks for Save: the company id must be at least 1, the year must be set, an Edit
   ''' needs a loaded budget id, and the budget date must parse. On the first failure it warns,
   ''' focuses the control and exits, which returns False.
   ''' </summary>
   Private Function SaveValidation() As Boolean

      If Val(txtCompany.Tag) < 1 Then
         MsgBox("Please Enter the Company", vbCritical, Me.Text)
         txtCompany.Focus()
         Exit Function

      ElseIf Val(dtpkrYear.Text) = 0 Then
         MsgBox("Please Select the Year", vbCritical, Me.Text)
         dtpkrYear.Focus()
         Exit Function
      End If

      ' Edit saves need the id that BudgetHelp loaded. Without it, the service would receive
      ' BudgetId 0.
      If OpType = "Edit" Then
         If Val(dtpkrYear.Tag) = 0 Then
            MsgBox("Please Select the Budget Id", vbCritical, Me.Text)
            dtpkrYear.Focus()
            Exit Function

         End If
      End If


      If Not IsDate(DtPckBudgetDate.Text) Then
         MsgBox("Please Select the Budget date", vbCritical, Me.Text)
         DtPckBudgetDate.Focus()
         Exit Function

      End If

      Return True

   End Function

   ''' <summary>
   ''' Each ticked row needs nonzero buyer, merchandiser and country ids. The first gap is reported
   ''' with the cursor on that cell. At least one ticked row is also required, so an empty budget
   ''' can't be saved.
   ''' </summary>
   Private Function GridValidation() As Boolean
      With GridDetails
         Dim Tempflag As Boolean = False
         For i As Integer = 1 To .MaxRows
            .Row = i
            .Col = COLSEL
            If Not Val(Trim(.Text)) = 0 Then
               .Col = COLBUYER
               If Val(.CellTag) = 0 Then
                  MsgBox("Please select the Buyer", vbCritical, Me.Text)
                  .SetActiveCell(COLBUYER, i)
                  .Focus()
                  Exit Function
               End If
               .Col = COLMERCHANDISER
               If Val(.CellTag) = 0 Then
                  MsgBox("Please select the Merchandiser", vbCritical, Me.Text)
                  .SetActiveCell(COLMERCHANDISER, i)
                  .Focus()
                  Exit Function
               End If
               .Col = COLSALESCOUNTRY
               If Val(.CellTag) = 0 Then
                  MsgBox("Please select the Sales Country", vbCritical, Me.Text)
                  .SetActiveCell(COLSALESCOUNTRY, i)
                  .Focus()
                  Exit Function
               End If
               Tempflag = True
            End If
         Next

         ' No ticked row means nothing to save. The cursor goes to the first buyer cell.
         If Not Tempflag Then
            MsgBox("Please select atleast one Row", vbCritical, Me.Text)
            .SetActiveCell(COLBUYER, 1)
            .Focus()
            Exit Function
         End If
      End With

      Return True
   End Function

   ''' <summary>
   ''' Checks that every row holding a tick or any lookup id has all three of buyer, merchandiser
   ''' and country. The first missing one is reported and focused, and the function returns False.
   ''' </summary>
   Private Function GridMandatoryCheck() As Boolean
      With GridDetails
         GridMandatoryCheck = False
         Dim buyerId As Integer
         Dim merId As Integer
         Dim SalesCountryId As Integer
         For i As Integer = 1 To .MaxRows
            .Row = i
            .Col = COLSEL
            If Val(.Text) = 0 Or Not Val(.Text) = 0 Or .Text = "" Or .Text Is Nothing Then
               .Col = COLBUYER
               buyerId = Val(.CellTag)
               .Col = COLMERCHANDISER
               merId = Val(.CellTag)
               .Col = COLSALESCOUNTRY
               SalesCountryId = Val(.CellTag)
               .Col = COLSEL
               If Not Val(.Text) = 0 Or Not buyerId = 0 Or Not merId = 0 Or Not SalesCountryId = 0 Then
                  If buyerId = 0 Then
                     .Col = COLBUYER
                     MsgBox("Please select the Buyer", vbCritical, Me.Text)
                     .SetActiveCell(COLBUYER, i)
                     .Focus()
                     Exit Function
                  End If
                  If merId = 0 Then
                     .Col = COLMERCHANDISER
                     MsgBox("Please select the Merchandiser", vbCritical, Me.Text)
                     .SetActiveCell(COLMERCHANDISER, i)
                     .Focus()
                     Exit Function
                  End If
                  If SalesCountryId = 0 Then
                     .Col = COLSALESCOUNTRY
                     MsgBox("Please select the Sales Country", vbCritical, Me.Text)
                     .SetActiveCell(COLSALESCOUNTRY, i)
                     .Focus()
                     Exit Function
                  End If
               End If
            Else
               GridMandatoryCheck = True
            End If
         Next
      End With

   End Function

   ''' <summary>
   ''' Compares every pair of ticked rows by their buyer, merchandiser and country ids. For example,
   ''' if rows 2 and 7 carry the same three ids, row 7 is reported and focused.
   ''' </summary>
   Private Function gridDublicateValidation() As Boolean
      With GridDetails
         Dim buyerId As Integer
         Dim merId As Integer
         Dim SalesCountryId As Integer

         For i As Integer = 1 To .MaxRows
            .Row = i
            .Col = COLSEL
            If Not Val(.Text) = 0 Then
               .Col = COLBUYER
               buyerId = .CellTag
               .Col = COLMERCHANDISER
               merId = .CellTag
               .Col = COLSALESCOUNTRY
               SalesCountryId = .CellTag


               ' Only later rows are scanned, so each pair is compared once and the later row of a
               ' duplicate pair is the one highlighted.
               For j As Integer = i + 1 To .MaxRows
                  .Row = j
                  .Col = COLSEL
                  If Not Val(.Text) = 0 Then
                     .Col = COLBUYER
                     If Val(.CellTag) = buyerId Then
                        .Col = COLMERCHANDISER
                        If Val(.CellTag) = merId Then
                           .Col = COLSALESCOUNTRY
                           If Val(.CellTag) = SalesCountryId Then
                              MsgBox("Highlighted Row Duplicated", vbCritical, Me.Text)
                              gridDublicateValidation = False
                              .SetActiveCell(COLBUYER, j)
                              .Focus()
                              Exit Function
                           End If
                        End If
                     End If


                  End If

               Next
            End If

            ' True is set only when the loop reaches the last row without finding a duplicate.
            ' With zero grid rows the loop never runs, so the result is False and Save stops.
            If i = .MaxRows Then
               gridDublicateValidation = True
            End If

         Next

      End With

   End Function

End Class
