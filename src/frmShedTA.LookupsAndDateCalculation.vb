' Runs lookup dialogs that fill the header boxes and the task grid grdUser, and turns each task's
' day count into a date counted back from the ship or package date. Header lookups put the display
' name in a box's Text and its ID in Tag. IPOHelp, EnquiryHelp and SampleHelp then call
' LoadDefaultValues, which rebuilds the grid and runs Evaluate and CalcDate. Grid help routines
' pass a query through HelpQry and column setup through StrColName, StrColCap and StrColWidth to
' frmHelp, read the choice from HelpDT, and write it to row gar. The caller must set gar, and for
' UserHelp also gac, first.
Partial Public Class frmShedTA
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Grid column holding the day count used for date math; Evaluate writes it, and DisplayDate
    ''' and GetAdvDays read it.
    ''' </summary>
    Private Const colActDays As Integer = 10
    ''' <summary>
    ''' Target column (gac) and row (gar) that the grid help routines write into; they must point at
    ''' the intended cell before a help routine is called.
    ''' </summary>
    Private gac, gar As Long
    'Helping--------------------------------------------------------------------------
    Public Sub BuyerHelp(Optional ByVal Start As String = "")
        ' Opens the buyer search seeded with Start; on a confirmed pick the name goes to Text and
        ' the ID to Tag, and on cancel the box is left unchanged.
        Dim obj As New clsGblSearch, RetStruct As clsGblSearch.BuyerType
        RetStruct = obj.BuyerHelp(Start, False, 0)
        If RetStruct.Ret = True Then
            txtBuyer.Tag = RetStruct.BuyerId
            txtBuyer.Text = RetStruct.Buyer
        End If

    End Sub
    Public Sub SeasonHelp(Optional ByVal Start As String = "")
        ' Same pattern as BuyerHelp; IPOHelp later reads txtSeason.Tag as a filter, so Tag must
        ' stay numeric.
        Dim obj As New clsGblSearch, RetStruct As clsGblSearch.SeasonType
        RetStruct = obj.SeasonMaster(Start)
        If RetStruct.Ret = True Then
            txtSeason.Text = RetStruct.Season
            txtSeason.Tag = RetStruct.SeasonId
        End If
    End Sub
    Public Sub GarmentHelp(Optional ByVal Start As String = "")
        Dim obj As New clsGblSearch, RetStruct As clsGblSearch.GarmentType
        ' On a confirmed pick, txtGarDesc.Tag receives the garment ID that IPOHelp uses as a
        ' filter.
        RetStruct = obj.GarmentMaster(Start, False, "", "")
        If RetStruct.Ret = True Then
            txtGarDesc.Text = RetStruct.Garment
            txtGarDesc.Tag = RetStruct.GarmentId
        End If
    End Sub
    Public Sub CountryHelp(Optional ByVal Start As String = "", Optional ByVal Condition As String = "")
        Dim obj As New clsGblSearch, RetStruct As clsGblSearch.CountryType
        ' Condition is passed through unchanged as an extra filter for the country search.
        RetStruct = obj.CountryMaster(Condition, "Country Master", Start, 0L)
        If RetStruct.Ret = True Then
            txtCountry.Text = RetStruct.Country
            txtCountry.Tag = RetStruct.CountryId
        End If
    End Sub
    Public Sub CompanyHelp(Optional ByVal Start As String = "")
        Dim obj As New clsGblSearch, RetStruct As clsGblSearch.CompanyType
        ' The company ID stored in Tag becomes the first filter term in IPOHelp.
        RetStruct = obj.CompanyHelp(Start)
        If RetStruct.Ret = True Then
            txtCompany.Text = RetStruct.Company
            txtCompany.Tag = RetStruct.CompanyId
        End If
    End Sub
    Public Sub LoadDefaultValues()
        Dim xmlDoc As New Xml.XmlDocument, deptid As Integer, dsMain As DataSet, dr As DataRow, i As Integer, dsUser As DataSet, drUser As DataRow
        Dim j As Integer, Cond As String, policies As String, IDs As String, oldID As Integer
        Dim ActDays As Long, TrackID As Integer, TrackName As String, MailIds As String, Type As String


        ' The order-type radio buttons map to the one-letter type code stored in tbltrackassign.
        If optSample.Checked = True Then
            Type = "S"
        ElseIf OptRegular.Checked = True Then
            Type = "R"
        ElseIf optEnquiry.Checked = True Then
            Type = "E"
        ElseIf OptOthers.Checked = True Then
            Type = "O"
        End If
        Try
            ' Reads the task master twice, once for the task name and once through an outer join
            ' for the name of the task it depends on; IsNull gives an empty name when there is
            ' none, and slNo sets the grid row order.
            HelpQry = " select a.trackid,b.trackname,Days,A.DependID,IsNull(d.TrackName,'') as Depend  " & _
                        "from tbltrackassign a left outer join tblTrackMst D On d.TrackID=a.DependID " & _
                        ",tbltrackmst b  where a.trackid = b.trackid and A.type='" & Type & "' order by slNo"
            dsMain = New DataSet
            dsMain = ExecuateQuery(HelpQry)
            If dsMain.Tables.Count > 0 Then
                grdUser.MaxRows = Val(dsMain.Tables(0).Rows.Count)
                For i = 0 To dsMain.Tables(0).Rows.Count - 1
                    dr = dsMain.Tables(0).Rows(i)
                    If grdUser.MaxRows < i + 1 Then
                        grdUser.MaxRows = grdUser.MaxRows + 1
                    End If
                    ' Grid rows are 1-based, so data row i goes to grid row i+1: column 2 holds
                    ' the task name with its ID in CellTag, column 4 the days, and column 5 the
                    ' dependency name with its ID in CellTag.
                    grdUser.Row = i + 1
                    grdUser.Col = 2
                    grdUser.Text = dr("trackname")
                    grdUser.CellTag = dr("trackid")
                    TrackID = dr("trackid")
                    grdUser.Col = 4
                    grdUser.Text = Val(dr("Days"))
                    grdUser.Col = 5
                    grdUser.Text = Trim(dr("Depend"))
                    grdUser.CellTag = Val(dr("DependID"))
                    ' Sorting by the first column (Tano) in descending order puts the highest Tano
                    ' first, which the loop below relies on.
                    HelpQry = "select B.Tano,A.UserId,A.UserName,B.TrackId " & _
                                "from tblusermst A,VTAUSERS b where  " & _
                                " A.userid = B.Userid and B.Trackid =" & TrackID & " Order by 1 desc"
                    dsUser = ExecuateQuery(HelpQry)
                    ' Column 6 is cleared first, so a task with no users is left with an empty
                    ' cell.
                    grdUser.Col = ColUserName
                    grdUser.Text = ""
                    grdUser.CellTag = ""
                    ' Without a user table or user rows, the loop moves to the next task before
                    ' policies and IDs are touched.
                    If dsUser.Tables.Count = 0 Then Continue For
                    If dsUser.Tables(0).Rows.Count = 0 Then Continue For
                    ' Only users sharing the first row's Tano are joined. For example, the rows
                    ' (5,A), (5,B), (3,C) give names "A,B" and their IDs; the 3 row is skipped
                    ' through Skip. Resetting at j = 0 keeps the previous task's users from
                    ' carrying over.
                    deptid = 0
                    For j = 0 To dsUser.Tables(0).Rows.Count - 1
                        drUser = dsUser.Tables(0).Rows(j)
                        If deptid <> 0 Then
                            If deptid <> drUser(0) Then GoTo Skip
                        End If
                        If j = 0 Then
                            policies = drUser(2)
                            IDs = drUser(1)
                        Else
                            policies = policies + ("," + drUser(2))
                            IDs = IDs & "," & drUser(1)
                        End If
                        deptid = drUser(0)
                        drUser = Nothing
