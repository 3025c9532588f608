' Builds the filtered search for the lookup dialog, turns the header fields and the grdUser task
' grid into three DataTables (header, one row per task, one row per assigned user of each task),
' and checks the form before that. The grid is read by column: column 2's CellTag holds a task's
' TrackId and a zero there marks an unused row, column 5's CellTag holds the id that task depends
' on, column 6's CellTag holds comma-separated user ids and column 13 holds matching
' comma-separated day counts. ACCEPTID, ReturnId and CircularRefExists share the DEPID array as a
' visited list while following a dependency chain.
Imports System.Xml
Partial Public Class frmShedTA
    Inherits System.Windows.Forms.Form

    Public Sub TAHelp()
        ' Fills the shared column name, caption and width arrays (ten entries, indexes 0 to 9),
        ' one entry per column of the select built below.
        ReDim StrColName(9) : ReDim StrColCap(9) : ReDim StrColWidth(9)

        StrColName(0) = "TANO" : StrColCap(0) = "CP. No" : StrColWidth(0) = 50
        StrColName(1) = "TADt" : StrColCap(1) = "CP. DATE" : StrColWidth(1) = 80
        StrColName(2) = "Company" : StrColCap(2) = "Company" : StrColWidth(2) = 100
        StrColName(3) = "Buyer" : StrColCap(3) = "Buyer" : StrColWidth(3) = 150
        StrColName(4) = "Garment" : StrColCap(4) = "Garment" : StrColWidth(4) = 150
        StrColName(5) = "Season" : StrColCap(5) = "Season" : StrColWidth(5) = 150
        StrColName(6) = "Country" : StrColCap(6) = "Country" : StrColWidth(6) = 100
        StrColName(7) = "OrderNo" : StrColCap(7) = "Order No" : StrColWidth(7) = 100
        StrColName(8) = "Style" : StrColCap(8) = "Style" : StrColWidth(8) = 100
        StrColName(9) = "Refernce" : StrColCap(9) = "Refernce" : StrColWidth(9) = 100

        ' Each filter field with a non-zero Tag adds one "And" clause, so with company 3 and buyer
        ' 7 this becomes "And A.COMPANYID = 3 And A.Buyerid= 7" and is appended after the fixed
        ' join conditions.
        Dim condt As String = ""

        If Val(txtCompany.Tag) <> 0 Then condt = "And   A.COMPANYID = " & txtCompany.Tag.ToString

        If Val(txtBuyer.Tag) <> 0 Then condt &= " And " : condt &= " A.Buyerid= " & txtBuyer.Tag.ToString


        If Val(txtGarDesc.Tag) <> 0 Then condt &= " And " : condt &= "   A.GarmentID =" & txtGarDesc.Tag.ToString

        If Val(txtCountry.Tag) <> 0 Then condt &= " And " : condt &= "  A.countryid =" & txtCountry.Tag.ToString

        If Val(txtSeason.Tag) <> 0 Then condt &= " And " : condt &= "   A.SeasonID =" & txtSeason.Tag.ToString

        ' The style is matched as a literal, with single quotes doubled so a style such as O'Neil
        ' stays inside the quoted SQL string.
        If Trim(txtStyle.Text) <> "" Then condt &= " And " : condt &= "   A.Style = '" & Replace(Trim(txtStyle.Text), "'", "''") & "'"
        ' One Closed clause is always added, so the lookup lists either closed or open records,
        ' never both.
        If Me.cbClosed.Checked = True Then
            condt = condt & "  and A.Closed = 'Y'"
        Else
            condt = condt & "  and A.Closed = 'N'"
        End If

        HelpQry = " Select a.TANo ,Convert(varchar(10),a.TADt,103) ,b.cOMPANY , c.Buyer , D.Garment,E.Season, F.Country ,a.OrderNo ,a.Style   ,a.Reference     From tbltahdr A ,tblcompANYmst  B, tblbuyermst  C ,tblGarmentMst D, tblSeasonMst E  , tblCountrymst F where  B.Companyid = A.CompanyID and A.BuyerID = C.BuyerID AND D.GarmentID = A.GarmentID AND E.SeasonID =A.SeasonID and a.Countryid = f.Countryid " & condt & "  ORDER BY a.tano DESC "

        Dim objhelp As New frmHelp
        If objhelp.PopulateControls(0, "CP.No Description", 1, "", True) = True Then
            Dim drslt As DialogResult
            drslt = objhelp.ShowDialog
            ' Any result other than OK leaves without loading a record.
            If drslt <> Windows.Forms.DialogResult.OK Or drslt = Windows.Forms.DialogResult.None Then
                Exit Sub
            End If
        End If

        ' HelpDT is read after the dialog; when it is empty nothing is loaded, otherwise the TANO
        ' of its first row becomes the current number and Display loads it.
        If HelpDT.Rows.Count = 0 Then Exit Sub

        txtSampNo.Text = HelpDT.Rows(0).Item("TANO")


        Call Display()

    End Sub

    ''' <summary>
    ''' Column names match the header table fields; dates are held as formatted strings rather than
    ''' Date values.
    ''' </summary>
    Public Function CreateHeaderTable() As DataTable

        Dim dt As DataTable
        dt = New DataTable("tblTAhdr")

        With dt
            .Columns.Add("TANo", Type.GetType("System.Int32"))
            .Columns.Add("TADt", Type.GetType("System.String"))
            .Columns.Add("CompanyId", Type.GetType("System.Int32"))
            .Columns.Add("BuyerId", Type.GetType("System.Int32"))
            .Columns.Add("OrderNo", Type.GetType("System.String"))
            .Columns.Add("Style", Type.GetType("System.String"))
            .Columns.Add("Type", Type.GetType("System.String"))
            .Columns.Add("Reference", Type.GetType("System.String"))
            .Columns.Add("RefId", Type.GetType("System.Int32"))
            .Columns.Add("RefDt", Type.GetType("System.String"))
            .Columns.Add("GarmentId", Type.GetType("System.Int32"))
            .Columns.Add("SeasonId", Type.GetType("System.Int32"))
            .Columns.Add("UserId", Type.GetType("System.Int32"))
            .Columns.Add("CountryId", Type.GetType("System.Int32"))
            .Columns.Add("Closed", Type.GetType("System.String"))
            .Columns.Add("ExcludeSun", Type.GetType("System.String"))
            .Columns.Add("TemplateDays", Type.GetType("System.Int32"))
            .Columns.Add("PlanType", Type.GetType("System.String"))

        End With
        Return dt
    End Function

    ''' <summary>
    ''' One row per task. DependentId holds the TrackId of the task it depends on, or 0 when it has
    ''' none.
    ''' </summary>
    Public Function CreateDetailTable() As DataTable

        Dim dt As DataTable
        dt = New DataTable("tbltadtl")

        With dt
            .Columns.Add("TANo", Type.GetType("System.Int32"))
            .Columns.Add("TASlNo", Type.GetType("System.Int32"))
            .Columns.Add("TrackId", Type.GetType("System.Int32"))
            .Columns.Add("PlannedDt", Type.GetType("System.String"))
            .Columns.Add("Purpose", Type.GetType("System.String"))
            .Columns.Add("LeadDays", Type.GetType("System.Int32"))
            .Columns.Add("DependentId", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
            .Columns.Add("MarkRow", Type.GetType("System.String"))

        End With
        Return dt
    End Function

    ''' <summary>
    ''' One row per assigned user of a task. TASlNo ties each row to a detail row and SlNo counts
    ''' the users within that task.
    ''' </summary>
    Public Function CreateUserDetailTable() As DataTable

        Dim dt As DataTable
        dt = New DataTable("tblTAUserDtl")
        With dt
            .Columns.Add("TANo", Type.GetType("System.Int32"))
            .Columns.Add("TASlNo", Type.GetType("System.Int32"))
            .Columns.Add("SlNo", Type.GetType("System.Int32"))
            .Columns.Add("UserId", Type.GetType("System.Int32"))
            .Columns.Add("ActualDt", Type.GetType("System.String"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
            .Columns.Add("Status", Type.GetType("System.String"))
            .Columns.Add("Days", Type.GetType("System.Int32"))
            .Columns.Add("Snoozeallowed", Type.GetType("System.Int32"))
            .Columns.Add("CancelAll", Type.GetType("System.Int32"))
            .Columns.Add("Completed", Type.GetType("System.Int32"))

        End With
        Return dt
    End Function

    Public Sub LoadHeaderValues(ByRef dt As DataTable)
        Dim dr As DataRow
        dr = dt.NewRow
        ' In New mode TANo is 0, otherwise it is the number currently shown on the form.
        If CurrenMode = "New" Then dr.Item("TANo") = 0 Else dr.Item("TANo") = Val(txtSampNo.Text)

        ' TADt uses month-first, 12-hour format with AM/PM, unlike RefDt below, which uses
        ' sqlDateFormat.
        dr.Item("TADt") = Format((txtSampDt.Value), "MM/dd/yyyy hh:mm:ss tt")
        dr.Item("CompanyId") = Val(txtCompany.Tag)
        dr.Item("CountryId") = Val(txtCountry.Tag)
        dr.Item("BuyerId") = Val(txtBuyer.Tag)
        dr.Item("OrderNo") = txtOrderNo.Text
        dr.Item("Style") = txtStyle.Text

        ' Type gets one letter from the checked option button; if none of the five is checked the
        ' column stays DBNull.
        If optSample.Checked = True Then
            dr.Item("Type") = "S"
        ElseIf OptRegular.Checked = True Then
            dr.Item("Type") = "R"
        ElseIf optEnquiry.Checked = True Then
            dr.Item("Type") = "E"
        ElseIf OptOthers.Checked = True Then
            dr.Item("Type") = "O"
        ElseIf optTemplate.Checked = True Then
            dr.Item("Type") = "T"
        End If

        dr.Item("Reference") = txtref.Text
        dr.Item("RefId") = Val(txtrefid.Text)
        dr.Item("RefDt") = Format(DTPPackage.Value, sqlDateFormat)
        dr.Item("GarmentId") = Val(txtGarDesc.Tag)
        dr.Item("SeasonId") = Val(txtSeason.Tag)
        dr.Item("UserId") = gblUserDet.intUserId
        If cbClosed.Checked = True Then
            dr.Item("Closed") = "Y"
        Else
            dr.Item("Closed") = "N"
        End If
        If cbexcludesun.Checked = True Then
            dr.Item("ExcludeSun") = "Y"
        ElseIf cbexcludesun.Checked = False Then
            dr.Item("ExcludeSun") = "N"
        End If
        dr.Item("TemplateDays") = Val(txtTemplate.Text)

        ' PlanType is "S" when the ship-date option is chosen and "O" in every other case.
        If RBtnShipDt.Checked = True Then
            dr.Item("PlanType") = "S"
        Else
            dr.Item("PlanType") = "O"
        End If

        ' Exactly one header row is added per call.
        dt.Rows.Add(dr)


    End Sub

    Public Sub LoadDetailValues(ByRef dt As DataTable)
        Dim dr As DataRow
        Dim TASlNo As Integer
        With grdUser
            TASlNo = 0
            ' Only rows with a non-zero TrackId become tasks, and TASlNo counts those rows only,
            ' so grid rows 1, 2 and 4 in use give TASlNo 1, 2 and 3.
            For intCounter As Integer = 1 To grdUser.MaxRows
                .Row = intCounter
                .Col = 2
                If Val(.CellTag) <> 0 Then
                    TASlNo = TASlNo + 1
                    dr = dt.NewRow
                    ' TANo is left 0 here for every detail row.
                    dr.Item("TANo") = 0
                    dr.Item("TASlNo") = TASlNo
                    dr.Item("TrackId") = Val(.CellTag)
                    .Col = 3
                    ' The date format of column 3 is set to follow OSDateFormat before its text is
                    ' read, so CDate below parses the shown day and month the right way round.
                    If OSDateFormat = "dd/MM/yyyy" Then
                        .TypeDateFormat = FPSpread.TypeDateFormatConstants.TypeDateFormatDDMMYY
                    Else
                        .TypeDateFormat = FPSpread.TypeDateFormatConstants.TypeDateFormatMMDDYY
                    End If

                    dr.Item("PlannedDt") = Format(CDate(.Text), sqlDateFormat)
                    .Col = 9
                    dr.Item("Purpose") = .Text
                    .Col = 4
                    dr.Item("LeadDays") = Val(.Text)
                    .Col = 8
                    dr.Item("Description") = .Text
                    .Col = 7
                    dr.Item("Remarks") = .Text
                    .Col = 5
                    ' Column 5's CellTag is the TrackId of the task this one depends on, as
                    ' followed by GetDependentID.
                    dr.Item("DependentId") = Val(.CellTag)
                    .Col = 1
                    ' MarkRow is "Y" only when column 1 holds 1.
                    If Val(.Text) = 1 Then dr.Item("MarkRow") = "Y" Else dr.Item("MarkRow") = "N"

                    dt.Rows.Add(dr)
                End If

            Next

        End With

    End Sub

    Public Sub LoadUserDetailValues(ByRef dt As DataTable)
        Try
            With grdUser
                Dim TASlNo As Long = 0
                Dim SlNo As Integer = 0
                Dim intAr As Long = 0
                ' The time is taken once, so every user row written in this call gets the same
                ' ActualDt.
                Dim dtNow As Date = Now.ToString
                For intCounter As Integer = 1 To grdUser.MaxRows
                    .Row = intCounter

                    .Col = 2
                    ' Rows are filtered and counted the same way as in LoadDetailValues, so TASlNo
                    ' here points at the matching detail row.
                    If CDbl(.CellTag) <> 0 Then
                        TASlNo = TASlNo + 1
                        ' SlNo starts again for each task.
                        SlNo = 0

                        .Col = 6
                        ' A task with no user list in column 6 adds no user rows, but still uses
                        ' up its TASlNo.
                        If .CellTag IsNot Nothing Then

                            .Col = 13
                            Dim dayarray As String() = Split(.Text, ",")
                            Dim R As String
                            .Col = 6
                            Dim UserIdArr As String = .CellTag
                            ' One row is added per non-blank user id; with "4,,9" the blank entry
                            ' is skipped and users 4 and 9 get SlNo 1 and 2.
                            For Each R In UserIdArr.Split(",")

                                If Trim(R) <> "" Then
                                    SlNo = SlNo + 1
                                    Dim dr As DataRow
                                    dr = dt.NewRow
                                    dr.Item("TANo") = 0
                                    dr.Item("TASlNo") = TASlNo
                                    dr.Item("SlNo") = SlNo


                                    dr.Item("UserId") = R
                                    dr.Item("ActualDt") = Format(dtNow, sqlDateFormat)
                                    dr.Item("Remarks") = ""
                                    dr.Item("Status") = ""

                                    ' The snooze, cancel-all and completed values are read from
                                    ' the task's row, so every user of one task gets the same
                                    ' three values.
                                    .Col = ColSnoozeall
                                    dr.Item("Snoozeallowed") = .Value
                                    .Col = ColCancelAll
                                    dr.Item("CancelAll") = .Value
                                    .Col = Colcompleted
                                    dr.Item("Completed") = .Value

                                    If dayarray.Length = 0 Then dayarray(0) = 0
                                    ' Days are matched to users by position in the column 13 list;
                                    ' with users "4,9,12" and days "2,5" the Days values are 2, 5
                                    ' and 0, since a user past the end of the list gets 0.
                                    If dayarray.Length <= SlNo - 1 Then dr.Item("Days") = 0 Else dr.Item("Days") = Val(dayarray(SlNo - 1))
                                    dt.Rows.Add(dr)
                                End If

                            Next
                        End If
                    End If
                Next

            End With
        Catch ex As Exception
            ' The error is shown and then raised again, so the caller does not go on with a
            ' partly filled dt.
            MsgBox(ex.Message)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Returns False (the Boolean default) at the first failed check, after showing a message and
    ''' focusing the control, and True only when every check passes.
    ''' </summary>
    Public Function IsValid() As Boolean
        errp1.Dispose()


        ' Master fields are checked in a fixed order (buyer, company, season, country, garment),
        ' so only the first missing one is reported.
        If Val(txtBuyer.Tag) = 0 Then
            MsgBox("Please Select Buyer !", MsgBoxStyle.Exclamation, Me.Text)
            txtBuyer.Focus()
            errp1.SetError(txtBuyer, "Select A Buyer !")
            Exit Function
        End If

        If Val(txtCompany.Tag) = 0 Then
            MsgBox("Please Select Company !", MsgBoxStyle.Exclamation, Me.Text)
            txtCompany.Focus()
            errp1.SetError(txtCompany, "Select A Company !")
            Exit Function
        End If

        If Val(txtSeason.Tag) = 0 Then
            MsgBox("Please Select Season !", MsgBoxStyle.Exclamation, Me.Text)
            txtSeason.Focus()
            errp1.SetError(txtSeason, "Select A Season !")
            Exit Function
        End If
        If Val(txtCountry.Tag) = 0 Then
            MsgBox("Please Select Country !", MsgBoxStyle.Exclamation, Me.Text)
            txtCountry.Focus()
            errp1.SetError(txtCountry, "Select A Country !")
            Exit Function
        End If

        If Val(txtGarDesc.Tag) = 0 Then
            MsgBox("Please Select Garment !", MsgBoxStyle.Exclamation, Me.Text)
            txtGarDesc.Focus()
            errp1.SetError(txtGarDesc, "Select A Garment !")
            Exit Function
        End If

        Dim mintRowCount As Long = 0

        With grdUser
            For intcounter As Integer = 1 To grdUser.MaxRows
                .Row = intcounter
                .Col = 2
                ' Each row in use needs a planned date. Rows with a zero TrackId are skipped and
                ' not counted.
                If CDbl(.CellTag) <> 0 Then
                    .Col = 3
                    If Trim(.Text) = "" Then
                        MsgBox("Enter Planned Date !", MsgBoxStyle.Exclamation, Me.Text)
                        grdUser.Focus()
                        Exit Function
                    End If
                    .Col = 4

                    mintRowCount += 1
                End If
            Next
        End With

        ' A grid with no task rows at all is rejected.
        If mintRowCount = 0 Then
            MsgBox("Atleast One Task Should Be  Added !", MsgBoxStyle.Exclamation, Me.Text)
            grdUser.Focus()
            Exit Function
        End If

        IsValid = True
    End Function

    ''' <summary>
    ''' Adds ID to the end of DEPID, creating the array with one element when it is Nothing and
    ''' otherwise growing it by one.
    ''' </summary>
    Public Sub ACCEPTID(ByVal ID As Integer)
        If DEPID Is Nothing Then
            ReDim DEPID(0)
            DEPID(0) = ID
        Else
            Dim intuplimit As Integer = UBound(DEPID)
            ReDim Preserve DEPID(intuplimit + 1)
            DEPID(intuplimit + 1) = ID
        End If
    End Sub
    ''' <summary>
    ''' Linear search of DEPID, returning False when checkId is absent. DEPID must already exist,
    ''' which CircularRefExists makes sure of by calling ACCEPTID first.
    ''' </summary>
    Public Function ReturnId(ByVal checkId As Integer) As Boolean
        For Counter As Integer = 0 To UBound(DEPID)
            If DEPID(Counter) = checkId Then
                ReturnId = True
                Exit Function
            End If
        Next
    End Function

    ''' <summary>
    ''' Reverse lookup: returns the TrackId of the first row whose dependency is ID, or 0 when no
    ''' row depends on it.
    ''' </summary>
    Public Function GetDependerID(ByVal ID As Integer) As Integer
        With grdUser
            For intcounter As Integer = 1 To grdUser.MaxRows
                .Row = intcounter
                .Col = 5
                If Val(.CellTag) = ID Then
                    .Col = 2
                    Return CInt(Val(.CellTag))
                End If
            Next
        End With
    End Function

    ''' <summary>
    ''' Returns the dependency (column 5) of the first row whose TrackId is ID, or 0 when the task
    ''' has none or is not in the grid. Later rows with the same TrackId are ignored.
    ''' </summary>
    Public Function GetDependentID(ByVal ID As Integer) As Integer
        With grdUser
            For intcounter As Integer = 1 To grdUser.MaxRows
                .Row = intcounter
                .Col = 2
                If Val(.CellTag) = ID Then
                    .Col = 5
                    Return CInt(Val(.CellTag))
                End If
            Next
        End With
    End Function

    ''' <summary>
    ''' Follows the chain startId, its dependency, that one's dependency and so on, recording each
    ''' id in DEPID. Any id seen twice counts as a cycle. For example, track 5 depending on 8 and 8
    ''' depending on 5 gives DEPID [5, 8], and then 5 comes up again. Since DEPID is only appended
    ''' to here, ids from an earlier call also count as seen.
    ''' </summary>
    Public Function CircularRefExists(ByVal startId As Integer) As Boolean
        ACCEPTID(startId)
        Dim PUserID As Integer = startId

        ' The loop ends because the ids are finite: the chain either reaches 0 or revisits an id.
        Do While True
            PUserID = GetDependentID(PUserID)
            If PUserID = 0 Then
                CircularRefExists = False
                Exit Function
            ElseIf ReturnId(PUserID) = True Then
                ' If the user answers Yes the cycle is accepted and False is returned; No returns
                ' True.
                If MsgBox("Circular Ref Exists ! Want to Continue", MsgBoxStyle.YesNo + MsgBoxStyle.Information, Me.Text) = MsgBoxResult.Yes Then
                    CircularRefExists = False
                    Exit Function
                Else
                    CircularRefExists = True
                    Exit Function
                End If
            Else
                ACCEPTID(PUserID)
            End If

        Loop
    End Function

    ''' <summary>
    ''' Keeps the row count but blanks every cell and sets every CellTag to 0, so the row filters
    ''' above treat all rows as unused afterwards.
    ''' </summary>
    Public Sub ClearGrid(ByVal GRID As AxFPSpread.AxvaSpread)
        With GRID
            For intRow As Integer = 1 To GRID.MaxRows
                .Row = intRow
                For intCol As Integer = 1 To GRID.MaxCols
                    .Col = intCol
                    .Text = ""
                    .CellTag = 0
                Next
            Next
        End With
    End Sub

    ''' <summary>
    ''' Loads active users sorted by name into Grddetails, one grid row per user; a query failure
    ''' shows the message and leaves the grid unchanged.
    ''' </summary>
    Public Function GetUserTable()
        Dim itemrefXMlDoc As New XmlDocument
        Dim itemrefXML As String
        Try
            itemrefXML = obj.FillDatasetFromQuery("Select  UserName ,Usercode,dept,Mailid,UserID From  tblUserMst where Active='Y' Order by UserName", Nothing).OuterXml
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Function
        End Try
        ' The query result arrives as XML text and is turned back into a DataSet through cnvtToDs.
        itemrefXMlDoc.LoadXml(itemrefXML)
        Dim oDs As DataSet
        oDs = cnvtToDs(itemrefXMlDoc)
        Try
            If oDs.Tables.Count >= 1 Then
                ' MaxRows is set to the user count first, so rows from an earlier, longer list are
                ' removed.
                Grddetails.MaxRows = oDs.Tables(0).Rows.Count
                With Grddetails
                    For intcounter As Integer = 0 To oDs.Tables(0).Rows.Count - 1
                        .Row = intcounter + 1
                        .Col = 2
                        ' Items are read by position in the select list: the name is shown in
                        ' column 2 with UserID (item 4) in its CellTag, then code, department and
                        ' mail id go in columns 3 to 5.
                        .Text = oDs.Tables(0).Rows(intcounter).Item(0)
                        .CellTag = oDs.Tables(0).Rows(intcounter).Item(4)
                        .Col = 3
                        .Text = oDs.Tables(0).Rows(intcounter).Item(1)
                        .Col = 4
                        .Text = oDs.Tables(0).Rows(intcounter).Item(2)
                        .Col = 5
                        .Text = oDs.Tables(0).Rows(intcounter).Item(3)
                        .Col = 7
                    Next

                End With
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function


End Class
