''' <summary>
''' A form for updating one tracking schedule: it loads a schedule by number from the web service,
''' shows its header and one grid row per task, and saves the task rows back. Typing a number in
''' txtSampNo (or picking one through TAHelp) leads to Display, which runs sgetSheduleForUpdateTA,
''' fills the header boxes and fills grduser with planned and actual dates, day differences, status,
''' user and remarks. Display also colours each row by its day difference and locks rows that belong
''' to other users. The lookup helpers put display text in each box's Text and the record id in its
''' Tag, and a Tag of 0 means that filter is not set. Save rebuilds the task rows as a tbltauserdtl
''' table through CreateUserDetailTable and LoadUserDetailValues, then passes it as XML together
''' with the schedule number to sSaveUpdateTA.
''' </summary>
Public Class frmUpdateTA
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Web service proxy shared by Display, which reads the schedule, and Save, which writes it
    ''' back.
    ''' </summary>
    Dim obj As New WovenServ.WovenService

    ''' <summary>
    ''' One-based spread column numbers for grduser; columns 8 and 9 also hold the SlNo and TASlNo
    ''' keys, which Display and LoadUserDetailValues address by literal number.
    ''' </summary>
    Const ColTaskName As Integer = 1
    Const ColPlannedDate As Integer = 2
    Const ColActulDate As Integer = 3
    Const ColDays As Integer = 4
    Const ColStatus As Integer = 5
    Const ColUserName As Integer = 6
    Const ColPurpose As Integer = 7

    Private OSDateFormat As String = "dd/MM/yyyy"
    ''' <summary>
    ''' Month-first pattern that LoadUserDetailValues uses for ActualDt text; day 7 of month 3 is
    ''' written as "03/07/" followed by the year.
    ''' </summary>
    Private sqlDateFormat As String = "MM/dd/yyyy"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Opens the enquiry search seeded with Start; on a pick it fills the reference id and the
    ''' header boxes, putting ids into Tags, and leaves season untouched.
    ''' </summary>
    Public Sub EnquiryHelp(Optional ByVal Start As String = "")
        Dim objGblSearch As New clsGblSearch
        Dim Ret As clsGblSearch.EnqType
        Ret = objGblSearch.EnqHelp(Start, "", False)
        If Ret.Ret = True Then
            txtrefid.Text = Ret.EnqNo
            txtBuyer.Tag = Ret.BuyerID
            txtBuyer.Text = Ret.Buyer
            txtCountry.Text = Ret.Country
            txtCountry.Tag = Ret.CountryId
            txtCompany.Text = Ret.Company
            txtCompany.Tag = Ret.CompanyID
            txtGarDesc.Text = Ret.Garment
            txtGarDesc.Tag = Ret.GarmentId
            txtStyle.Text = Ret.Style
            txtOrderNo.Text = Ret.OrderNo
        End If
    End Sub

    ''' <summary>
    ''' Buyer lookup; when the search is cancelled, the box keeps its previous text and Tag.
    ''' </summary>
    Public Sub BuyerHelp(Optional ByVal Start As String = "")
        Dim objGblSearch As New clsGblSearch
        Dim Ret As clsGblSearch.BuyerType

        Ret = objGblSearch.BuyerHelp(Start, False, 0)
        If Ret.Ret = True Then
            txtBuyer.Tag = Ret.BuyerId
            txtBuyer.Text = Ret.Buyer
        End If
    End Sub

    Public Sub SeasonHelp(Optional ByVal Start As String = "")
        Dim objGblSearch As New clsGblSearch
        Dim Ret As clsGblSearch.SeasonType
        Ret = objGblSearch.SeasonMaster(Start)
        If Ret.Ret = True Then
            txtSeason.Text = Ret.Season
            txtSeason.Tag = Ret.SeasonId
        End If
    End Sub

    Public Sub GarmentHelp(Optional ByVal Start As String = "")
        Dim objGblSearch As New clsGblSearch
        Dim Ret As clsGblSearch.GarmentType
        Ret = objGblSearch.GarmentMaster(Start, False, "", "")
        If Ret.Ret = True Then
            txtGarDesc.Text = Ret.Garment
            txtGarDesc.Tag = Ret.GarmentId
        End If
    End Sub

    Public Sub CountryHelp(Optional ByVal Start As String = "", Optional ByVal Condition As String = "")
        Dim objGblSearch As New clsGblSearch
        Dim Ret As clsGblSearch.CountryType
        Ret = objGblSearch.CountryMaster(Condition, "Country Master", Start, 0)

        If Ret.Ret = True Then
            txtCountry.Text = Ret.Country
            txtCountry.Tag = Ret.CountryId
        End If
    End Sub

    Public Sub CompanyHelp(Optional ByVal Start As String = "")
        Dim objGblSearch As New clsGblSearch
        Dim Ret As clsGblSearch.CompanyType
        Ret = objGblSearch.CompanyHelp(Start)
        If Ret.Ret = True Then
            txtCompany.Text = Ret.Company
            txtCompany.Tag = Ret.CompanyId
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick a schedule number through frmHelp, narrowed by any header fields already
    ''' chosen, and then loads it with Display; frmHelp reads the shared column arrays and HelpQry,
    ''' and its result comes back in HelpDT.
    ''' </summary>
    Public Sub TAHelp()
        ' Index 0 to 9 of these arrays match, in order, the ten columns selected by HelpQry.
        ReDim StrColName(9), StrColCap(9), StrColWidth(9)
        StrColName(0) = "TANO"
        StrColCap(0) = "CP.No"
        StrColWidth(0) = 50
        StrColName(1) = "TADt"
        StrColCap(1) = "CP.DATE"
        StrColWidth(1) = 80
        StrColName(2) = "Company"
        StrColCap(2) = "Company"
        StrColWidth(2) = 100
        StrColName(3) = "Buyer"
        StrColCap(3) = "Buyer"
        StrColWidth(3) = 150
        StrColName(4) = "Garment"
        StrColCap(4) = "Garment"
        StrColWidth(4) = 150
        StrColName(5) = "Season"
        StrColCap(5) = "Season"
        StrColWidth(5) = 150
        StrColName(6) = "Country"
        StrColCap(6) = "Country"
        StrColWidth(6) = 100
        StrColName(7) = "OrderNo"
        StrColCap(7) = "Order No"
        StrColWidth(7) = 100
        StrColName(8) = "Style"
        StrColCap(8) = "Style"
        StrColWidth(8) = 100
        StrColName(9) = "Refernce"
        StrColCap(9) = "Refernce"
        StrColWidth(9) = 100

        Dim StrCond As String = ""
        Dim objHelp As frmHelp
        ' Each filter is added only when its Tag is non-zero, and Val turns an empty Tag into 0;
        ' every fragment starts with And because HelpQry already has join conditions. For example,
        ' company 3 and buyer 12 give "And A.COMPANYID = 3 And A.Buyerid= 12".
        If Val(txtCompany.Tag) <> 0 Then StrCond = "And   A.COMPANYID = " & txtCompany.Tag.ToString

        If Val(txtBuyer.Tag) <> 0 Then
            StrCond &= " And "
            StrCond &= " A.Buyerid= " & txtBuyer.Tag.ToString
        End If

        If Val(txtGarDesc.Tag) <> 0 Then
            StrCond &= " And "
            StrCond &= "   A.GarmentID =" & txtGarDesc.Tag.ToString
        End If

        If Val(txtCountry.Tag) <> 0 Then
            StrCond &= " And "
            StrCond &= "  A.countryid =" & txtCountry.Tag.ToString
        End If

        If Val(txtSeason.Tag) <> 0 Then
            StrCond &= " And "
            StrCond &= "   A.SeasonID =" & txtSeason.Tag.ToString
        End If

        ' Single quotes in the style are doubled so they stay inside the SQL literal: O'Neil
        ' becomes O''Neil.
        If Trim(txtStyle.Text) <> "" Then
            StrCond &= " And "
            StrCond &= "   A.Style = '" & Replace(Trim(txtStyle.Text), "'", "''") & "'"
        End If

        ' Joins the schedule header to its five master tables, formats TADt with style 103 as
        ' day/month/year, and lists the newest numbers first.
        HelpQry = " Select a.TANo ,Convert(varchar(10),a.TADt,103) ,b.cOMPANY , c.Buyer , D.Garment,E.Season, F.Country ,a.OrderNo ,a.Style   ,a.Reference     From tbltahdr A ,tblcompANYmst  B, tblbuyermst  C ,tblGarmentMst D, tblSeasonMst E  , tblCountrymst F where  B.Companyid = A.CompanyID and A.BuyerID = C.BuyerID AND D.GarmentID = A.GarmentID AND E.SeasonID =A.SeasonID and a.Countryid = f.Countryid " & StrCond & "  ORDER BY a.tano DESC "

        objHelp = New frmHelp
        ' When the dialog is shown and closed without OK, nothing is loaded.
        If objHelp.PopulateControls(1, "CP.No Description", 1, "", True) = True Then
            Dim DilResult As DialogResult
            DilResult = objHelp.ShowDialog
            If DilResult <> Windows.Forms.DialogResult.OK Or DilResult = Windows.Forms.DialogResult.None Then
                Exit Sub
            End If
        End If
        ' The first row of HelpDT is taken as the choice, and Display reloads the whole form from
        ' its TANO.
        If HelpDT.Rows.Count <> 0 Then
            txtSampNo.Text = HelpDT.Rows(0)("TANO")
            Display()
        End If
    End Sub

    ''' <summary>
    ''' Opens the order search limited by the same header filters as TAHelp, without table aliases;
    ''' on a pick it fills every header field, including season and order date.
    ''' </summary>
    Public Sub IPOHelp(Optional ByVal Start As String = "")
        Dim objGblSearch As New clsGblSearch
        Dim Ret As clsGblSearch.IPONO
        Dim StrCond As String
        If Val(txtCompany.Tag) <> 0 Then
            StrCond = " And COMPANYID = " & txtCompany.Tag.ToString
        Else
            StrCond = ""
        End If

        If Val(txtBuyer.Tag) <> 0 Then
            StrCond &= " And Buyerid= " & txtBuyer.Tag.ToString
        End If

        If Val(txtGarDesc.Tag) <> 0 Then
            StrCond &= " And GarmentID =" & txtGarDesc.Tag.ToString
        End If

        If Val(txtCountry.Tag) <> 0 Then
            StrCond &= " And countryid =" & txtCountry.Tag.ToString
        End If

        If txtSeason.Tag <> 0 Then
            StrCond &= " And SeasonID =" & txtSeason.Tag.ToString
        End If

        If Trim(txtStyle.Text) <> "" Then
            StrCond &= " And Style = '" & Replace(Trim(txtStyle.Text), "'", "''") & "'"
        End If

        Ret = objGblSearch.IPOHelp(Start, StrCond, False, False, False, 1)

        If Ret.Ret = True Then
            txtrefid.Text = Ret.Ipono
            txtBuyer.Tag = Ret.BuyerID
            txtBuyer.Text = Ret.Buyer
            txtSeason.Text = Ret.Season
            txtSeason.Tag = Ret.SeasonID
            txtCountry.Text = Ret.country
            txtCountry.Tag = Ret.CountryID
            txtCompany.Text = Ret.Company
            txtCompany.Tag = Ret.CompanyID
            txtGarDesc.Text = Ret.Garment
            txtGarDesc.Tag = Ret.GarmentId
            txtStyle.Text = Ret.Style
            txtOrderNo.Text = Ret.OrderNo
            txtOrderDT.Value = Ret.OrderDt
        End If
    End Sub

    ''' <summary>
    ''' Sample lookup that fills the reference id and header boxes; season is left as it was.
    ''' </summary>
    Public Sub SampleHelp(Optional ByVal Start As String = "")
        Dim objGblSearch As New clsGblSearch
        Dim Ret As clsGblSearch.SampleType
        Ret = objGblSearch.SampleHelp(Start, "")
        If Ret.Ret = True Then
            txtrefid.Text = Ret.SampNo
            txtBuyer.Tag = Ret.BuyerID
            txtBuyer.Text = Ret.Buyer
            txtCountry.Text = Ret.Country
            txtCountry.Tag = Ret.CountryId
            txtCompany.Text = Ret.Company
            txtCompany.Tag = Ret.CompanyID
            txtGarDesc.Text = Ret.Garment
            txtGarDesc.Tag = Ret.GarmentId
            txtStyle.Text = Ret.Style
            txtOrderNo.Text = Ret.OrderNo
        End If
    End Sub

    ''' <summary>
    ''' Keeps the first 10 characters, which drops any time part, then rebuilds the value as
    ''' year/month/day with month and day zero-padded and parses it again; month 3 day 5 is rebuilt
    ''' as year/03/05.
    ''' </summary>
    Private Function ReturnDate(ByVal inputDate) As Date
        If Len(inputDate) > 10 Then inputDate = Microsoft.VisualBasic.Left(inputDate, 10)

        Return CDate(CStr(Year(CDate(inputDate))) + "/" & IIf(Month(CDate(inputDate)) < 10, "0" + CStr(Month(CDate(inputDate))), Month(CDate(inputDate))) & "/" & IIf(Microsoft.VisualBasic.DateAndTime.Day(CDate(inputDate)) < 10, "0" + CStr(Day(CDate(inputDate))), Day(CDate(inputDate))))
    End Function

    Public Sub LoadMyTask()
    End Sub

    ''' <summary>
    ''' Adds one DataRow to dt for each grid row whose column 1 CellTag (the TrackId set by Display)
    ''' is non-zero, so rows blanked by ClearGrid are skipped.
    ''' </summary>
    Public Sub LoadUserDetailValues(ByRef dt As DataTable)
        Dim row As DataRow
        Dim I As Integer
        Dim CurrentDate As Date

        With grduser
            I = 0
            ' Fallback actual date; any row without a parseable date in column 3, ticked or not,
            ' is sent with today's date.
            CurrentDate = Now.ToString
            For I = 1 To grduser.MaxRows
                .Row = I
                .Col = 1
                If Val(grduser.CellTag) <> 0 Then
                    row = dt.NewRow
                    row("TANo") = Val(txtSampNo.Text)
                    .Col = 9
                    ' Column 9 holds TASlNo and column 8 holds SlNo, both as loaded by Display, so
                    ' the procedure can match existing detail rows.
                    row("TASlNo") = Val(grduser.Text)
                    .Col = 8
                    row("SlNo") = Val(grduser.Text)
                    .Col = 6
                    row("UserId") = .CellTag
                    .Col = 3
                    If IsDate(grduser.Text) = True Then
                        row("ActualDt") = Format(CDate(grduser.Text), sqlDateFormat)
                    Else
                        row("ActualDt") = Format(CurrentDate, sqlDateFormat)
                    End If
                    .Col = 7
                    row("Remarks") = grduser.Text
                    .Col = 5
                    ' The column 5 checkbox value 1 becomes status "Y"; anything else, including
                    ' blank, becomes "N".
                    If Val(grduser.Text) = 1 Then
                        row("Status") = "Y"
                    Else
                        row("Status") = "N"
                    End If
                    dt.Rows.Add(row)
                End If
            Next I
        End With
    End Sub

    ''' <summary>
    ''' Builds the table that Save serialises; the table name becomes the element name inside the
    ''' Root dataset's XML, and the column names must match the ones LoadUserDetailValues fills.
    ''' ActualDt is a string so the month-first text goes out exactly as formatted.
    ''' </summary>
    Public Function CreateUserDetailTable() As DataTable
        Dim dt As DataTable
        dt = New DataTable("tbltauserdtl")
        With dt
            .Columns.Add("TANo", Type.GetType("System.Int32"))
            .Columns.Add("TASlNo", Type.GetType("System.Int32"))
            .Columns.Add("SlNo", Type.GetType("System.Int32"))
            .Columns.Add("UserId", Type.GetType("System.Int32"))
            .Columns.Add("ActualDt", Type.GetType("System.String"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
            .Columns.Add("Status", Type.GetType("System.String"))
        End With
        Return dt
    End Function

    ''' <summary>
    ''' Resets header boxes, radio choice and grid; txtSampNo is not cleared because Display calls
    ''' this first and then reads the number from it.
    ''' </summary>
    Public Sub ClearControls()

        txtCompany.Text = ""
        txtCompany.Tag = ""
        txtBuyer.Text = ""
        txtBuyer.Tag = 0
        txtSeason.Text = ""
        txtSeason.Tag = 0
        txtCountry.Tag = 0
        txtCountry.Text = ""

        txtGarDesc.Text = ""
        txtGarDesc.Tag = 0
        txtOrderNo.Tag = 0
        txtOrderNo.Text = ""
        txtrefid.Text = ""
        txtref.Text = ""
        txtStyle.Text = ""
        txtSampDt.Value = Now
        ' Grid cells are emptied, but the row count stays as it was.
        ClearGrid(grduser)
        txtOrderDT.Value = Now
        OptRegular.Checked = True
    End Sub

    ''' <summary>
    ''' Sets every cell to white, empty text and CellTag 0; the zero CellTag in column 1 is what
    ''' makes LoadUserDetailValues, ButtonClicked and LeaveCell ignore a row.
    ''' </summary>
    Public Sub ClearGrid(ByVal GRID As AxFPSpread.AxvaSpread)
        Dim LngRow As Integer
        Dim LngCol As Integer
        With GRID
            For LngRow = 1 To GRID.MaxRows
                .Row = LngRow
                For LngCol = 1 To GRID.MaxCols
                    .Col = LngCol
                    .BackColor = System.Drawing.Color.White
                    .Text = ""
                    .CellTag = 0
                Next LngCol
            Next LngRow
        End With
    End Sub

    ''' <summary>
    ''' Reloads the schedule whose number is in txtSampNo; Val turns an empty box into 0.
    ''' </summary>
    Public Sub Display()
        ClearControls()

        Dim inti As Integer
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim xmlStr As String
        Dim Ds As DataSet
        Dim SqlPara(0) As WovenServ.SqlParameter
        Dim NewParam As WovenServ.SqlParameter

        Try
            NewParam = New WovenServ.SqlParameter
            NewParam.ParameterName = "@TANO"
            NewParam.Value = Val(txtSampNo.Text)
            NewParam.DbType = Target.WovenServ.DbType.Int32
            SqlPara(0) = NewParam

            ' The service returns an XML node; its OuterXml is parsed again below and converted
            ' into a DataSet.
            xmlStr = obj.FillDatasetFromProcedure("sgetSheduleForUpdateTA", SqlPara).OuterXml
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, Text)
            txtSampNo.Focus()
            Exit Sub
        End Try
        ' No resolver, so loading the XML does not fetch any external resources it refers to.
        xmlDoc.XmlResolver = Nothing
        xmlDoc.LoadXml(xmlStr)

        Ds = cnvtToDs(xmlDoc)

        Dim taDt As DataRow
        Dim taDtl As DataRow
        ' A header table named "Table" and a detail table named "Table1" are both needed; with
        ' fewer tables the form stays cleared.
        If Ds.Tables.Count < 2 Then
            MsgBox("No Such Record  Found !", MsgBoxStyle.Exclamation, Text)
            txtSampNo.Focus()
            Exit Sub
        End If
        taDt = Ds.Tables("Table").Rows(0)

        txtSampNo.Text = taDt("TANo")
        txtSampDt.Text = taDt("TADt")
        txtCompany.Tag = taDt("CompanyId")
        txtCompany.Text = taDt("Company")
        txtCountry.Tag = taDt("CountryId")
        txtCountry.Text = taDt("Country")
        txtBuyer.Tag = taDt("BuyerId")
        txtBuyer.Text = taDt("Buyer")
        txtOrderNo.Text = taDt("OrderNo")
        txtStyle.Text = taDt("Style")
        txtref.Text = taDt("Reference")
        txtrefid.Text = taDt("RefId")
        txtOrderDT.Value = (taDt("RefDt"))
        txtGarDesc.Tag = taDt("GarmentId")
        txtGarDesc.Text = taDt("Garment")
        txtSeason.Tag = taDt("SeasonId")
        txtSeason.Text = taDt("Season")
        ' Type codes E, S, O and R select the matching source radio; any other code leaves
        ' Regular, as set by ClearControls.
        Select Case taDt("Type")
            Case "E"
                optEnquiry.Checked = True
            Case "S"
                optSample.Checked = True
            Case "O"
                OptOthers.Checked = True
            Case "R"
                OptRegular.Checked = True
        End Select
        ' The grid grows one row at a time when there are more tasks than rows, and it never
        ' shrinks.
        For inti = 0 To Ds.Tables.Item(1).Rows.Count - 1
            taDtl = Ds.Tables("Table1").Rows(inti)
            If grduser.MaxRows < inti + 1 Then
                grduser.MaxRows += 1
            End If
            grduser.Row = inti + 1
            grduser.Col = 1
            grduser.Text = taDtl("TrackName")
            grduser.CellTag = taDtl("TrackId")
            grduser.Col = 2
            Dim Planned As Date
            Dim ActualDt As Date
            Dim Interval As TimeSpan

            Planned = CDate(taDtl("PlannedDt"))
            grduser.Text = ReturnDate(taDtl("PlannedDt"))
            grduser.Col = 5
            ' For a completed task, column 5 is ticked and the day difference is planned minus
            ' actual. Example: planned on the 10th and done on the 12th gives -2, coloured Tomato;
            ' done on the 9th gives 1, Yellow; done on the 7th gives 3, LimeGreen.
            If Trim(taDtl("status")) = "Y" Then
                grduser.Text = 1
                grduser.Col = 3

                grduser.Text = ReturnDate(taDtl("ActualDt"))
                ActualDt = ReturnDate(taDtl("ActualDt"))
                Interval = Planned.Subtract(ActualDt)
                If Interval.Days <= 0 Then
                    ' In block mode the colour covers Col to Col2 and Row to Row2, so the whole
                    ' current row is painted.
                    grduser.BlockMode = True
                    grduser.Col = 1
                    grduser.Col2 = grduser.MaxCols
                    grduser.Row2 = inti + 1
                    grduser.BackColor = System.Drawing.Color.Tomato
                    grduser.BlockMode = False
                ElseIf Interval.Days = 1 Then
                    grduser.BlockMode = True
                    grduser.Col = 1
                    grduser.Col2 = grduser.MaxCols
                    grduser.Row2 = inti + 1
                    grduser.BackColor = System.Drawing.Color.Yellow
                    grduser.BlockMode = False
                ElseIf Interval.Days > 1 Then
                    grduser.BlockMode = True
                    grduser.Col = 1
                    grduser.Col2 = grduser.MaxCols
                    grduser.Row2 = inti + 1
                    grduser.BackColor = System.Drawing.Color.LimeGreen
                    grduser.BlockMode = False
                End If
                grduser.Col = 4
                grduser.Text = Interval.Days
            Else
                ' For an open task the difference is planned minus now in whole days, and
                ' TimeSpan.Days truncates toward zero. A planned time less than 24 hours ahead
                ' shows 0 and turns Tomato; one 36 hours ahead shows 1 and turns Yellow.
                Dim RemDays As TimeSpan
                grduser.Text = 0
                RemDays = Planned.Subtract(Now)
                grduser.Col = 4
                grduser.Text = RemDays.Days
                grduser.Col = 3
                grduser.Text = ""
                If RemDays.Days <= 0 Then
                    grduser.BlockMode = True
                    grduser.Col = 1
                    grduser.Col2 = grduser.MaxCols
                    grduser.Row2 = inti + 1
                    grduser.BackColor = System.Drawing.Color.Tomato
                    grduser.BlockMode = False
                ElseIf RemDays.Days = 1 Then
                    grduser.BlockMode = True
                    grduser.Col = 1
                    grduser.Col2 = grduser.MaxCols
                    grduser.Row2 = inti + 1
                    grduser.BackColor = System.Drawing.Color.Yellow
                    grduser.BlockMode = False
                ElseIf RemDays.Days > 1 Then
                    grduser.BlockMode = True
                    grduser.Col = 1
                    grduser.Col2 = grduser.MaxCols
                    grduser.Row2 = inti + 1
                    grduser.BackColor = System.Drawing.Color.LimeGreen
                    grduser.BlockMode = False
                End If
            End If

            grduser.Col = 6
            grduser.Text = taDtl("UserName")
            ' The CellTag of column 6 holds the user id, which LoadUserDetailValues sends back as
            ' UserId.
            grduser.CellTag = taDtl("UserID")
            ' Rows assigned to another user are locked, and Protect makes the lock take effect.
            ' The current user's rows are unlocked explicitly because reused rows may still carry
            ' a lock from the previous schedule.
            If gblUserDet.intUserId <> taDtl("uSERid") Then
                With grduser
                    .Protect = True
                    For ColCount As Integer = 1 To .MaxCols
                        .Row = inti + 1
                        .Col = ColCount
                        .Lock = True
                    Next
                End With
            Else
                With grduser
                    For ColCount As Integer = 1 To .MaxCols
                        .Row = inti + 1
                        .Col = ColCount
                        .Lock = False
                    Next
                End With
            End If

            grduser.Col = 7
            grduser.Text = taDtl("Remarks")
            grduser.ForeColor = System.Drawing.Color.Black
            ' Columns 8 and 9 carry the detail keys that Save returns.
            grduser.Col = 8
            grduser.Text = taDtl("SLNO")
            grduser.Col = 9
            grduser.Text = taDtl("TASLNO")
        Next
        txtSampNo.Enabled = True
        txtSampNo.Focus()
    End Sub

    Public Sub Enable()
        txtCompany.Enabled = True
        txtBuyer.Enabled = True
        txtSeason.Enabled = True
        txtCountry.Enabled = True
        txtGarDesc.Enabled = True
        txtOrderNo.Enabled = True
        txtrefid.Enabled = True
        txtref.Enabled = True
        txtSampDt.Enabled = True
        grduser.Enabled = True
        txtSampNo.Enabled = True
        txtOrderDT.Enabled = True
        txtStyle.Enabled = True
        GroupBox2.Enabled = True
    End Sub

    Public Sub Disable()
        txtCompany.Enabled = False
        txtBuyer.Enabled = False
        txtSeason.Enabled = False
        txtCountry.Enabled = False
        txtGarDesc.Enabled = False
        txtOrderNo.Enabled = False
        txtrefid.Enabled = False
        txtref.Enabled = False
        txtSampDt.Enabled = False
        grduser.Enabled = False
        txtSampNo.Enabled = False
        txtOrderDT.Enabled = False
        txtStyle.Enabled = False
        GroupBox2.Enabled = False
    End Sub

    Public Sub Save()
        Dim xmlStr As String
        ' The dataset name Root becomes the outer element of the XML produced by GetXml.
        Dim ds As New DataSet("Root")
        Dim dtUsers As DataTable
        dtUsers = CreateUserDetailTable()
        LoadUserDetailValues(dtUsers)
        ds.Tables.Add(dtUsers)

        Dim sqlParamXml As WovenServ.SqlParameter
        Dim sqlParamId As WovenServ.SqlParameter
        Dim sqlParam(1) As WovenServ.SqlParameter

        Try
            sqlParamXml = New WovenServ.SqlParameter
            sqlParamId = New WovenServ.SqlParameter
            With sqlParamXml
                .ParameterName = "@doc"
                .DbType = Target.WovenServ.DbType.AnsiStringFixedLength
                .Value = ds.GetXml
            End With
            With sqlParamId
                .ParameterName = "@TANO"
                .DbType = WovenServ.DbType.Double
                .Value = Val(txtSampNo.Text)
            End With

            sqlParam(0) = sqlParamXml
            sqlParam(1) = sqlParamId

            xmlStr = obj.EcecuteProcedure("sSaveUpdateTA", sqlParam)
        Catch ex As Exception
            xmlStr = ex.Message
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
            Exit Sub
        End Try

        MsgBox("Record Saved!", MsgBoxStyle.Information, Text)
    End Sub


    ''' <summary>
    ''' Enter or F2 opens the lookup seeded with the trimmed text and then tabs on. Backspace or
    ''' Delete clears the whole box and its Tag, which removes that filter from TAHelp and IPOHelp.
    ''' </summary>
    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            BuyerHelp(Trim(txtBuyer.Text))
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            sender.text = ""
            sender.Tag = 0
        End If

    End Sub

    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            CompanyHelp(Trim(txtCompany.Text))
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            sender.text = ""
            sender.Tag = 0
        End If
    End Sub

    Private Sub txtCountry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCountry.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            CountryHelp(Trim(txtCountry.Text))
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            sender.text = ""
            sender.Tag = 0
        End If
    End Sub

    Private Sub txtGarDesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarDesc.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            GarmentHelp(Trim(txtGarDesc.Text))
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            sender.text = ""
            sender.Tag = 0
        End If

    End Sub

    Private Sub txtSeason_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            SeasonHelp(txtSeason.Text)
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            sender.text = ""
            sender.Tag = 0
        End If
    End Sub

    ''' <summary>
    ''' The lookup used depends on the selected source radio and is seeded from txtref, not from
    ''' this box; with Others selected there is no lookup, but focus still moves on.
    ''' </summary>
    Private Sub txtrefid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtrefid.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            If optSample.Checked = True Then
                SampleHelp(txtref.Text)
            ElseIf OptRegular.Checked = True Then
                IPOHelp(Trim(txtref.Text))
            ElseIf optEnquiry.Checked = True Then
                EnquiryHelp(Trim(txtref.Text))
            ElseIf OptOthers.Checked = True Then
            End If
            SendKeys.Send("{tab}")
        End If
    End Sub

    ''' <summary>
    ''' A number of 0 or an empty box opens the schedule search; any other number loads that
    ''' schedule directly.
    ''' </summary>
    Private Sub txtSampNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSampNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            If Val(txtSampNo.Text) = 0 Then
                TAHelp()
            Else
                Display()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Clickable labels open their lookups without start text, and only while the matching box is
    ''' enabled.
    ''' </summary>
    Private Sub lblbuyer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        If txtBuyer.Enabled Then
            BuyerHelp()
        End If
    End Sub

    Private Sub lblcountry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblcountry.Click
        If txtCountry.Enabled Then
            CountryHelp()
        End If
    End Sub

    Private Sub lblgarment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblgarment.Click
        If txtGarDesc.Enabled Then
            GarmentHelp()
        End If
    End Sub

    Private Sub lblcompany_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblcompany.Click
        If txtCompany.Enabled Then
            CompanyHelp()
        End If
    End Sub

    Private Sub lblseason_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblseason.Click
        If txtSeason.Enabled Then
            SeasonHelp()
        End If

    End Sub

    Private Sub lbltrackno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbltrackno.Click
        If txtSampNo.Enabled Then
            TAHelp()
        End If
    End Sub

    Private Sub lblref_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblref.Click
        If txtrefid.Enabled Then
            If optSample.Checked = True Then
                SampleHelp()
            ElseIf OptRegular.Checked = True Then
                IPOHelp()
            ElseIf optEnquiry.Checked = True Then
                EnquiryHelp()
            ElseIf OptOthers.Checked = True Then
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ignores rows without a track id. Ticking the status checkbox in column 5 fills today's date
    ''' into column 3 when there is no valid date there, and unticking it clears that date.
    ''' </summary>
    Private Sub grduser_ButtonClicked(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_ButtonClickedEvent) Handles grduser.ButtonClicked
        With grduser
            .Row = e.row
            .Col = 1
            If Val(grduser.CellTag) = 0 Then Exit Sub
            If e.col = 5 Then
                .Row = e.row
                .Col = e.col
                If Val(.Text) = 1 Then
                    .Row = e.row
                    .Col = 3
                    If IsDate(.Text) = False Then
                        .Text = Format(Now, "dd/MM/yyyy")
                        grduser.Focus()
                    End If
                Else
                    .Row = e.row
                    .Col = 3
                    .Text = ""
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' When leaving the actual date cell of a task row, a valid date ticks the status and sets
    ''' column 4 to planned minus actual. An invalid date clears the cell, unticks the status and
    ''' sets column 4 to the days remaining until the planned date; row colours are not recalculated
    ''' here.
    ''' </summary>
    Private Sub grduser_LeaveCell(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_LeaveCellEvent) Handles grduser.LeaveCell
        Dim PlannedDate As Date
        Dim ActDate As Date
        Dim Interval As TimeSpan
        Dim RemDt As TimeSpan
        With grduser
            .Row = e.row
            .Col = 1
            If Val(grduser.CellTag) = 0 Then Exit Sub
            .Row = e.row
            .Col = 2
            ' The planned date is read back from the column 2 text as written by Display, which
            ' relies on implicit string-to-date conversion.
            PlannedDate = .Text

            If e.col = 3 Then
                .Col = 3
                If IsDate(.Text) Then
                    ActDate = .Text
                    .Col = 5
                    .Text = 1

                    Interval = PlannedDate.Subtract(ActDate)

                    .Col = 4
                    .Text = Interval.Days
                Else
                    RemDt = PlannedDate.Subtract(Now)

                    .Col = 4
                    .Text = RemDt.Days

                    .Col = 3
                    .Text = ""
                    .Col = 5
                    .Text = 0
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Toolbar buttons are told apart by their Tag strings.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Dim Button As ToolBarButton
        Button = e.Button
        Select Case Button.Tag
            Case "Exit"
                Me.Close()
            Case "Save"
                Save()
            Case "Help"
                TAHelp()
            Case "Mode"
                ' Mode asks before discarding edits, then clears and enables the form and empties
                ' the schedule number for a new entry.
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then
                    Exit Sub
                End If
                ClearControls()
                Call Enable()
                txtSampNo.Enabled = True
                txtSampNo.Focus()
                txtSampNo.Text = ""
                txtSampNo.Tag = 0
        End Select
        Button = Nothing
    End Sub

End Class
