''' <summary>
''' Maintains a table that maps buyers to countries through a remote query service, shown in a
''' spreadsheet grid where column 1 holds the buyer name in Text and the buyer id in CellTag, and
''' column 2 holds the country. Init resets the toolbar and mode, empties and locks the grid, then
''' Retrieve queries the joined rows and Load_Grid writes them into the grid. Edit unlocks the grid,
''' and the add and remove buttons and the key lookups then change rows. Save on the toolbar runs
''' GridValid and then Save, which replaces the whole table with the grid's rows, and on success
''' Init reloads it. OpType and the rcount and DT fields are shared between these handlers.
''' </summary>
Public Class FrmCountryMapping
  Dim intHlpcolor As Color = color.FromArgb(247, 254, 214)
  ''' <summary>
  ''' Grid column indexes are 1-based; COLBuyer's cells carry the display name in Text and the
  ''' numeric buyer id in CellTag.
  ''' </summary>
  Private Const COLBuyer As Integer = 1
  Private Const COLCountry As Integer = 2
  ''' <summary>
  ''' Holds "" after Init and "Edit" after the Edit button; the add and remove row handlers act only
  ''' when it is "Edit".
  ''' </summary>
  Private OpType As String
  Dim DsDel As New DataSet("DSdel")
  Private CurrentYear As String
  ''' <summary>
  ''' Loop counter shared by Save and GridValid; RowValid's parameter of the same name shadows it.
  ''' </summary>
  Dim rcount As integer
  ''' <summary>
  ''' Rebuilt by Retrieve with a single HolidayId column; btColorSub appends the ids of removed
  ''' rows, and Delete sends it wrapped in DsDel.
  ''' </summary>
  DIM DT As New DataTable
  DIM DR As DataRow
  Dim chk As Integer = 0
  Private Sub Ena_Dis(ByVal Ena As Boolean)
    grddetails.Enabled = Ena
  End Sub
  Private Sub ClearGrid()
    ' Setting MaxRows to 0 discards every row, so the next line leaves ten blank rows rather than
    ' keeping old contents.
    grddetails.MaxRows = 0
    grddetails.MaxRows = 10
  End Sub
  Private Sub Init()
    ' The order matters: the mode is cleared and the grid locked before Retrieve refills it, so a
    ' reload always starts in view mode.
    Me.OpType = ""
      modCommon.ToolbarWhenEditOrExit(tbrGeneral)
      CheckBox1.Checked = False
      ClearGrid()
      Ena_Dis(False)
      LabelDisplay()
      Retrieve()
  End Sub
  Private Sub FrmHolidayMst_Load(ByVal sender As System.Object, ByVal e As _
      System.EventArgs) Handles MyBase.Load
      Init()
  End Sub
  ''' <summary>
  ''' Sends a delete of every stored mapping, then one insert for each grid row that RowValid
  ''' accepts. On an exception the catch shows the message and the function ends without Return, so
  ''' it yields False.
  ''' </summary>
  Private Function Save() As Boolean
    Dim DsTemp As New DataSet
    'delete all recordes and insert all again
      Dim Str, ds1 As String
      Dim BuyerId As Integer
      Dim Oservice As New WovenServ.WovenService
      Try
      Str = "dELETE FROM TblCountryMapping"
      ds1 = oservice.ExecuteQuery(str).outerxml
      With grddetails
        For rcount = 1 To .MaxRows
          If RowValid(rcount) Then
            Dim Country As String
            .Row = rcount
            .Col = COLBuyer
            ' GridValid has already rejected rows whose tag is 0, so each row reaching this point
            ' carries a real buyer id.
            BuyerId = Val(.CellTag)
            .Col = COLCountry
            Country = Trim(.Text)
            Dim dsl As New DataSet
            Dim obj As New Wovenserv.wovenservice
            Dim str1, dsml As String
            ' Single quotes in the country are doubled for the SQL literal, e.g. Cote d'Ivoire
            ' becomes 'Cote d''Ivoire'.
            str1 = " Insert into TblCountryMapping(BuyerId,Country) Values (" & BuyerId & ",'" & Replace(Country, "'", "''") & "')"
            dsml = Oservice.ExecuteQuery(str1).outerxml
          End If
        Next
      End With
          MsgBox("Records Added", MsgBoxStyle.Information, Me.Text)
          Return True
      Catch Excep As Exception
          MsgBox(Excep.Message, MsgBoxStyle.Critical, Me.Text)
      End Try
  End Function
  Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
      With e.Button
          Select Case .Tag
              Case "Save"
                  ' Save runs only when every grid row passes GridValid, so the table is never
                  ' emptied because of a row that would be rejected.
                  If GridValid() = False Then Exit Sub
                  If Not Save() Then Exit Sub
                  ' Init reloads from the server, so the grid shows what was actually stored. A failed
                  ' save keeps the grid as it is, so Save can be pressed again.
                  Init()
              Case "Edit"
                  Me.OpType = "Edit"
                  modCommon.ToolbarWhenAdd(tbrGeneral)
                  Ena_Dis(True)
                  ' DataRowCnt counts rows holding data, so the blank padding rows from Load_Grid
                  ' are dropped; otherwise GridValid, which checks each row up to MaxRows, would
                  ' reject them. The cursor then moves to column 1 of the last row.
                  grddetails.MaxRows = grddetails.DataRowCnt
                  grddetails.SetActiveCell(1, grddetails.MaxRows)
                  grddetails.Focus()
              Case "Mode"
                  Init()
              Case "Exit"
                  Me.Close()
          End Select
      End With
  End Sub
  Private Sub Retrieve()
        DT = New DataTable("TblCountryMapping")
        DT.Columns.Add("HolidayId", Type.GetType("System.Int32"))
        Dim dss As New DataSet
        Dim Str1, ds1 As String
        Dim OService As New wovenserv.wovenservice
        ' The inner join with BuyAgent supplies the buyer name; a mapping whose BuyerId has no
        ' BuyAgent row is not returned and so is not shown.
        Str1 = "select sa1.BuyerId,sa3.Buyer,sa1.Country from TblCountryMapping as sa1,BuyAgent as sa3 where sa3.BuyerId=sa1.BuyerId order by Mapid asc"
        ds1 = OService.ExecuteQuery(Str1).outerxml
        ' Converts the service's XML reply into a DataSet; a reply with no table leads Load_Grid
        ' to just clear the grid.
        dss = modCommon.GetDataSet(ds1, "")
        Load_Grid(dss)
  End Sub
  Private Sub Load_Grid(ByVal WoDs As DataSet)
      If WoDs.Tables.Count = 0 Then
          ClearGrid()
          Exit Sub
      End If
      Dim intRCnt As Long
      Dim DR As DataRow
      ' The grid gets one row per result with at least 10, e.g. 3 results give 10 rows with 7
      ' blank, and 15 results give 15.
      grddetails.MaxRows = WoDs.Tables(0).Rows.Count
      If grddetails.MaxRows < 10 Then
          grddetails.MaxRows = 10
      End If
      For intRCnt = 0 To WoDs.Tables(0).Rows.Count - 1
          DR = WoDs.Tables(0).Rows(intRCnt)
          ' DataTable rows are 0-based while grid rows start at 1.
          grddetails.Row = intRCnt + 1
          grddetails.Col = 1
          grddetails.Text = Trim(DR("Buyer"))
          grddetails.CellTag = Val(DR("BuyerId"))
          grddetails.Col = 2
          grddetails.Text = Trim(DR("Country"))
          DR = Nothing
      Next
  End Sub
  Private Sub TxtYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
  End Sub
  Private Sub LabelDisplay()
  End Sub
  ''' <summary>
  ''' Stops at the first row missing a buyer id or a country, shows a message, moves focus to that
  ''' cell and returns False; only a full pass returns True.
  ''' </summary>
  Private Function GridValid() As Boolean
      rcount = 0
      With grddetails
        For rcount = 1 To .MaxRows
          .Row = rcount
          .Col = COLBuyer
          If Val(.CellTag) = 0 Then
            MsgBox("Select Buyer Name", MsgBoxStyle.Critical, Me.Text)
            .Action = FPSpreadADO.ActionConstants.ActionActiveCell
            .SetActiveCell(COLBuyer, rcount)
            grddetails.Focus()
            Exit Function
          End If
          .Row = rcount
          .Col = COLCountry
          If Len(Trim(.Text)) = 0 Then
            MsgBox("Select Country Name", MsgBoxStyle.Critical, Me.Text)
            .Action = FPSpreadADO.ActionConstants.ActionActiveCell
            .SetActiveCell(COLCountry, rcount)
            grddetails.Focus()
            Exit Function
          End If
        Next
      End With
      ' The loop above does nothing when MaxRows is 0, so an empty grid is caught here instead.
      If grddetails.MaxRows = 0 Then
          MessageBox.Show("Select Atleast One Country Mapping Details To Save.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Exit Function
      End If
      Return True
  End Function
  ''' <summary>
  ''' True when either column has text; otherwise the function ends without Return and yields False,
  ''' so Save skips fully blank rows.
  ''' </summary>
  Private Function RowValid(ByVal rcount As Integer) As Boolean
      Dim Str As String
      With grddetails
          .Row = rcount
          .Col = COLBuyer
          Str = Trim(.Text)
          .Col = COLCountry
          Str = Str & Trim(.Text)
      End With
      If Len(Trim(Str)) <> 0 Then
          Return True
      End If
  End Function
  Private Sub grddetails_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles grddetails.KeyDownEvent
      Dim Ghelp As New clsGblSearch
      ' Key codes 13 and 113 are Enter and F2; either opens a lookup dialog for the active cell.
      If e.keyCode = 13 Or e.keyCode = 113 Then
          With grddetails
              Dim ItemHlp As clsGblSearch.BuyerType
              Dim ItemHlp1 As clsGblSearch.CountryType
              Dim Cbobj As String
              Dim sql As String
              Dim i As Integer
              .Row = .ActiveRow
              Select Case .ActiveCol
                  Case COLBuyer
                      .Row = .ActiveRow
                      .Col = COLBuyer
                      ' A cell that already has an id is left alone; KeyUp clears the id when the
                      ' text is erased, which makes the lookup available again.
                      If Val(.CellTag) <> 0 Then Exit Sub
                      .Row = .ActiveRow
                      .Col = COLBuyer
                      Dim str1 As String
                      ' Unless CheckBox1 is checked, the ids already in the grid are gathered into
                      ' an exclusion filter, e.g. tags 4 and 9 give " And BuyerId Not in (4,9)".
                      ' sql starts as Nothing, which concatenates as an empty string.
                      If Not CheckBox1.Checked Then

                          str1 = ""

                          For i = COLBuyer To .MaxRows
                              .Row = i
                              .Col = COLBuyer
                              If Val(.CellTag) <> 0 Then
                                  str1 = str1 & Val(.CellTag) & ","
                              End If
                          Next
                          If Len(Trim(str1)) > 0 Then
                              ' Drops the trailing comma left by the loop.
                              str1 = Microsoft.VisualBasic.Left(str1, str1.Length - 1)
                              sql = sql & " And BuyerId Not in (" & str1 & ")"
                          End If
                          .Row = .ActiveRow
                          .Col = COLBuyer

                      End If
                      ItemHlp = Ghelp.BuyerHelpnew(Trim(.Text), True, 0, sql)
                      ' A confirmed choice writes the name and id into the cell; a cancelled one
                      ' returns focus to the same cell and leaves it unchanged.
                      If ItemHlp.Ret = True Then
                          .Row = .ActiveRow
                          .Col = COLBuyer
                          .Text = Trim(ItemHlp.Buyer)
                          .CellTag = Val(ItemHlp.BuyerId)
                      Else
                          .SetActiveCell(.ActiveCol, .Row)
                          grddetails.Focus()
                          Exit Sub
                      End If
                  Case COLCountry
                      .Row = .ActiveRow
                      .Col = .ActiveCol
                      ' Same guard as the buyer column; here CellTag receives the CountryId from
                      ' the lookup.
                      If Val(.CellTag) <> 0 Then Exit Sub
                      .Row = .ActiveRow
                      .Col = COLCountry
                      ItemHlp1 = Ghelp.CountryMasternew1(Cbobj, "Country Master", Trim(.Text), 0)
                      If ItemHlp1.Ret = True Then
                          .Row = .ActiveRow
                          .Col = COLCountry
                          .Text = Trim(ItemHlp1.Country)
                          .CellTag = Val(ItemHlp1.CountryId)
                      End If
              End Select
          End With
      End If
  End Sub

  Private Sub grddetails_Change(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_ChangeEvent) Handles grddetails.Change
  End Sub

  Private Sub btnColorAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorAdd.Click
    ' Only in edit mode: the grid grows by one and a blank row is inserted below the active row,
    ' which then becomes the active cell.
    If OpType = "Edit" Then
     With grddetails
      .MaxRows = .MaxRows + 1
      .InsertRows(.ActiveRow + 1, 1)
      .SetActiveCell(1, .ActiveRow + 1)
      .Focus()
    End With
    End If
  End Sub
  Private Sub btColorSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btColorSub.Click
      ' Ignored outside edit mode or on an empty grid.
      If Me.OpType <> "Edit" Or grddetails.MaxRows = 0 Then
          Exit Sub
      End If
      grddetails.Row = grddetails.ActiveRow
      grddetails.Col = 1
      ' A row without a buyer id is just deleted; a row with one first has that id added to DT,
      ' and chk counts those removals.
      If Val(grddetails.CellTag) = 0 Then
          With grddetails
              Delete_Row((.ActiveRow), grddetails, 1)
              .MaxRows = .MaxRows - 1
              .SetActiveCell(1, .MaxRows)
              .Focus()
          End With
          Exit Sub
      Else
          chk += 1
          With grddetails
              .Row = .ActiveRow
              .Col = 1
              DR = DT.NewRow
              DR("HolidayId") = Val(.CellTag)
              DT.Rows.Add(DR)

              Delete_Row((.ActiveRow), grddetails, 1)
              .MaxRows = .MaxRows - 1
              .SetActiveCell(1, .MaxRows)
              .Focus()
          End With
      End If
  End Sub
  Private Sub Delete()
      ' DT is attached to DsDel only for this call.
      DsDel.Tables.Add(DT)
      Try
          Dim msg As String
          Dim obj As New WovenServ.WovenService
          msg = obj.PayHolidayDelete(GetXMLDoc(DsDel))
          obj = Nothing
          ' A non-blank reply from the service is treated as an error message and shown.
          If Len(Trim(msg)) <> 0 Then
              MsgBox(msg, MsgBoxStyle.Critical, Me.Text)
              Exit Sub
          End If
      Catch ex As Exception
          MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
      Finally
          ' Detaching DT here lets the next call add it to DsDel again, since a DataTable can
          ' belong to only one DataSet at a time.
          DsDel.Tables.Clear()
      End Try
  End Sub

  Private Sub FrmHolidayMst_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
      ' Function keys act as shortcuts to toolbar buttons by position and only fire when that
      ' button is visible, so they follow the toolbar state set by Init and Edit.
      If e.KeyCode = Keys.F1 Then Dim newList As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0)) : If tbrGeneral.Buttons(0).Visible = True Then tbrGeneral_ButtonClick(sender, newList)
      If e.KeyCode = Keys.F3 Then Dim newList As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1)) : If tbrGeneral.Buttons(1).Visible = True Then tbrGeneral_ButtonClick(sender, newList)

      If e.KeyCode = Keys.F5 Then Dim newList As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5)) : If tbrGeneral.Buttons(5).Visible = True Then tbrGeneral_ButtonClick(sender, newList)
      If e.KeyCode = Keys.F6 Then Dim newList As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2)) : If tbrGeneral.Buttons(2).Visible = True Then tbrGeneral_ButtonClick(sender, newList)
      If e.KeyCode = Keys.F8 Then Dim newList As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7)) : If tbrGeneral.Buttons(7).Visible = True Then tbrGeneral_ButtonClick(sender, newList)
      If e.KeyCode = Keys.F9 Then Dim newList As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4)) : If tbrGeneral.Buttons(4).Visible = True Then tbrGeneral_ButtonClick(sender, newList)
      If e.KeyCode = Keys.F2 Then Dim newList As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8)) : If tbrGeneral.Buttons(8).Visible = True Then tbrGeneral_ButtonClick(sender, newList)
  End Sub

  Private Sub HistorySave()
  End Sub
  Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
  End Sub
 ''' <summary>
 ''' Erasing a cell's text also clears its CellTag, so the KeyDown lookup runs again and GridValid
 ''' reports the missing buyer.
 ''' </summary>
 Private Sub grddetails_KeyUpEvent(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyUpEvent) Handles grddetails.KeyUpEvent
    With grddetails
      Select Case .ActiveCol
        Case COLBuyer
          .Row = .ActiveRow
          .Col = 1
          If .Text = "" Then
            .CellTag = ""
          End If
        Case COLCountry
          .Row = .ActiveRow
          .Col = 2
          If .Text = "" Then
            .CellTag = ""
          End If
      End Select
    End With
  End Sub
End Class