Skip:
                    Next
                    grdUser.Col = 6
                    grdUser.Text = policies
                    grdUser.CellTag = IDs
                    dr = Nothing
                Next
                ' Runs only after every row is filled, because Evaluate reads the last row and
                ' follows dependency IDs to other rows.
                Evaluate()
                CalcDate()
            Else
                ' A result with no table leaves an empty grid; SetDescription still runs in either
                ' case.
                grdUser.MaxRows = 0
            End If
            SetDescription()
        Catch ex As Exception
            ' Any failure is shown to the user, and rows filled before the error stay in the grid.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
        End Try
    End Sub
    ''' <summary>
    ''' For each row with a task ID, subtracts the column-10 days from the ship date (RBtnShipDt) or
    ''' the package date, counts the Sundays from that start up to the reference date inclusive,
    ''' moves the result back by that count and writes it to column 3. Example: a Wednesday ship
    ''' date with 10 days starts on a Sunday; that Sunday and the next one give 2, so the result is
    ''' the Friday before the start.
    ''' </summary>
    Private Sub DisplayDate()
        Dim FrmDt, ToDt As DateTime, actdays As Long, DateAvail As Integer, DayCnt As Long, CalcDt As DateTime, tmpVal As TimeSpan
        For i As Integer = 1 To Me.grdUser.MaxRows
            grdUser.Row = i
            grdUser.Col = 2
            If Val(grdUser.CellTag) <> 0 Then
                grdUser.Row = i
                grdUser.Col = colActDays
                actdays = Val(grdUser.Text)
                grdUser.Row = i
                grdUser.Col = 3
                If Me.RBtnShipDt.Checked = True Then
                    ' FrmDt and ToDt start equal; FrmDt is moved forward by the Sunday walk, while
                    ' ToDt keeps the start for the final shift.
                    tmpVal = New TimeSpan(actdays, 0, 0, 0)
                    FrmDt = Me.DTPShift.Value.Subtract(tmpVal)
                    tmpVal = New TimeSpan(actdays, 0, 0, 0)
                    ToDt = Me.DTPShift.Value.Subtract(tmpVal)
                Else
                    tmpVal = New TimeSpan(actdays, 0, 0, 0)
                    FrmDt = Me.DTPPackage.Value.Subtract(tmpVal)
                    tmpVal = New TimeSpan(actdays, 0, 0, 0)
                    ToDt = Me.DTPPackage.Value.Subtract(tmpVal)
                End If
                DayCnt = 0
                Try
                    If Me.RBtnShipDt.Checked = True Then
                        ' Formatting as a short date drops the time of day, so the comparison is
                        ' by calendar day and the reference date itself is counted.
                        While CDate(Format(FrmDt, "Short Date")) <= CDate(Me.DTPShift.Text)
                            If Weekday(Format(FrmDt, "Short Date"), vbSunday) = vbSunday Then DayCnt = DayCnt + 1
                            FrmDt = DateAdd("d", 1, Format(FrmDt, "Short Date"))
                            DateAvail = DateAvail + 1
                        End While
                    Else
                        While CDate(Format(FrmDt, "Short Date")) <= CDate(Me.DTPPackage.Text)
                            If Weekday(Format(FrmDt, "Short Date"), vbSunday) = vbSunday Then DayCnt = DayCnt + 1
                            FrmDt = DateAdd("d", 1, Format(FrmDt, "Short Date"))
                            DateAvail = DateAvail + 1
                        End While
                    End If
                Catch ex As Exception
                End Try
                ' An error in the walk is ignored, and DayCnt keeps whatever it had counted when
                ' the error happened.
                tmpVal = New TimeSpan(DayCnt, 0, 0, 0, 0)
                ToDt = ToDt.Subtract(tmpVal)
                grdUser.Row = i
                grdUser.Col = 3
                grdUser.Text = ToDt.Date.ToShortDateString
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Acts only in "New" mode with a non-empty form caption. The last row's column-4 days are
    ''' copied into column 10, then rows above it are processed bottom-up; UpdatePlanDate runs in
    ''' every mode.
    ''' </summary>
    Private Sub Evaluate()
        If CurrenMode = "New" Then
            If Text = "" Then Exit Sub
            With grdUser
                .Row = .MaxRows
                .Col = 4
                Dim maxdays As Integer = Val(.Text)
                .Col = colActDays
                .Text = maxdays
                Dim tval As Integer
                For tval = grdUser.MaxRows - 1 To 1 Step -1
                    .Row = tval
                    .Col = 5
                    ' Only rows with a dependency ID are changed, and only if GetAdvDays finds
                    ' that task in the grid. Each such row copies its own column-4 value, so the
                    ' dependency's days decide only whether the copy happens. A missing dependency
                    ' sends focus to the grid and leaves the row as it was.
                    If Val(.CellTag) > 0 Then
                        Dim Advdays As Integer
                        Advdays = GetAdvDays(Val(.CellTag))
                        If Advdays <> -1 Then

                            ' GetAdvDays moves the grid's current row and column, so the row is
                            ' selected again before it is written.
                            .Row = tval
                            .Col = 4
                            Dim days As Integer = Val(.Text)
                            .Col = colActDays
                            .Text = days
                        Else
                            grdUser.Focus()
                        End If
                    End If
                Next
            End With
        End If
        UpdatePlanDate()
    End Sub
    ''' <summary>
    ''' Searches column 2 top to bottom for a CellTag equal to ID and returns the first match's
    ''' column-10 value, or -1 when there is no match. It leaves Row and Col on the last cell it
    ''' visited.
    ''' </summary>
    Public Function GetAdvDays(ByVal ID As Integer) As Integer
        Dim i As Integer, j As Integer, intval As Integer, Adv As Integer = -1
        With grdUser
            For i = 1 To .MaxRows
                .Row = i
                .Col = 2
                If .CellTag = ID Then
                    .Col = colActDays
                    GetAdvDays = Val(.Text)
                    Exit Function
                End If
            Next
        End With
        GetAdvDays = -1
    End Function

    ''' <summary>
    ''' For each row, asks the sCalcStartDate procedure for a start date from the ship or package
    ''' date and an offset, and writes it to column 3. It then calls sCalcStartDateWithDtl with the
    ''' largest offset.
    ''' </summary>
    Public Sub CalcDateDB()
        Dim RetStr As String, ds As DataSet, xmlDoc As Xml.XmlDocument, paramDate As WovenServ.SqlParameter
        Dim paramDays As WovenServ.SqlParameter, daysBetween As Integer, i As Integer, strDt, ActShipdt As Date
        If Text = "" Then Exit Sub
        With grdUser
            Dim maxdays As Object = 0
            paramDate = New WovenServ.SqlParameter
            paramDate.ParameterName = "@Dateval"
            paramDate.DbType = WovenServ.DbType.String
            paramDays = New WovenServ.SqlParameter
            paramDays.ParameterName = "@daysbw"
            ' daysBetween is still 0 here; both parameters are reassigned for every call below.
            paramDays.Value = daysBetween
            paramDays.DbType = WovenServ.DbType.Int32
            obj = New WovenServ.WovenService
            For i = 1 To Me.grdUser.MaxRows
                .Row = i
                .Col = 2
                .Col = 4
                ' Only the column 4 assignment takes effect, so the offset is that cell's CellTag
                ' minus 1. For example, tags 5, 12 and 3 give offsets 4, 11 and 2, so maxdays ends
                ' at 11.
                daysBetween = Val(.CellTag) - 1
                If RBtnShipDt.Checked = True Then
                    ActShipdt = DTPShift.Text
                Else
                    ActShipdt = DTPPackage.Text
                End If
                ' maxdays starts at 0, so negative offsets never become the maximum.
                If daysBetween > maxdays Then
                    maxdays = daysBetween
                End If
                Try
                    paramDate.Value = Format(ActShipdt, sqlDateFormat)
                    paramDays.Value = daysBetween
                    ' A service error shows the message, focuses the grid and stops; rows already
                    ' processed keep their new dates.
                    RetStr = obj.FillDatasetFromProcedure("sCalcStartDate", New WovenServ.SqlParameter() {paramDate, paramDays}).OuterXml
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
                    .Focus()
                    Exit Sub
                End Try
                xmlDoc = New Xml.XmlDocument
                xmlDoc.LoadXml(RetStr)
                ds = cnvtToDs(xmlDoc)
                If Not ds Is Nothing Then
                    ' A missing DataSet or one with no table is reported as the date falling on a
                    ' holiday or Sunday, and processing stops at that row.
                    If ds.Tables.Count < 1 Then
                        MsgBox("Shipdate Comes in Holiday or Sunday !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Text)
                        Exit Sub
                    End If
                    .Row = i
                    .Col = 3
                    .Text = CDate(ds.Tables(0).Rows(0).Item(0)).ToShortDateString
                Else
                    MsgBox("Shipdate Comes in Holiday or Sunday !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Text)
                    Exit Sub
                End If
            Next
            Try
                ' Uses the reference date from the last row processed, with the largest offset
                ' collected in the loop.
                paramDate.Value = Format(ActShipdt, sqlDateFormat)
                paramDays.Value = maxdays
                RetStr = obj.FillDatasetFromProcedure("sCalcStartDateWithDtl", New WovenServ.SqlParameter() {paramDate, paramDays}).OuterXml
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
                .Focus()
                Exit Sub
            End Try
            xmlDoc = New Xml.XmlDocument
            xmlDoc.LoadXml(RetStr)
            ds = cnvtToDs(xmlDoc)
            If Not ds Is Nothing Then
                If ds.Tables.Count >= 1 Then
                    Dim j As Integer
                    For j = 0 To ds.Tables(0).Rows.Count - 1
                    Next
                End If
            End If
        End With
    End Sub
    Public Sub AllTaskHelpd()
        ' The two help columns are the hidden ID (width 0) and the task name (width 120); frmHelp
        ' reads these arrays.
        ReDim StrColName(1)
        ReDim StrColCap(1)
        ReDim StrColWidth(1)
        StrColName(0) = "TrackID"
        StrColName(1) = "TrackName"
        StrColCap(0) = "TrackID"
        StrColCap(1) = "TrackName"
        StrColWidth(0) = 0
        StrColWidth(1) = 120


        ' Lists every assigned task of any order type, for choosing a dependency.
        HelpQry = "select a.trackid,b.trackname from tbltrackassign a ,tbltrackmst b " & _
                 " where a.trackid = b.trackid  "
        Dim frmHlp As New frmHelp
        ' The active cell's text seeds the search, but the pick is written to row gar, which can
        ' differ from the active row.
        grdUser.Row = grdUser.ActiveRow : grdUser.Col = grdUser.ActiveCol
        Dim Ret As DialogResult
        ' When PopulateControls returns False, no dialog is shown and HelpDT is read directly.
        If frmHlp.PopulateControls(1, "Task Help", 1, Trim(grdUser.Text), True) = True Then
            Ret = frmHlp.ShowDialog()
            If Ret <> DialogResult.OK Or Ret = DialogResult.None Then Exit Sub
        End If

        grdUser.Col = 5
        grdUser.Row = gar
        grdUser.Text = HelpDT.Rows(0).Item("TrackName")
        grdUser.CellTag = HelpDT.Rows(0).Item("TrackID")
        ReDim DEPID(0)
        grdUser.Row = gar
        grdUser.Col = 5
        ' DEPID is cleared before the check; if the new dependency creates a cycle, column 5 is
        ' reset to an empty name and ID 0.
        If CircularRefExists(grdUser.CellTag) Then
            grdUser.Row = gar
            grdUser.Col = 5
            grdUser.Text = ""
            grdUser.CellTag = 0
        End If
    End Sub
    Public Sub TaskHelp()
        ReDim StrColName(1)
        ReDim StrColCap(1)
        ReDim StrColWidth(1)
        StrColName(0) = "TrackID"
        StrColName(1) = "TrackName"
        StrColCap(0) = "TrackID"
        StrColCap(1) = "TrackName"
        StrColWidth(0) = 0
        StrColWidth(1) = 120
        Dim Type, ExtraCondn, TrackIDs As String

        ' Limits the list to tasks of the current order type.
        If optSample.Checked = True Then
            Type = "S"
        ElseIf OptRegular.Checked = True Then
            Type = "R"
        ElseIf optEnquiry.Checked = True Then
            Type = "E"
        ElseIf OptOthers.Checked = True Then
            Type = "O"
        End If
        ExtraCondn = ""
        TrackIDs = ""
        Dim i As Integer
        ' Collects the task IDs already in column 2, so a task cannot be added twice. For example,
        ' IDs 3 and 7 give "and b.trackid not in (3,7)".
        For i = 1 To grdUser.MaxRows
            With grdUser
                .Row = i
                .Col = 2
                If Val(.CellTag) <> 0 Then
                    If TrackIDs = "" Then
                        TrackIDs = .CellTag
                    Else
                        TrackIDs = TrackIDs & "," & .CellTag
                    End If

                End If
            End With
        Next
        If TrackIDs <> "" Then
            ExtraCondn = "and b.trackid not in (" & TrackIDs & ")"
        End If
        HelpQry = "select a.trackid,b.trackname from tbltrackassign a ,tbltrackmst b " & _
                 " where a.trackid = b.trackid and a.Type = '" & Type & "'" & ExtraCondn


        Dim frmHlp As New frmHelp
        grdUser.Row = grdUser.ActiveRow : grdUser.Col = grdUser.ActiveCol
        Dim Ret As DialogResult
        If frmHlp.PopulateControls(1, "Track Help", 1, Trim(grdUser.Text), True) = True Then
            Ret = frmHlp.ShowDialog()
            If Ret <> DialogResult.OK Or Ret = DialogResult.None Then Exit Sub
        End If
        ' The chosen task replaces the name and ID in column 2 of row gar.
        grdUser.Col = 2
        grdUser.Row = gar
        grdUser.Text = HelpDT.Rows(0).Item("TrackName")
        grdUser.CellTag = HelpDT.Rows(0).Item("TrackID")
    End Sub
    Public Sub AllTaskHelp()

        ReDim StrColName(1)
        ReDim StrColCap(1)
        ReDim StrColWidth(1)
        StrColName(0) = "TrackID"
        StrColName(1) = "TrackName"
        StrColCap(0) = "TrackID"
        StrColCap(1) = "TrackName"
        StrColWidth(0) = 0
        StrColWidth(1) = 120
        grdUser.Col = 2
        grdUser.Row = gar
        ' Inside this method the local Val shadows the Val function; it holds the column-2 text of
        ' row gar used to seed the search.
        Dim Val As String = Trim(grdUser.Text)
        ' Unlike TaskHelp, this query has no type filter and does not exclude tasks already in the
        ' grid.
        HelpQry = "select a.trackid,b.trackname from tbltrackassign a ,tbltrackmst b " & _
                 " where a.trackid = b.trackid  "


        Dim frmHlp As New frmHelp

        Dim Ret As DialogResult
        If frmHlp.PopulateControls(1, "Task Help", 1, Val, True) = True Then
            Ret = frmHlp.ShowDialog()
            If Ret <> DialogResult.OK Or Ret = DialogResult.None Then Exit Sub
        End If


        grdUser.Col = 2
        grdUser.Row = gar
        grdUser.Text = HelpDT.Rows(0).Item("TrackName")
        grdUser.CellTag = HelpDT.Rows(0).Item("TrackID")
    End Sub
    Public Sub UserHelp(Optional ByVal Start As String = "")
        Dim viewObj As New clsGblSearch, vew As clsGblSearch.UsersType
        ' The chosen user's name and ID go into the cell at row gar and column gac.
        vew = viewObj.UsersHelp(Start, 1, "Y", "Users Help")
        If vew.Ret = True Then
            With grdUser
                .Row = gar
                .Col = gac
                .Text = vew.UserName
                .CellTag = vew.userid
            End With
        End If
    End Sub
    Public Sub IPOHelp(Optional ByVal Start As String = "")
        Dim obj As New clsGblSearch, RetStruct As clsGblSearch.IPONO, ExtraCnd As String
        ' Every header box with a nonzero ID in Tag adds an AND term. For example, company 4 and
        ' style O'Neil give " And COMPANYID = 4 And Style = 'O''Neil'", since single quotes are
        ' doubled.
        If Val(txtCompany.Tag) <> 0 Then
            ExtraCnd = " And COMPANYID = " + txtCompany.Tag.ToString
        Else
            ExtraCnd = ""
        End If

        If Val(txtBuyer.Tag) <> 0 Then
            ExtraCnd = ExtraCnd + " And Buyerid= " + txtBuyer.Tag.ToString
        End If
        If Val(txtGarDesc.Tag) <> 0 Then
            ExtraCnd = ExtraCnd + " And GarmentID =" + txtGarDesc.Tag.ToString
        End If
        If Val(txtCountry.Tag) <> 0 Then
            ExtraCnd = ExtraCnd + " And countryid =" + txtCountry.Tag.ToString
        End If
        If txtSeason.Tag <> 0 Then
            ExtraCnd = ExtraCnd + " And SeasonID =" + txtSeason.Tag.ToString
        End If
        If Trim(txtStyle.Text) <> "" Then
            ExtraCnd = ExtraCnd + " And Style = '" & Replace(Trim(txtStyle.Text), "'", "''") & "'"
        End If

        RetStruct = obj.IPOHelp(Start, ExtraCnd, True, True, True, 1)
        If RetStruct.Ret = True Then
            txtrefid.Text = RetStruct.Ipono
            txtBuyer.Tag = RetStruct.BuyerID
            txtBuyer.Text = RetStruct.Buyer
            txtSeason.Text = RetStruct.Season
            txtSeason.Tag = RetStruct.SeasonID
            txtCountry.Text = RetStruct.country
            txtCountry.Tag = RetStruct.CountryID
            txtCompany.Text = RetStruct.Company
            txtCompany.Tag = RetStruct.CompanyID
            txtGarDesc.Text = RetStruct.Garment
            txtGarDesc.Tag = RetStruct.GarmentId
            txtStyle.Text = RetStruct.Style
            txtOrderNo.Text = RetStruct.OrderNo
            ' The order ID is stored only for regular orders.
            If OptRegular.Checked = True Then
                txtOrderNo.Tag = RetStruct.Orderid
            End If
            ' The ship date is taken from the pick before the grid is rebuilt, so the dates
            ' computed afterwards count back from it.
            DTPShift.Value = RetStruct.ShipDt
            LoadDefaultValues()
        End If
    End Sub
    Public Sub EnquiryHelp(Optional ByVal Start As String = "")
        Dim obj As New clsGblSearch, RetStruct As clsGblSearch.EnqType
        ' Fills the header boxes from the chosen enquiry; season and order ID are not set here. It
        ' then rebuilds the task grid.
        RetStruct = obj.EnqHelp(Start, "", False)
        If RetStruct.Ret = True Then
            txtrefid.Text = RetStruct.EnqNo
            txtBuyer.Tag = RetStruct.BuyerID
            txtBuyer.Text = RetStruct.Buyer

            txtCountry.Text = RetStruct.Country
            txtCountry.Tag = RetStruct.CountryId
            txtCompany.Text = RetStruct.Company
            txtCompany.Tag = RetStruct.CompanyID
            txtGarDesc.Text = RetStruct.Garment
            txtGarDesc.Tag = RetStruct.GarmentId
            txtStyle.Text = RetStruct.Style
            txtOrderNo.Text = RetStruct.OrderNo
            LoadDefaultValues()
        End If
    End Sub
    Public Sub SampleHelp(Optional ByVal Start As String = "")
        Dim obj As New clsGblSearch, RetStruct As clsGblSearch.SampleType
        RetStruct = obj.SampleHelp(Start, "")
        If RetStruct.Ret = True Then

            txtrefid.Text = RetStruct.SampNo
            txtBuyer.Tag = RetStruct.BuyerID
            txtBuyer.Text = RetStruct.Buyer

            ' Only the country ID is taken from the sample, so txtCountry's text keeps its earlier
            ' value.
            txtCountry.Tag = RetStruct.CountryId

            txtCompany.Text = RetStruct.Company
            txtCompany.Tag = RetStruct.CompanyID
            txtGarDesc.Text = RetStruct.Garment
            txtGarDesc.Tag = RetStruct.GarmentId
            txtStyle.Text = RetStruct.Style
            txtOrderNo.Text = RetStruct.OrderNo
            LoadDefaultValues()
        End If
    End Sub
End Class
