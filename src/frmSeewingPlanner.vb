' Lets the user pick sewing lines for one production plan, see each line's machine count and
' efficiency, work out how many days the garment quantity needs, and check whether the picked
' lines have enough free machines before the end date. On construction it loads line efficiency
' and time-study data from the web service into grd1, restores earlier picks from the caller's
' grid Gg, recomputes the days and draws the month calendar in axdates through the PC planner
' object. Ticking a line or editing its machines recomputes the days, and the check button queries
' lines already planned between the derived start date and the end date. On OK the ticked rows are
' written back into Gg, so the caller's grid and grd1 must agree on column layout and line order.
Option Strict Off
Option Explicit On
Imports Target.WovenServ
Imports System.Data.SqlDbType
Imports System.IO

Public Class frmSeewingPlanner
    'This Form is Used to Block the Sewind Lines with respect to Particular PO.There Accomodation details must be Maintained
    '[CLass Module has the options For Accomodating the Production Against PO]
    Dim PC As New clsSewPlanner
    Private ACTUNITID, ACTLINEID, REQD As Integer
    Private ACTSTARTDT, ACTENDDT As Date
    ''' <summary>
    ''' PCSMC and REQM come from the TimeStudy table (PCMC and Utilised columns); PCSMC is a factor
    ''' in the capacity formula in CalculateDayreqAndTotMach, so it must be loaded before that runs.
    ''' </summary>
    Private APRODPLANID, PCSMC, REQM, TotMach As Integer
    Private CLICKED As Boolean
    ''' <summary>
    ''' Caller's grid passed to the constructor; it supplies earlier machine counts on entry and
    ''' receives the ticked lines on OK.
    ''' </summary>
    Private Gg As AxFPSpreadADO.AxfpSpread

    ''' <summary>
    ''' Column numbers of grd1; the code uses the same numbers as literals, so reordering grid
    ''' columns means changing both.
    ''' </summary>
    Enum Dcol
        Unit = 1
        Line = 2
        Capacity = 3
        Alloted = 4
        Eff = 5
        Apply = 6
    End Enum

    ''' <summary>
    ''' Caller passes its grid and the LineIDs already chosen; Lineids may be Nothing when no lines
    ''' were picked before.
    ''' </summary>
    Public Sub New(ByVal GarmntID As Integer, ByVal gar As String, ByVal Style As String, ByVal EndDate As String, ByVal Qty As Integer, ByVal FactoryNm As String, ByVal Factoryid As Integer, ByVal lineNm As String, ByVal lineid As Integer, ByVal stdate As String, ByVal finaldate As String, ByVal PRODPLANID As Integer, ByVal Lineids() As Integer, ByVal grd As AxFPSpreadADO.AxfpSpread)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Try
            ' Kept in a field because btnOK_Click writes the result back into this same grid.
            Gg = grd
            APRODPLANID = PRODPLANID
            txtGarDesc.Text = gar
            ' GarmentID is kept in the Tag so GetLineEffandTimestudyData can read it as the
            ' @GarmentID parameter.
            txtGarDesc.Tag = GarmntID
            txtStyle.Text = Style
            txtendDt.Text = EndDate
            txtwqty.Text = Qty.ToString
            'Add any initialization after the InitializeComponent() call
            txtstartdt.Text = stdate
            ' Overwrites the value EndDate set a few lines above, so finaldate is the end date
            ' that counts.
            txtendDt.Text = finaldate
            ' Must run before the restore loop below, because the loop searches grd1 rows that
            ' this call fills.
            Call GetLineEffandTimestudyData()
            If Not Lineids Is Nothing Then
                Dim j As Integer = 0
                With grd1
                    Dim i As Integer
                    For i = 1 To .MaxRows
                        .Row = i
                        .Col = 2
                        ' Column 2's CellTag holds the LineID, so a row matches when its LineID is
                        ' in Lineids.
                        If Array.IndexOf(Lineids, CInt(Val(.CellTag))) >= 0 Then
                            ' j counts matches in grd1 order and is used as the row in Gg, so Gg's
                            ' rows must be in the same order as the matching grd1 rows, as
                            ' btnOK_Click writes them.
                            j = j + 1
                            .Col = 6
                            .Text = "1" 'Select The Lines from Gird for Which Accomodation already Has been Done
                            'Setting the Machines Alloted
                            Gg.Row = j
                            Gg.Col = 4
                            grd1.Row = i
                            grd1.Col = 4
                            ' Inside the With block this sets grd1 column 4 (machines allotted) to
                            ' Gg row j column 4, restoring the earlier machine count.
                            .Text = Gg.Text
                        End If
                    Next
                End With
            End If
            ' Runs after the restore so the days reflect the restored ticks and machine counts.
            Call CalculateDayreqAndTotMach() 'If Reqd Days Change the Total Capacity will Change
            Call ShowMonth()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Derives required days from the ticked rows: capacity = PCSMC × total allotted machines ×
    ''' average efficiency, and days = quantity / capacity rounded to one decimal. Example: PCSMC
    ''' 100, two lines with 4 and 6 machines and efficiencies 0.8 and 0.6 give 100 × 10 × 0.7 = 700
    ''' per day, so 7000 pieces need 10.0 days.
    ''' </summary>
    Public Sub CalculateDayreqAndTotMach()
        ' Calculating Total Capacity Of  Alloted Lines
        'Reqd.Qty/Capacity This is the Reqd No.of Days
        Dim capsum, CAP, ReqDays As Double
        Dim sum As Integer = 0
        Dim picked As Integer = 0
        With grd1
            Dim i As Integer
            For i = 1 To .MaxRows
                .Row = i
                .Col = 6
                ' Column 6 holds "1" when the line is ticked; only ticked rows add to the
                ' efficiency sum, the machine total and the count.
                If .Text = "1" Then
                    .Col = 5
                    capsum = capsum + Val(.Text)
                    .Col = 4
                    sum = sum + Val(.Text)
                    picked = picked + 1
                End If
            Next
            tbAlloted.Text = (sum).ToString
            ' When no row is ticked, picked is 0 and this division has no usable result, but sum
            ' is then 0 and the branch below sets days to 0.
            CAP = (PCSMC * sum * (capsum / picked))
            tbpcmc.Text = PCSMC.ToString
            If sum > 0 Then
                ' A zero or negative capacity (for example PCSMC 0) also gives 0 days, which
                ' CheckForAccomodation refuses.
                If CAP <= 0 Then
                    ReqDays = 0
                Else
                    ReqDays = Math.Round(Val(txtwqty.Text) / CAP, 1)
                End If
            Else
                ReqDays = 0
            End If
            txtreqdays.Text = ReqDays.ToString
        End With
    End Sub

    ''' <summary>
    ''' Passes each PRODPLANNER row of the planner's dataset to PC.Accomodate with its unit, its
    ''' line and its START date for both date arguments, coloured blue.
    ''' </summary>
    Public Sub DisplayAccomodtion()
        ' Displaying The Qty  Of the Style As Per Accomodation Already Planned.
        Dim i As Integer = 0
        Dim LineId, UnitId As Integer
        With PC
            Dim j As Integer
            For j = i To .DsDateDtl.Tables("PRODPLANNER").Rows.Count - 1
                With .DsDateDtl.Tables("PRODPLANNER").Rows(j)
                    LineId = CInt(.Item("LINEID"))
                    UnitId = CInt(.Item("UNITID"))
                    PC.Accomodate(UnitId, LineId, CDate(.Item("START")), CDate(.Item("START")), True, System.Drawing.Color.Blue, 0, False)
                End With
            Next
        End With
    End Sub

    ''' <summary>
    ''' Works back from the end date: required days are rounded up, PC.CalcStDate gives the start
    ''' date, and sPlannedLinesBetween returns lines already planned in that window. For each ticked
    ''' line, every returned row for the same unit and line whose REMQTY is below the machines asked
    ''' for adds a message line; a null or empty result means the lines are free.
    ''' </summary>
    Public Sub CheckForAccomodation()
        ' This Function is Used To Check For Availability for Qty Entered On Selected Line and Selected Dates
        ' It Returns the Days For Completion of Qty With Respect to Availabile Capacity
        Dim errstr As String = ""
        Dim SLID, SUID, ReqMach As Integer
        With PC
            ' Both guards read the text boxes that CalculateDayreqAndTotMach fills, so that method
            ' must have run for the current ticks.
            If Val(tbAlloted.Text) <= 0 Then
                MsgBox("Check For Alloted Machines!", MsgBoxStyle.Exclamation, Me.Text)
                Return
            End If
            If Math.Ceiling(Val(txtreqdays.Text)) <= 0 Then
                MsgBox("Check For Days Required!", MsgBoxStyle.Exclamation, Me.Text)
                Return
            End If
            Dim ReqDays As Integer
            ' Rounded up so part days count as whole days: 7.2 days becomes 8.
            ReqDays = CInt(Math.Ceiling(Val(txtreqdays.Text)))
            Dim sdt As Date = .CalcStDate(ReqDays, txtendDt.Value)
            ' The derived start date replaces the shown start date, so the messages below show the
            ' window that was checked.
            txtstartdt.Text = sdt.ToShortDateString
            'Change The Start Date to The ReqDays 
            ' Now  Call a Sp Here which Will Give the Schedule based On Line Avail Between The Given Dates
            Dim ds As New DataSet
            Dim sqlParam() As Target.WovenServ.SqlParameter, sqlParamI(2) As Target.WovenServ.SqlParameter
            sqlParamI(0) = New Target.WovenServ.SqlParameter
            sqlParamI(0).ParameterName = "@ProdPlanID"
            sqlParamI(0).DbType = Target.WovenServ.DbType.Int32
            sqlParamI(0).Value = APRODPLANID

            sqlParamI(1) = New Target.WovenServ.SqlParameter
            sqlParamI(1).ParameterName = "@s"
            sqlParamI(1).DbType = Target.WovenServ.DbType.String
            ' Dates go to the procedure as strings formatted with SQLDateFormat, not as date
            ' types.
            sqlParamI(1).Value = Strings.Format(sdt, SQLDateFormat)

            sqlParamI(2) = New Target.WovenServ.SqlParameter
            sqlParamI(2).ParameterName = "@e"
            sqlParamI(2).DbType = Target.WovenServ.DbType.String
            sqlParamI(2).Value = Strings.Format(txtendDt.Value, SQLDateFormat)
            sqlParam = sqlParamI
            ds = FillDatasetFromProcedure("sPlannedLinesBetween", sqlParam)
            ' No dataset, no table or no rows all mean no planned lines clash, so the user is told
            ' the lines are free and nothing more is checked.
            If ds Is Nothing Then
                MsgBox("Seleted Lines  are  Free Between " & txtstartdt.Text & " - " & txtendDt.Value.ToShortDateString)
                Return
            ElseIf ds.Tables.Count = 0 Then
                MsgBox("Seleted Lines  are  Free Between " & txtstartdt.Text & " - " & txtendDt.Value.ToShortDateString)
                Return
            ElseIf ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Seleted Lines  are  Free Between " & txtstartdt.Text & " - " & txtendDt.Value.ToShortDateString)
                Return
            End If
            Dim flag As Boolean
            Dim j As Integer
            With grd1
                For j = 1 To .MaxRows
                    .Row = j
                    .Col = 6
                    If .Text = "1" Then
                        flag = True
                        ' Check Here For The Qty Available On Selected Day
                        .Col = 2
                        ' Column 2's CellTag holds the LineID and column 1's the UnitID, both set
                        ' when grd1 was filled.
                        SLID = Val(.CellTag)
                        .Col = 1
                        SUID = Val(.CellTag)
                        .Col = 4
                        ReqMach = Val(.Text)
                        ' The filter matches both unit and line, so a line with the same ID under
                        ' another unit is not counted against this one.
                        Dim DRW As DataRow() = ds.Tables(0).Select("UnitID = '" & SUID.ToString & "' And LineId = '" & SLID.ToString & "'")
                        If Not DRW Is Nothing Then
                            If DRW.Length > 0 Then
                                Dim K As Integer
                                For K = 0 To DRW.Length - 1
                                    ' Example: 6 machines asked for and a row with REMQTY 4 adds
                                    ' "<line name> AVAILABLE MACHINES ONLY - 4".
                                    If Val(DRW(K).Item("REMQTY")) < ReqMach Then
                                        .Col = 2
                                        errstr = errstr & .Text & " AVAILABLE MACHINES ONLY -  " & DRW(K).Item("REMQTY").ToString & vbLf
                                    End If
                                Next K
                            End If
                        End If
                    End If
                Next j
                ' flag stays False when no row is ticked, which gives a prompt instead of a free
                ' or not-free answer.
                If Not flag Then
                    MsgBox("Please Select the Lines Wanted !", MsgBoxStyle.Exclamation, Me.Text)
                ElseIf errstr <> "" Then
                    errstr = "LINE STATUS" + vbLf + errstr
                    MsgBox(errstr & vbLf & "REQUIRED MACHINES   NOT FREE   Between " & txtstartdt.Text & " - " & txtendDt.Value.ToShortDateString, MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Selected Lines are FREE Between " & txtstartdt.Text & " - " & txtendDt.Value.ToShortDateString)
                End If
            End With
        End With
    End Sub

    ''' <summary>
    ''' Calls sGetLineEffAndTimeStudyDtl through the web service with garment, style and plan ID,
    ''' converts the XML reply into a DataSet, fills grd1 from the LineEff table, reads the
    ''' TimeStudy figures and hands the dataset to the planner object.
    ''' </summary>
    Public Sub GetLineEffandTimestudyData()
        Dim ws As WovenServ.WovenService = New WovenServ.WovenService
        Dim myXmlDoc As New Xml.XmlDocument
        Dim strxml As String
        Dim ByPassParam() As Target.WovenServ.SqlParameter
        Dim sqlParamGarID As Target.WovenServ.SqlParameter
        Dim sqlParamSty As Target.WovenServ.SqlParameter
        Dim sqlParamPRODPLANID As Target.WovenServ.SqlParameter
        Dim ds As DataSet
        Try
            sqlParamGarID = New Target.WovenServ.SqlParameter
            sqlParamGarID.ParameterName = "@GarmentID"
            sqlParamGarID.Value = Val(txtGarDesc.Tag)
            sqlParamGarID.DbType = Target.WovenServ.DbType.Int32

            sqlParamSty = New Target.WovenServ.SqlParameter
            sqlParamSty.ParameterName = "@Style"
            sqlParamSty.Value = txtStyle.Text
            sqlParamSty.DbType = Target.WovenServ.DbType.String

            sqlParamPRODPLANID = New Target.WovenServ.SqlParameter
            sqlParamPRODPLANID.ParameterName = "@PRODPLANID"
            sqlParamPRODPLANID.Value = APRODPLANID
            sqlParamPRODPLANID.DbType = Target.WovenServ.DbType.Int32


            Dim paramSt(2) As Target.WovenServ.SqlParameter

            paramSt(0) = sqlParamGarID
            paramSt(1) = sqlParamSty
            paramSt(2) = sqlParamPRODPLANID
            ByPassParam = paramSt

            strxml = ws.FillDatasetFromProcedure("sGetLineEffAndTimeStudyDtl", ByPassParam).OuterXml
        Catch myException As Exception
            MsgBox(myException.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        myXmlDoc.LoadXml(strxml)
        ds = cnvtToDs(myXmlDoc)
        If ds.Tables.Count < 1 Then
            MsgBox("No Such Record  Found !", MsgBoxStyle.Exclamation, Me.Text)
            Return
        End If
        Dim i As Integer
        ' The reply holds tables in pairs: the first cell of each even table names the table after
        ' it. With four tables, table 1 takes the name in table 0 and table 3 the name in table 2;
        ' LineEff, TimeStudy and ProdPlanner are found by these names.
        For i = 0 To ds.Tables.Count - 1 Step 2
            ds.Tables(i + 1).TableName = ds.Tables(i).Rows(0).Item(0) 'Rename Table
        Next
        ' Clears the grid before refilling, so rows from an earlier load do not remain.
        grd1.MaxRows = 0
        If ds.Tables.Contains("LineEff") Then
            Dim myDataTable As DataTable = ds.Tables("LineEff")
            Dim j As Integer
            With grd1
                For j = 0 To myDataTable.Rows.Count - 1
                    If .MaxRows < j + 1 Then
                        .MaxRows = .MaxRows + 1
                    End If
                    .Row = j + 1
                    .Col = 1
                    ' Unit and line IDs go into CellTag while the names show as text;
                    ' CheckForAccomodation, btnOK_Click and the constructor read the IDs back from
                    ' the tags.
                    .CellTag = CType(myDataTable.Rows(j).Item("UnitID"), String)
                    .Text = CType(myDataTable.Rows(j).Item("Unit"), String)

                    .Col = 2
                    .CellTag = CType(myDataTable.Rows(j).Item("LineID"), String)
                    .Text = CType(myDataTable.Rows(j).Item("Line"), String)

                    .Col = 3
                    .Text = CType(myDataTable.Rows(j).Item("nomach"), String)
                    .CellTag = CType(myDataTable.Rows(j).Item("nomach"), String)

                    .Col = 5
                    ' An efficiency of -1 is shown as 1 and the cell turns yellow, so capacity
                    ' uses a factor of 1 for that line.
                    If myDataTable.Rows(j).Item("Efficiency") = -1 Then
                        .Text = CType(1, String)
                        .BackColor = System.Drawing.Color.Yellow
                    Else
                        .Text = CType(myDataTable.Rows(j).Item("Efficiency"), String)
                    End If

                Next
                myDataTable = Nothing
            End With
        Else
            MsgBox("Efficiency is not Entered For this Garment and Style  against any Factory  !", MsgBoxStyle.Exclamation, Me.Text)
        End If
        If ds.Tables.Contains("TimeStudy") Then
            ' Only the first TimeStudy row is read; if the table is missing the method returns
            ' before the planner object is set up.
            PCSMC = ds.Tables("TimeStudy").Rows(0).Item("PCMC")
            REQM = ds.Tables("TimeStudy").Rows(0).Item("Utilised")
            tbplannedmc.Text = REQM.ToString
        Else
            MsgBox("Time Study is not Performed For this  Garment and Style !", MsgBoxStyle.Exclamation, Me.Text)
            Return
        End If
        'Set Propertiesd of Planner Object 
        PC.CelHeight = 15
        PC.CellWidth = 2.5
        PC.CellBackColor = System.Drawing.Color.Green
        PC.MergeColor = System.Drawing.Color.Maroon
        PC.DsDateDtl = ds
        PC.DsUnitDtl = ds
        PC.CurrentSpread = grd1
        ' The calendar is filled here only when the plan has ProdPlanner rows; ShowMonth fills it
        ' for the current month in any case.
        If ds.Tables.Contains("ProdPlanner") Then
            PC.FillGridWithData(axdates, txtendDt.Value)
        End If
    End Sub

    ''' <summary>
    ''' Redraws axdates for the month in dtpcurr and then lets PC apply its blocking.
    ''' </summary>
    Public Sub ShowMonth()
        'Because This Procedure is Called Whenever Move From one Month To another
        PC.FillGridWithData(axdates, dtpcurr.Value)
        PC.Block()
    End Sub

    ''' <summary>
    ''' Writes both grids as HTML tables to Report.html under the common application data folder,
    ''' replacing any earlier file, and opens it in a new frmReports window.
    ''' </summary>
    Private Sub HTMLReport()
        Dim Str As String
        Dim fs4 As FileStream
        Dim sr As StreamWriter
        Dim i, j As Integer
        If Len(Dir(Application.CommonAppDataPath + "\Report.html", FileAttribute.Normal)) Then
            Kill(Application.CommonAppDataPath + "\Report.html")
        End If
        Try
            Str = ""
            Str = Str & " <Html><Body>"
            Str = Str + "<H4 Align=Center > <Font Face=Verdana> Sewing Planner</Font></H4>"
            Str = Str + "<TABLE border=1 cellspacing = 0.5 height =5 width=675>"
            With grd1
                ' Row 0 is the header row and is written with a Bisque background; the last grd1
                ' column is left out of the report.
                For i = 0 To .MaxRows
                    Str = Str & "<tr>"
                    For j = 1 To .MaxCols - 1
                        .Col = j
                        .Row = i
                        If .Col = 6 Then
                            If .Row = 0 Then
                                str = str + "<td style=" & Chr(34) & "BACKGROUND-COLOR: Bisque" & Chr(34) & "><Font Face=Verdana size=1 color=Black>" & .Text & " &nbsp;</font></td>"
                            Else
                                ' Column 6 is written as a word, not its raw value: "Free" when
                                ' the cell holds 1, otherwise "Accomodated".
                                If Val(.Text) = 1 Then
                                    Str = Str & "<td><Font Face=Verdana size=1 color=Black>Free</font></td>"
                                Else
                                    str = str & "<td><Font Face=Verdana size=1 color=Black>Accomodated</font></td>"
                                End If
                            End If
                        Else
                            If .Row = 0 Then
                                str = str + "<td style=" & Chr(34) & "BACKGROUND-COLOR: Bisque" & Chr(34) & "><Font Face=Verdana size=1 color=Black>" & .Text & " &nbsp;</font></td>"
                            Else
                                Str = Str & "<td><Font Face=Verdana size=1 color=Black>" & .Text & "&nbsp;</font></td>"
                            End If
                        End If
                    Next j
                    Str = Str & "</tr>"
                Next
            End With
            Str = Str & "</table><br>"

            Str = Str & "<H5 Align=Center > <Font Face=Verdana> Month - " & MonthName(dtpcurr.Value.Month) & " , " & dtpcurr.Value.Year.ToString & "</Font></H4>"
            Str = Str + "<TABLE border=1 cellspacing = 0.5 height =5 width=675>"
            With axdates
                For i = 0 To .MaxRows
                    Str = Str & "<tr>"
                    For j = 1 To .MaxCols
                        .Col = j
                        .Row = i
                        ' Calendar cells keep their Blue, Green or Maroon colours in the report;
                        ' other cells in the first two columns or the header row are shaded
                        ' Bisque.
                        If .BackColor.Equals(Color.Blue) Then
                            str = str + "<td style=" & Chr(34) & "BACKGROUND-COLOR: blue" & Chr(34) & "><Font Face=Verdana size=1 color=Black>" & .Text & " &nbsp;</font></td>"
                        ElseIf .BackColor.Equals(Color.Green) Then
                            str = str + "<td style=" & Chr(34) & "BACKGROUND-COLOR: Green" & Chr(34) & "><Font Face=Verdana size=1 color=Black>" & .Text & " &nbsp;</font></td>"
                        ElseIf .BackColor.Equals(Color.Maroon) Then
                            str = str + "<td style=" & Chr(34) & "BACKGROUND-COLOR: Maroon" & Chr(34) & "><Font Face=Verdana size=1 color=Black>" & .Text & " &nbsp;</font></td>"
                        Else
                            If .Col = 1 Or .Col = 2 Or .Row = 0 Then
                                str = str + "<td style=" & Chr(34) & "BACKGROUND-COLOR: Bisque" & Chr(34) & "><Font Face=Verdana size=1 color=Black>" & .Text & " &nbsp;</font></td>"
                            Else
                                Str = Str & "<td><Font Face=Verdana size=1 color=Black>" & .Text & "&nbsp;</font></td>"
                            End If
                        End If
                    Next j
                    Str = Str & "</tr>"
                Next
            End With
            Str = Str & "</table></html>"

            ' The file is written and closed before the browser control is pointed at it, so the
            ' whole page is on disk when it loads.
            fs4 = New FileStream(Application.CommonAppDataPath + "\Report.html", FileMode.Create)
            sr = New StreamWriter(fs4)
            sr.Write(Str)
            sr.Close()
            fs4.Close()
            Dim dd As New frmReports
            dd.WebControl.Navigate2(Application.CommonAppDataPath + "\Report.html")
            dd.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

    End Sub

#Region " Events "

    Private Sub grd1_ButtonClicked(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_ButtonClickedEvent) Handles grd1.ButtonClicked
        ' Clicking the tick-box button changes which lines count, so days and totals are
        ' recomputed.
        Call CalculateDayreqAndTotMach()
    End Sub

    ''' <summary>
    ''' Replaces every row of the caller's grid with the ticked lines of grd1, in grd1 order,
    ''' copying columns 1 to 4 and the unit and line IDs in the tags of columns 1 and 2, then closes
    ''' with OK. The constructor relies on this order when it restores machine counts.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim i, j As Integer
        j = 0
        Gg.MaxRows = 0
        With grd1
            For i = 1 To .MaxRows
                .Row = i
                .Col = 6
                If .Text = "1" Then
                    j = j + 1
                    Gg.MaxRows = Gg.MaxRows + 1
                    Gg.Row = j

                    .Col = 1
                    Gg.Col = 1
                    Dim st As String = .Text
                    Gg.Text = st
                    Gg.CellTag = .CellTag

                    Gg.Col = 2
                    .Col = 2
                    st = .Text
                    Gg.Text = st
                    Gg.CellTag = .CellTag
                    .Col = 3
                    Gg.Col = 3
                    st = .Text
                    Gg.Text = st

                    .Col = 4
                    Gg.Col = 4
                    st = .Text
                    Gg.Text = st
                End If
            Next
        End With
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub frmSeewingPlanner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Ends with two frozen columns in both grids, keeping unit and line names in view while
        ' scrolling.
        grd1.ColsFrozen = 1 : grd1.ColsFrozen = 2
        axdates.ColsFrozen = 1 : axdates.ColsFrozen = 2
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        ' This is  Cancel  Button 
        PC.ClearColor()
        PC.Block()
    End Sub

    Private Sub axdates_ClickEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_ClickEvent) Handles axdates.ClickEvent
        ' Only day cells beyond the two name columns are used; the cell's tag text is shown in
        ' tbGarshed.
        If e.col > 2 Then
            With axdates
                .Row = .ActiveRow
                .Col = .ActiveCol
                tbGarshed.Text = .CellTag 'this is for the style and garment
            End With
        End If
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        'Because This Procedure is Called Whenever Move From one Month To another
        dtpcurr.Value = dtpcurr.Value.AddMonths(1)
        ' Moves one month forward and redraws the calendar for that month; btnprev_Click does the
        ' same backwards.
        PC.Show(dtpcurr.Value.Month, dtpcurr.Value.Year)
    End Sub

    Private Sub btnprev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprev.Click
        'Because This Procedure is Called Whenever Move From one Month To another
        dtpcurr.Value = dtpcurr.Value.AddMonths(-1)
        PC.Show(dtpcurr.Value.Month, dtpcurr.Value.Year)
    End Sub

    Private Sub frmSeewingPlanner_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub grd1_ClickEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_ClickEvent) Handles grd1.ClickEvent
        CLICKED = True
    End Sub

    Private Sub btnCanceld_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCanceld.Click
        Me.Close()
    End Sub

    Private Sub Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        HTMLReport()
    End Sub

    Private Sub btnMag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMag.Click
        ' Moves axdates and tbGarshed into a maximized modal window for a larger view; after the
        ' window closes they are undocked and put back in GroupBox1 before the window is disposed.
        Dim f As New Form
        f.Width = 812
        f.Height = 612
        f.WindowState = FormWindowState.Maximized
        ' Adding a control to another form's Controls takes it out of GroupBox1, which is why both
        ' are added back to GroupBox1 after ShowDialog returns.
        f.Controls.Add(tbGarshed)
        tbGarshed.Dock = DockStyle.Top
        Dim Splt As New Splitter
        f.Controls.Add(Splt)
        Splt.Dock = DockStyle.Top
        f.Controls.Add(axdates)
        axdates.Dock = DockStyle.Fill
        axdates.BringToFront()
        f.ShowDialog()
        axdates.Dock = DockStyle.None
        tbGarshed.Dock = DockStyle.None
        GroupBox1.Controls.Add(axdates)
        GroupBox1.Controls.Add(tbGarshed)
        f.Dispose()
    End Sub

    Private Sub grd1_EditChange(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_EditChangeEvent) Handles grd1.EditChange
        ' Typing a new machine count recomputes days and totals as it is typed.
        Call CalculateDayreqAndTotMach()
    End Sub

    Private Sub BTNCHECKAVBL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNCHECKAVBL.Click
        Call CheckForAccomodation()
    End Sub

    Private Sub dtpcurr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpcurr.KeyDown
        ' Enter applies the picked month to the calendar and sets the text back to white;
        ' dtpcurr_ValueChanged turns it orange, so orange means a month picked but not yet shown.
        If e.KeyCode = Keys.Enter Then
            PC.Show(dtpcurr.Value.Month, dtpcurr.Value.Year)
            dtpcurr.ForeColor = Color.White
        End If
    End Sub

    Private Sub dtpcurr_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpcurr.ValueChanged
        dtpcurr.ForeColor = Color.Orange
    End Sub


#End Region


End Class
