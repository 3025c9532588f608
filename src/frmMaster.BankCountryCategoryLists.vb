' Buyer-field shortcuts and a bank-selection panel for the master form, plus checklists of
' countries and categories and a track-changes history save. Me.Tag selects the record kind ("C",
' "B" or "G"), OpType selects new versus edit behaviour, and txtName.Tag holds the id of the
' current record used in every assignment query. Lookup lists are filled by sending SQL through
' WovenService.ExecuteQuery and turning the returned XML into a DataSet with GetDataSet. Clicking
' lblBankSelection shows the panel and loads lstView. ButtonOK then copies the checked banks into
' GridBankDetails, and the CellTag ids in the grids decide which entries the next list load leaves
' out.
Partial Public Class frmMaster
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Set to True whenever the bank panel is dismissed, through either ButtonOK or btnClose.
  ''' </summary>
  Dim BankSelected As Boolean

  Friend WithEvents PanelBankSelection As System.Windows.Forms.Panel
  Friend WithEvents lstView As System.Windows.Forms.ListView
  Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
  Friend WithEvents CountryListView As System.Windows.Forms.ListView
  Friend WithEvents GrdCategory As AxFPUSpreadADO.AxfpSpread
  Friend WithEvents CatListView As System.Windows.Forms.ListView

  ''' <summary>
  ''' Works only in buyer mode. Enter or F2 opens the buyer lookup while txtPanno.Tag is still 0,
  ''' meaning no buyer has been picked; once an id is held, the same keys move focus on to the cell
  ''' number.
  ''' </summary>
  Private Sub txtPanno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPanno.KeyDown
    If Me.Tag <> "B" Then Exit Sub

    If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
      If Val(txtPanno.Tag) = 0 Then
        BuyerHelp()
      Else
        txtCellNo.Focus()
      End If
    End If
  End Sub

  Private Sub lblPan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPan.Click
    If Me.Tag <> "B" Then Exit Sub
    If Val(txtPanno.Tag) = 0 Then
      BuyerHelp()
    End If
  End Sub

  ''' <summary>
  ''' Emptying the text resets the tag to 0, so the next Enter, F2 or label click opens the lookup
  ''' again instead of keeping a stale id.
  ''' </summary>
  Private Sub txtPanno_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPanno.KeyUp
    If Me.Tag <> "B" Then Exit Sub
    If txtPanno.Text.Trim.Length = 0 Then
      txtPanno.Tag = 0
    End If
  End Sub

  Private Sub ChkBuyerGrp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBuyerGrp.CheckedChanged

  End Sub

  Private Sub ChkBuyerGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBuyerGrp.Click
    SetBuyerGroup()
  End Sub
  ''' <summary>
  ''' With the box checked, the buyer group takes the current record's name and id tag, making the
  ''' record its own group; unchecking clears both text and tag so no old id stays behind.
  ''' </summary>
  Public Sub SetBuyerGroup()
    If ChkBuyerGrp.Checked = True Then
      TxtBuyerGrp.Text = txtName.Text
      TxtBuyerGrp.Tag = txtName.Tag
    Else
      TxtBuyerGrp.Text = ""
      TxtBuyerGrp.Tag = ""
    End If


  End Sub

  ''' <summary>
  ''' F2 is ignored while OpType is empty, so the group can only be picked during an operation.
  ''' </summary>
  Private Sub TxtBuyerGrp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyerGrp.KeyDown
    If e.KeyCode = Keys.F2 Then
      If OpType = "" Then
        Exit Sub
      End If
      GBuyerhelp()
    End If
  End Sub
  ''' <summary>
  ''' Opens the global buyer search. Only a result with Ret True overwrites the group text and id,
  ''' trimmed. If the search throws, the message is shown and the field is left as it was.
  ''' </summary>
  Public Sub GBuyerhelp()
    Dim objGHelp As New clsGblSearch
    Dim Buyer As clsGblSearch.BuyerType
    Buyer = New clsGblSearch.BuyerType
    Try
      Buyer = objGHelp.BuyerHelp("", False, 0)
    Catch ex As Exception
      Me.Cursor = Cursors.Default
      MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
      Exit Sub
    End Try

    If Buyer.Ret = True Then
      TxtBuyerGrp.Text = Trim(Buyer.Buyer)
      TxtBuyerGrp.Tag = Trim(Buyer.BuyerId)
    Else
      objGHelp = Nothing
      Buyer = Nothing
    End If
  End Sub

  Private Sub LblBuyGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblBuyGrp.Click
    ' Routes the label click through the F2 key handler so the OpType check still applies.
    Dim key As New KeyEventArgs(Keys.F2)
    TxtBuyerGrp_KeyDown(sender, key)
  End Sub

  Private Sub txtFaxNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFaxNo.KeyPress

  End Sub
  Private Sub txtFaxNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFaxNo.TextChanged

  End Sub
  Private Sub txtCellNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCellNo.KeyPress

  End Sub

  Private Sub txtCellNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCellNo.TextChanged

  End Sub
  Private Sub txtPin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPin.KeyPress
    ' CheckNumber's result becomes e.Handled, and True suppresses the typed character.
    Dim objGSearch As New clsGblSearch
    e.Handled = objGSearch.CheckNumber(txtPin.Text, 0, e)

  End Sub
  Private Sub txtContact_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtContact.KeyPress
    ' Keys that f_ValidKey rejects for class 2 are swallowed by setting Handled to True.
    e.Handled = IIf(f_ValidKey(Asc(e.KeyChar), 2) = False, True, False)

  End Sub
  Private Sub SplitContainer1_Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

  End Sub

  Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click


  End Sub

  Private Sub lblBankSelection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBankSelection.Click
    PanelBankSelection.Visible = True
    ' Only "Edit" loads with assignment flags; any other OpType, including empty, loads in "New"
    ' mode.
    If OpType = "Edit" Then
      LoadBanksinListView(OpType)
    Else
      LoadBanksinListView("New")

    End If
  End Sub
  ''' <summary>
  ''' Fills lstView with bank accounts, checking those already assigned. New mode selects 0 as
  ''' BankId, so every item starts unchecked. Edit mode left-joins tblBankAssignDtl on the current
  ''' record id, so an assigned bank comes back with a nonzero BankId and is checked.
  ''' </summary>
  Private Sub LoadBanksinListView(Optional ByVal mode As String = "New")
    Dim DsLvw As DataSet
    Dim sSql As String
    Dim strCondition, strCondition1, sXml As String
    Dim objCustomer As New WovenServ.WovenService()
    DsLvw = New DataSet
    strCondition = ""
    strCondition1 = ""
    ' Gathers the positive account ids held in column 1 of the bank grid as a comma list.
    With GridBankDetails
      If .MaxRows > 0 Then
        For iRow As Integer = 1 To .MaxRows
          .Row = iRow
          .Col = 1
          If Val(.CellTag) > 0 Then
            strCondition1 = strCondition1 & Val(.CellTag) & ","
          End If
        Next
      End If
    End With
    If strCondition1.Length > 0 Then
      ' Drops the trailing comma, for example "4,9," becomes "4,9".
      strCondition1 = Strings.Left(strCondition1, strCondition1.Length - 1)
      strCondition = strCondition & " And AccId not in(" & strCondition1 & ")"
    End If
    If mode = "New" Or OpType = "New" Then
      Select Case Me.Tag
        Case "C"
          strCondition = " AND Type='Company'"
        Case "B"
          strCondition = " AND Type='Buyer' "
        Case "G"
          ' For general records, txtType.Tag "A" lists buyer-type accounts and "U" or "S" lists
          ' factory accounts. Any other tag adds no Type filter, and every general case keeps only
          ' AccType 'B'.
          If txtType.Tag = "A" Then
            strCondition = " And Type='Buyer' "
          ElseIf txtType.Tag = "U" Or txtType.Tag = "S" Then
            strCondition = " And Type='Factory' "
          End If
          strCondition = strCondition & " And AccType='B' "
      End Select
      sSql = "select AccId,AccName,ShCode,Addr1,Addr2,Addr3,Area,City,State,Country,PinCode,Tel, " & _
             " Cell,Fax,Person,MailId,WebSite,STaxNo,CTaxNo,AreaCode,IACNo,SBINO,RegNo,UnitPerProd," & _
             " AccType,Type,STINNo,UnitPassword,SwiftCode,0 as BankId" & _
             " from tblGenMst where 1=1 " & strCondition & " Order by AccName"

    Else
      Select Case Me.Tag
        Case "C"
          strCondition = " AND Type='Company'"
        Case "B"
          strCondition = " AND Type='Buyer'  "
        Case "G"
          strCondition = "And Type='Factory' And AccType='B' "
      End Select
      If Me.Tag = "G" Then
        ' General records match assignments on GENID; the other kinds match on BuyerId. A
        ' txtName.Tag that is not numeric gives 0 through Val. Distinct removes duplicate rows
        ' that repeated assignment rows would produce.
        sSql = "select Distinct AccId,AccName,ShCode,Isnull(B.BankId,0) as BankId from tblGenmst G Left Outer join tblBankAssignDtl B" & _
               " on(G.AccId=B.BankId And B.GENID=" & Val(txtName.Tag) & ") Where 1=1 " & strCondition & " Order by AccName"
      Else
        sSql = "select Distinct AccId,AccName,ShCode,Isnull(B.BankId,0) as BankId from tblGenmst G Left Outer join tblBankAssignDtl B" & _
               " on(G.AccId=B.BankId And B.BuyerId=" & Val(txtName.Tag) & ") Where 1=1 " & strCondition & " Order by AccName"

      End If
    End If
    ' An empty result exits before the list is cleared, so whatever the list held before stays
    ' visible.
    sXml = objCustomer.ExecuteQuery(sSql).OuterXml
    DsLvw = GetDataSet(sXml, "")

    If DsLvw.Tables.Count = 0 Then
      Exit Sub
    End If
    If DsLvw.Tables(0).Rows.Count = 0 Then
      Exit Sub
    End If

    ' ListView.Clear removes the columns as well as the items, so the layout and the single column
    ' are rebuilt on each load.
    lstView.Clear()
    lstView.Items.Clear()
    lstView.ForeColor = Color.Red
    lstView.FullRowSelect = True
    lstView.GridLines = True
    lstView.AllowColumnReorder = True
    lstView.Bounds = New Rectangle(New Point(10, 10), New Size(300, 200))
    lstView.View = System.Windows.Forms.View.Details
    lstView.LabelEdit = True
    lstView.AllowColumnReorder = True
    lstView.CheckBoxes = True
    lstView.FullRowSelect = True
    lstView.GridLines = True
    lstView.Sorting = System.Windows.Forms.SortOrder.None

    ' A width of -2 sizes the column to its header text.
    lstView.Columns.Add("Bank Names", -2, HorizontalAlignment.Center)

    Dim ListItm As ListViewItem
    Dim sItem As String
    For i As Integer = 0 To DsLvw.Tables(0).Rows.Count - 1
      sItem = Trim(DsLvw.Tables(0).Rows(i).Item("AccName"))
      ListItm = New ListViewItem(sItem, 1)
      ListItm.Checked = False
      If Val(DsLvw.Tables(0).Rows(i).Item("BankId")) <> 0 Then
        ListItm.Checked = True
      End If
      ' Sub-item 1 carries AccId, which AddBankDetails reads back into the grid's CellTag.
      ListItm.SubItems.Add(DsLvw.Tables(0).Rows(i).Item("AccId"))
      lstView.Items.AddRange(New ListViewItem() {ListItm})
    Next
  End Sub
  ''' <summary>
  ''' Fills CountryListView from tblSalesCountryMst with every item unchecked. In buyer mode the
  ''' list is limited to active countries, and countries already in GridDetails are left out by
  ''' their CellTag ids.
  ''' </summary>
  Private Sub LoadCountryinListView(Optional ByVal mode As String = "New")
    Dim DsLvw As DataSet
    Dim sSql As String
    Dim strCondition, strCondition1, sXml As String
    Dim objCustomer As New WovenServ.WovenService()
    DsLvw = New DataSet
    strCondition = ""
    strCondition1 = ""
    With GridDetails
      If .MaxRows > 0 Then
        For iRow As Integer = 1 To .MaxRows
          .Row = iRow
          .Col = 1
          If Val(.CellTag) > 0 Then
            strCondition1 = strCondition1 & Val(.CellTag) & ","
          End If
        Next
      End If
    End With
    If mode = "New" Or OpType = "New" Then

      If Me.Tag = "B" Then
        strCondition = " AND Active='Y' "
        With GridDetails
          If .MaxRows > 0 Then
            Dim LCityID As String
            LCityID = ""
            ' The first row starts the list and each later row appends a comma and its id, so tags
            ' 3, 7 and 12 give "3,7,12". A tag that is not numeric contributes 0.
            For LRow As Integer = 1 To .MaxRows
              .Col = 1
              .Row = LRow
              If LRow = 1 Then
                LCityID = Val(.CellTag)
              ElseIf LRow <> 1 Then
                LCityID = LCityID & "," & Val(.CellTag)
              ElseIf LRow = GridDetails.MaxRows Then
                LCityID = LCityID & .CellTag & ","
                LCityID = Strings.Left(LCityID, -1)
              End If
            Next
            strCondition = strCondition & " AND CountryId Not in (" & LCityID & ")"
          End If
        End With

      End If
      sSql = "select CountryId,CountryName from tblSalesCountryMst where 1=1 " & strCondition
    End If
    sXml = objCustomer.ExecuteQuery(sSql).OuterXml
    DsLvw = GetDataSet(sXml, "")

    If DsLvw.Tables.Count = 0 Then
      Exit Sub
    End If
    If DsLvw.Tables(0).Rows.Count = 0 Then
      Exit Sub
    End If

    CountryListView.Clear()
    CountryListView.Items.Clear()
    CountryListView.ForeColor = Color.Red
    CountryListView.FullRowSelect = True
    CountryListView.GridLines = True
    CountryListView.AllowColumnReorder = True
    CountryListView.Bounds = New Rectangle(New Point(10, 10), New Size(300, 200))
    CountryListView.View = System.Windows.Forms.View.Details
    CountryListView.LabelEdit = True
    CountryListView.AllowColumnReorder = True
    CountryListView.CheckBoxes = True
    CountryListView.FullRowSelect = True
    CountryListView.GridLines = True
    CountryListView.Sorting = System.Windows.Forms.SortOrder.None

    CountryListView.Columns.Add("Country", -2, HorizontalAlignment.Center)

    Dim ListItm As ListViewItem
    Dim sItem As String
    For i As Integer = 0 To DsLvw.Tables(0).Rows.Count - 1
      sItem = Trim(DsLvw.Tables(0).Rows(i).Item("CountryName"))
      ListItm = New ListViewItem(sItem, 1)
      ListItm.Checked = False
      ' Both branches leave the item unchecked, so countries always arrive unchecked whatever
      ' their id.
      If Val(DsLvw.Tables(0).Rows(i).Item("CountryId")) <> 0 Then
        ListItm.Checked = False
      End If
      ListItm.SubItems.Add(DsLvw.Tables(0).Rows(i).Item("CountryId"))
      CountryListView.Items.AddRange(New ListViewItem() {ListItm})
    Next
  End Sub
  ''' <summary>
  ''' Same pattern as the country list, reading tblCatmst into CatListView. Categories already in
  ''' GrdCategory are left out only for general records.
  ''' </summary>
  Private Sub LoadCategoryinListView(Optional ByVal mode As String = "New")
    Dim DsLvw As DataSet
    Dim sSql As String
    Dim strCondition, strCondition1, sXml As String
    Dim objCustomer As New WovenServ.WovenService()
    DsLvw = New DataSet
    strCondition = ""
    strCondition1 = ""
    With GrdCategory
      If .MaxRows > 0 Then
        For iRow As Integer = 1 To .MaxRows
          .Row = iRow
          .Col = 1
          If Val(.CellTag) > 0 Then
            strCondition1 = strCondition1 & Val(.CellTag) & ","
          End If
        Next
      End If
    End With

    If mode = "New" Or OpType = "New" Then

      If Me.Tag = "G" Then

        strCondition = ""
        With GrdCategory
          If .MaxRows > 0 Then
            Dim LCityID As String
            LCityID = ""
            ' Builds the id list of existing category rows the same way, for example 2 and 5 give
            ' "2,5", and that list becomes the NOT IN filter.
            For LRow As Integer = 1 To .MaxRows
              .Col = 1
              .Row = LRow
              If LRow = 1 Then
                LCityID = Val(.CellTag)
              ElseIf LRow <> 1 Then
                LCityID = LCityID & "," & Val(.CellTag)
              ElseIf LRow = GridDetails.MaxRows Then
                LCityID = LCityID & .CellTag & ","
                LCityID = Strings.Left(LCityID, -1)
              End If
            Next
            strCondition = " AND CatId Not in (" & LCityID & ")"

          End If
        End With

      End If
      sSql = " select CatId, CatDesc  from tblCatmst where 1=1 " & strCondition
    End If

    sXml = objCustomer.ExecuteQuery(sSql).OuterXml
    DsLvw = GetDataSet(sXml, "")

    If DsLvw.Tables.Count = 0 Then
      Exit Sub
    End If
    If DsLvw.Tables(0).Rows.Count = 0 Then
      Exit Sub
    End If

    CatListView.Clear()
    CatListView.Items.Clear()
    CatListView.ForeColor = Color.Red
    CatListView.FullRowSelect = True
    CatListView.GridLines = True
    CatListView.AllowColumnReorder = True
    CatListView.Bounds = New Rectangle(New Point(10, 10), New Size(300, 200))
    CatListView.View = System.Windows.Forms.View.Details
    CatListView.LabelEdit = True
    CatListView.AllowColumnReorder = True
    CatListView.CheckBoxes = True
    CatListView.FullRowSelect = True
    CatListView.GridLines = True
    CatListView.Sorting = System.Windows.Forms.SortOrder.None

    CatListView.Columns.Add("Category", -2, HorizontalAlignment.Center)

    Dim ListItm As ListViewItem
    Dim sItem As String
    For i As Integer = 0 To DsLvw.Tables(0).Rows.Count - 1
      ' Items are keyed by CatDesc text, and sub-item 1 holds CatId for later use.
      sItem = Trim(DsLvw.Tables(0).Rows(i).Item("CatDesc"))
      ListItm = New ListViewItem(sItem, 1)
      ListItm.Checked = False
      If Val(DsLvw.Tables(0).Rows(i).Item("CatId")) <> 0 Then
        ListItm.Checked = False
      End If
      ListItm.SubItems.Add(DsLvw.Tables(0).Rows(i).Item("CatId"))
      CatListView.Items.AddRange(New ListViewItem() {ListItm})
    Next
  End Sub

  Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
    ' Hides the panel without copying the checks, so GridBankDetails keeps its earlier rows.
    PanelBankSelection.Visible = False
    BankSelected = True
  End Sub

  Private Sub lblSwiftCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSwiftCode.Click

  End Sub
  ''' <summary>
  ''' Chooses the history form id from the record kind: 7 for company, 8 for buyer and 9 for
  ''' general, with the record name as the comment. Any other Tag leaves those values as they were.
  ''' Every History_ value is set before Common.SaveHistory is called.
  ''' </summary>
  Private Sub HistorySave()

    'Standard master track changes
    Select Case Me.Tag
      Case "C"
        History_Form_Id = 7
        History_Transaction_Comments = "Company : " & Trim(txtName.Text)
      Case "B"
        History_Form_Id = 8
        History_Transaction_Comments = "Buyer : " & Trim(txtName.Text)
      Case "G"
        History_Form_Id = 9
        History_Transaction_Comments = "General : " & Trim(txtName.Text)
    End Select

    History_Transaction_Type = OpType
    ' Convert.ToString turns a Nothing tag into an empty string, and the text is cut to its first
    ' 200 characters.
    History_TrackChanges = Strings.Left(Trim(Convert.ToString(LabelTrackChanges.Tag)), 200)

    Common.SaveHistory()
  End Sub
  Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
    ' Each click replaces the stored text, and cancelling the InputBox stores an empty string.
    LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
  End Sub
  Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
    ' The checks are copied into the grid before the panel is hidden.
    AddBankDetails()
    PanelBankSelection.Visible = False
    BankSelected = True
  End Sub
  ''' <summary>
  ''' Rebuilds GridBankDetails from scratch, adding one row per checked item with the bank name as
  ''' text and its AccId as CellTag. With 5 items where the 2nd and 4th are checked, the grid ends
  ''' with 2 rows, and with nothing checked it ends empty.
  ''' </summary>
  Private Sub AddBankDetails()
    Dim iCount As Integer
    Try
      GridBankDetails.MaxRows = 0
      For iCount = 0 To lstView.Items.Count - 1
        If lstView.Items(iCount).Checked = True Then
          With GridBankDetails
            .MaxRows = .MaxRows + 1
            .Row = .MaxRows
            .Col = 1
            .Text = Trim(lstView.Items(iCount).Text)
            .CellTag = Val(lstView.Items(iCount).SubItems.Item(1).Text)
          End With
        End If
      Next
    Catch ex As Exception
      Me.Cursor = Cursors.Default
      MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
      Exit Sub
    End Try
  End Sub
  ''' <summary>
  ''' Loads the countries assigned to the current buyer, matched on txtName.Tag, into GridDetails:
  ''' one row per country, with the name as text and CountryId as CellTag. Those tags are the ids
  ''' that LoadCountryinListView later leaves out. With no rows found, the grid is left unchanged.
  ''' </summary>
  Private Sub LoadCountryinGrid(ByVal Accid As Long)
    Dim dsCountry As DataSet
    Dim sSql As String
    Dim strCondition, strCondition1, sXml As String
    Dim objWoven As New WovenServ.WovenService()
    dsCountry = New DataSet
    strCondition = ""
    strCondition1 = ""
    sSql = "select Distinct CA.CountryId,Countryname from tblCountryAssignDtl CA" & _
           " inner  join tblSalesCountryMst CS" & _
           " on(CA.CountryId=CS.CountryId And CA.BuyerId=" & Val(txtName.Tag) & ") Where 1=1 " & strCondition
    sXml = objWoven.ExecuteQuery(sSql).OuterXml
    dsCountry = GetDataSet(sXml, "")
    If dsCountry.Tables.Count = 0 Then
      Exit Sub
    End If
    If dsCountry.Tables(0).Rows.Count = 0 Then
      Exit Sub
    End If
    GridDetails.MaxRows = dsCountry.Tables(0).Rows.Count
    For i As Integer = 0 To dsCountry.Tables(0).Rows.Count - 1
      With GridDetails
        .Row = i + 1
        .Col = 1
        .Text = dsCountry.Tables(0).Rows(i).Item("CountryName")
        .CellTag = dsCountry.Tables(0).Rows(i).Item("CountryId")
      End With
    Next
  End Sub
End Class
