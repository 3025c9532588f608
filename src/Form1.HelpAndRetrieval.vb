' Lookup dialogs and loaders that fill the form's CriticalPathS dataset, which has a one-row
' Header table, a Detail table of tasks and a UserDetail table of task users. Each lookup either
' gets a typed result from HelpObj or sets the form-level column arrays and HelpQry. In the second
' case it opens a frmHelp dialog and then reads the chosen row from HelpDT. Either way it copies
' the pick into the header row or the detail rows. Loading a saved critical path runs GetCPHeader,
' GetCPDetail and GetCPUserDetail in turn, each sending SQL through a WovenService call and
' turning the returned XML into a DataSet. The Enable procedures switch panels between search, new
' and edit states, and the radio and date handlers mirror their controls into the header row.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Help Procedures "

    ''' <summary>
    ''' Builds a filter from the current header so the sample search offers only samples that match
    ''' the mode and any company, buyer, garment or season already picked. On a pick, it fills the
    ''' header from the chosen sample.
    ''' </summary>
    Private Sub SampleHelp(ByVal StartingWith As String)
        ' Does nothing unless the sample option is selected, since the header is filled as a
        ' sample order.
        If Me.rbtnSample.Checked = False Then Exit Sub
        Dim Sample As clsGblSearch.SampleType = New clsGblSearch.SampleType
        Dim strWHCond As New System.Text.StringBuilder
        ' New mode lists samples with TAStatus N, and every other mode lists those with Y.
        If OPTYPE = "New" Then
            strWHCond.Append(" and TAStatus = 'N'")
        Else
            strWHCond.Append(" and TAStatus = 'Y'")
        End If
        ' Each ID adds a clause only when it is above zero. For example, in New mode with
        ' CompanyID 2 and the other IDs 0, the filter is " and TAStatus = 'N' and CompID = 2".
        If CriticalPathS.Tables("Header").Rows(0).Item("CompanyID") > 0 Then strWHCond.Append(" and CompID = " & CriticalPathS.Tables("Header").Rows(0).Item("CompanyID").ToString)
        If CriticalPathS.Tables("Header").Rows(0).Item("BuyerID") > 0 Then strWHCond.Append(" and B.BuyerID = " & CriticalPathS.Tables("Header").Rows(0).Item("BuyerID").ToString)
        If CriticalPathS.Tables("Header").Rows(0).Item("GarmentID") > 0 Then strWHCond.Append(" and GarmentID = " & CriticalPathS.Tables("Header").Rows(0).Item("GarmentID").ToString)
        If CriticalPathS.Tables("Header").Rows(0).Item("SeasonId") > 0 Then strWHCond.Append(" and S.SeasonId = " & CriticalPathS.Tables("Header").Rows(0).Item("SeasonId").ToString)

        Sample = Me.HelpObj.SampleHelp(StartingWith, strWHCond.ToString)
        If Sample.Ret Then
            CriticalPathS.Tables("Header").Rows(0).Item("CompanyID") = Sample.CompanyID
            CriticalPathS.Tables("Header").Rows(0).Item("Company") = Sample.Company
            CriticalPathS.Tables("Header").Rows(0).Item("BuyerID") = Sample.BuyerID
            CriticalPathS.Tables("Header").Rows(0).Item("Buyer") = Sample.Buyer
            CriticalPathS.Tables("Header").Rows(0).Item("OrderNo") = Sample.OrderNo
            CriticalPathS.Tables("Header").Rows(0).Item("Style") = Sample.Style
            ' A sample order is not bulk, so the flag is cleared and Ipono set to 0;
            ' CriticalPathHelp then filters by SampleID.
            CriticalPathS.Tables("Header").Rows(0).Item("OrderTypeIsBulk") = False
            CriticalPathS.Tables("Header").Rows(0).Item("Ipono") = 0
            CriticalPathS.Tables("Header").Rows(0).Item("SampleID") = Sample.SampNo
            CriticalPathS.Tables("Header").Rows(0).Item("SampleNo") = Sample.SampSNo
            CriticalPathS.Tables("Header").Rows(0).Item("SampleDate") = CDate(Sample.SampDt)
            CriticalPathS.Tables("Header").Rows(0).Item("Garment") = Sample.Garment
            CriticalPathS.Tables("Header").Rows(0).Item("GarmentID") = Sample.GarmentId
            CriticalPathS.Tables("Header").Rows(0).Item("SeasonID") = Sample.SeasonId
            CriticalPathS.Tables("Header").Rows(0).Item("Season") = Sample.Season
            ' Rebinds the header controls after the row is changed in code, then derives WeekDay
            ' from the company just set.
            ResetHeaderBindings()
            WeekDay = GetWeekDay(CInt(CriticalPathS.Tables("Header").Rows(0).Item("CompanyID")))
            ' Disables the order type group once a sample has filled the header.
            grpOrderType.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Adds a task chosen from the track master as a new detail row after the grid's active row,
    ''' offering only tasks not already in the detail table.
    ''' </summary>
    Sub TaskHelp()
        ReDim StrColName(1)
        ReDim StrColCap(1)
        ReDim StrColWidth(1)
        StrColName(0) = "TaskID"
        StrColName(1) = "TaskName"
        StrColCap(0) = "TaskId"
        StrColCap(1) = "TaskName"
        StrColWidth(0) = 0   '1st Column Not Display
        StrColWidth(1) = 250
        ' The leading 0 keeps the NOT IN list valid when Detail is empty. With tasks 4 and 7
        ' present, the list becomes (0,4,7).
        HelpQry = " select TrackId as TaskID,TrackName as TaskName from tblTrackMst where TrackId not in (0"
        For Each ROW As DataRow In CriticalPathS.Tables("Detail").Rows
            HelpQry &= "," & Convert.ToString(ROW.Item("TaskID"))
        Next
        HelpQry &= ") order by TrackId "

        Dim objHelp As New frmHelp
        Dim intCol As Integer

        ' HelpDT is checked after the dialog is disposed, and a row in it is taken as the user's
        ' pick.
        If objHelp.PopulateControls(1, "TrackName Help", 1, "", True) = True Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()

        If HelpDT.Rows.Count <> 0 Then
            Dim dr As DataRow
            dr = CriticalPathS.Tables("Detail").NewRow
            dr.Item("TaskID") = HelpDT.Rows(0).Item("TaskID")
            dr.Item("TaskName") = HelpDT.Rows(0).Item("TaskName")
            ' New rows start planned for today with 1 day of lead time and no dependency
            ' (DependantTaskID 0).
            dr.Item("PlannedDate") = Date.Now
            dr.Item("Days") = 1
            dr.Item("DependantTaskID") = 0
            dr.Item("DependantTaskName") = ""
            ' SerialNo takes the active row number, and the rows after it are not renumbered here.
            dr.Item("SerialNo") = grdDetails.ActiveRow
            ' ActiveRow is 1-based while data rows are 0-based, so inserting at ActiveRow puts the
            ' new row just after the active one. With 5 rows and ActiveRow 3 it lands at index 3.
            ' When the count equals ActiveRow, the active row is last and the new row is appended.
            If CriticalPathS.Tables("Detail").Rows.Count = grdDetails.ActiveRow Then
                CriticalPathS.Tables("Detail").Rows.Add(dr)
            Else
                CriticalPathS.Tables("Detail").Rows.InsertAt(dr, grdDetails.ActiveRow)
            End If
            intCol = grdDetails.ActiveRow
            ResetDetailBindings()
            ' Moves the cursor to column 5, the cell DependantTaskHelp fills, on the new row,
            ' which is grid row ActiveRow + 1.
            grdDetails.Col = 5
            grdDetails.Row = intCol + 1
            grdDetails.Action = FPSpread.ActionConstants.ActionActiveCell
            grdDetails.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick the dependency for the active task from the tasks in the rows above it,
    ''' then writes the choice to the active data row and to the grid cell.
    ''' </summary>
    Sub DependantTaskHelp()
        ReDim StrColName(1)
        ReDim StrColCap(1)
        ReDim StrColWidth(1)
        StrColName(0) = "TaskID"
        StrColName(1) = "TaskName"
        StrColCap(0) = "TaskId"
        StrColCap(1) = "TaskName"
        StrColWidth(0) = 0   '1st Column Not Display
        StrColWidth(1) = 250
        ' The leading 0 keeps the IN list valid when the active row is the first one. 0 is also
        ' the DependantTaskID that TaskHelp gives new rows.
        HelpQry = " select TrackId as TaskID,TrackName as TaskName from tblTrackMst where TrackId in (0"

        For Each ROW As DataRow In CriticalPathS.Tables("Detail").Rows
            ' Stops at the active row's own data row (ActiveRow - 1). With ActiveRow 3, only rows
            ' 0 and 1 are added to the list.
            If ROW Is CriticalPathS.Tables("Detail").Rows(grdDetails.ActiveRow - 1) Then Exit For
            HelpQry &= "," & Convert.ToString(ROW.Item("TaskID"))
        Next

        HelpQry &= ") order by TrackId "

        Dim objHelp As New frmHelp
        grdDetails.Row = grdDetails.ActiveRow
        grdDetails.Col = 5
        ' The current text of column 5 seeds the dialog's search.
        If objHelp.PopulateControls(1, "TrackName Help", 1, Trim(grdDetails.Text), True) = True Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()

        If HelpDT.Rows.Count <> 0 Then
            CriticalPathS.Tables("Detail").Rows(grdDetails.ActiveRow - 1).Item("DependantTaskID") = HelpDT.Rows(0).Item("TaskID")
            CriticalPathS.Tables("Detail").Rows(grdDetails.ActiveRow - 1).Item("DependantTaskName") = HelpDT.Rows(0).Item("TaskName")
            grdDetails.Row = grdDetails.ActiveRow
            grdDetails.Col = 5
            ' The grid cell is set as well as the data row, so the name shows without a rebind.
            grdDetails.Text = CStr(HelpDT.Rows(0).Item("TaskName"))
        End If
    End Sub

    ''' <summary>
    ''' Puts the picked buyer's name in the text box and its ID in the header. Nothing changes when
    ''' Ret is False.
    ''' </summary>
    Sub BuyerHelp(ByVal StartingWith As String)
        Dim Buyer As clsGblSearch.BuyerType = New clsGblSearch.BuyerType
        Buyer = Me.HelpObj.BuyerHelp(StartingWith, True, 0)
        If Buyer.Ret Then
            txtBuyer.Text = Buyer.Buyer
            CriticalPathS.Tables("Header").Rows(0).Item("BuyerID") = Buyer.BuyerId
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as BuyerHelp, for the company.
    ''' </summary>
    Sub CompanyHelp(ByVal StartingWith As String)
        Dim Company As clsGblSearch.CompanyType = New clsGblSearch.CompanyType
        Company = Me.HelpObj.CompanyHelp(StartingWith)
        If Company.Ret Then
            txtCompany.Text = Company.Company
            CriticalPathS.Tables("Header").Rows(0).Item("CompanyID") = Company.CompanyId
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as BuyerHelp, for the season.
    ''' </summary>
    Sub SeasonHelp(ByVal StartingWith As String)
        Dim Season As clsGblSearch.SeasonType = New clsGblSearch.SeasonType
        Season = Me.HelpObj.SeasonMaster(StartingWith)
        If Season.Ret Then
            txtSeason.Text = Season.Season
            CriticalPathS.Tables("Header").Rows(0).Item("SeasonID") = Season.SeasonId
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as BuyerHelp, for the garment.
    ''' </summary>
    Sub GarmentHelp(ByVal StartingWith As String)
        Dim Garment As clsGblSearch.GarmentType = New clsGblSearch.GarmentType
        Garment = Me.HelpObj.GarmentMaster(StartingWith, False, "", "")
        If Garment.Ret Then
            txtGarment.Text = Garment.Garment
            CriticalPathS.Tables("Header").Rows(0).Item("GarmentID") = Garment.GarmentId
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other lookups, no ID is stored; the style text itself goes into the header.
    ''' </summary>
    Sub StyleHelp(ByVal StartingWith As String)
        Dim Style As clsGblSearch.StyleType = New clsGblSearch.StyleType
        Style = Me.HelpObj.Stylehelp(StartingWith, "")
        If Style.ret Then
            txtStyle.Text = Style.style
            CriticalPathS.Tables("Header").Rows(0).Item("Style") = Style.style
        End If
    End Sub

    ''' <summary>
    ''' Lets the user choose a template name and loads it with LoadTemplate; this runs only in New
    ''' mode.
    ''' </summary>
    Sub TrackTemplateRetrive(ByVal StartingWith As String)
        If Me.OPTYPE = "New" Then
        Else
            Exit Sub
        End If
        ' Leaves an already chosen template untouched, so a template is picked at most once per
        ' header.
        If Trim(CType(CriticalPathS.Tables("Header").Rows(0).Item("Template"), String)).Length > 0 Then
            Exit Sub
        End If
        If CriticalPathS.Tables("Header").Rows.Count = 0 Then
            MsgBox("Select the IPOno/SampleNo.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            txtIpono.Focus()
            Exit Sub
        End If

        ReDim StrColName(0)
        ReDim StrColCap(0)
        ReDim StrColWidth(0)
        StrColName(0) = "Template"
        StrColCap(0) = "Template"
        StrColWidth(0) = 250
        ' Offers each distinct Type in tblTrackAssign as a template name, in sorted order.
        HelpQry = " select distinct Type as Template from tblTrackAssign order by type "

        Dim objHelp As New frmHelp
        If objHelp.PopulateControls(0, "Template Help", 0, StartingWith, True) = True Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()

        If HelpDT.Rows.Count <> 0 Then
            txtTemplate.Text = CStr(HelpDT.Rows(0).Item("Template"))
            CriticalPathS.Tables("Header").Rows(0).Item("Template") = HelpDT.Rows(0).Item("Template")
            ' The header keeps the value as returned, while LoadTemplate receives the trimmed
            ' text.
            LoadTemplate(txtTemplate.Text.Trim)
        End If
    End Sub

    ''' <summary>
    ''' Opens a lookup of saved critical paths for the current order type. On a pick, it reloads the
    ''' header, tasks and users from that path.
    ''' </summary>
    Sub CriticalPathHelp(ByVal StartingWith As String)
        Dim HelpSTR As New System.Text.StringBuilder
        ReDim StrColName(3)
        ReDim StrColCap(3)
        ReDim StrColWidth(3)
        StrColName(0) = "CPNo"
        StrColName(1) = "CPDate"
        ' Column 2 shows Ipono for bulk and SampleId for sample, matching the view queried below.
        If rbtnBulk.Checked Then StrColName(2) = "Ipono" Else StrColName(2) = "SampleId"
        StrColName(3) = "Style"
        StrColCap(0) = "CPNo"
        StrColCap(1) = "CPDate"
        If rbtnBulk.Checked Then StrColCap(2) = "Ipono" Else StrColCap(2) = "SampleNo"
        StrColCap(3) = "Style"
        StrColWidth(0) = 100
        StrColWidth(1) = 100
        StrColWidth(2) = 120
        StrColWidth(3) = 120
        If rbtnBulk.Checked Then
            ' Convert style 103 shows TADt as dd/mm/yyyy, and "where 1=1" lets every later filter
            ' begin with "and".
            HelpSTR.Append(" select TANo as CPNo,convert(varchar(10),TADt,103) as CPDate,Ipono,Style ")
            HelpSTR.Append(" from vBulkCP where 1=1   ")
        Else
            HelpSTR.Append(" select TANo as CPNo,convert(varchar(10),TADt,103) as CPDate,SampleId,Style  ")
            HelpSTR.Append(" from vSampleCP where 1=1 ")
        End If

        ' The view follows the radio button, but this filter follows the header flag;
        ' rbtnBulk_CheckedChanged keeps the two equal. A zero ID adds no filter, so every path of
        ' that type is listed.
        If CBool(CriticalPathS.Tables("Header").Rows(0).Item("OrderTypeIsBulk")) Then
            If CriticalPathS.Tables("Header").Rows(0).Item("Ipono") > 0 Then
                HelpSTR.Append(" and Ipono = " & CriticalPathS.Tables("Header").Rows(0).Item("Ipono").ToString)
            End If
        Else
            If CriticalPathS.Tables("Header").Rows(0).Item("SampleID") > 0 Then
                HelpSTR.Append(" and SampleID = " & CriticalPathS.Tables("Header").Rows(0).Item("SampleID").ToString)
            End If
        End If

        ' strBuyerIds is appended as it stands after IN, so it must already be a bracketed list
        ' such as (3,5).
        HelpSTR.Append(" And BuyerId in " & Trim(gblUserDet.strBuyerIds))
        HelpQry = HelpSTR.ToString
        ' Lists the highest TANo first.
        HelpQry &= " Order by TANo Desc"

        Dim objHelp As New frmHelp
        If objHelp.PopulateControls(0, "CP Help", 1, StartingWith, True) = True Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()

        If HelpDT.Rows.Count <> 0 Then
            CriticalPathS.Tables("Header").Rows(0).Item("CriticalPathNo") = HelpDT.Rows(0).Item("CPno")
            ' The header row is filled before rebinding and before the details load. GetCPDetail
            ' and GetCPUserDetail append rows, so any rows already in those tables remain.
            GetCPHeader(CInt(CriticalPathS.Tables("Header").Rows(0).Item("CriticalPathNo")))
            ResetHeaderBindings()
            GetCPDetail(CInt(CriticalPathS.Tables("Header").Rows(0).Item("CriticalPathNo")))
            GetCPUserDetail(CInt(CriticalPathS.Tables("Header").Rows(0).Item("CriticalPathNo")))
            ' Planned dates are recalculated, and the grid rebound, only when ValidToCalculate
            ' returns True.
            If ValidToCalculate() Then
                CalculatePlannedDate()
                ResetDetailBindings()
            End If
            ' Switches the toolbar to its edit or delete state for the loaded path.
            ToolbarWhenEditOrDelete(tbrGeneral)
        End If
    End Sub

    ''' <summary>
    ''' Appends one UserDetail row for each distinct task and user pair assigned to the path, joined
    ''' to tblUsermst to get the user name.
    ''' </summary>
    Public Sub GetCPUserDetail(ByVal CPno As Integer)
        Dim ROW As DataRow
        Dim WS As New WovenServ.WovenService, s_XMLSchema As String
        Dim ds As New DataSet
        ' The service returns XML, which is loaded into an XmlDocument and converted by cnvtToDs;
        ' GetCPDetail and GetCPHeader use the same round trip.
        s_XMLSchema = WS.FillDatasetFromQuery(" select distinct C.TrackID,C.UserID,U.UserName from tblCPuserdtl as C,tblUsermst as U where C.UserID = U.UserID and TANo = " & CPno.ToString, Nothing).OuterXml
        Dim _xmld As New System.Xml.XmlDocument
        _xmld.LoadXml(s_XMLSchema)
        ds = cnvtToDs(_xmld)

        ' When no table comes back, nothing is added.
        If ds.Tables.Count > 0 Then
            For Each DRow As DataRow In ds.Tables(0).Rows
                ROW = Me.CriticalPathS.Tables("UserDetail").NewRow()
                ROW.Item("TaskID") = DRow.Item("TrackID")
                ROW.Item("UserID") = DRow.Item("UserID")
                ROW.Item("UserName") = DRow.Item("UserName")
                Me.CriticalPathS.Tables("UserDetail").Rows.Add(ROW)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Appends the path's tasks to Detail, mapping the view's columns: TrackID to TaskID, LeadDays
    ''' to Days and TaSlno to SerialNo.
    ''' </summary>
    Public Sub GetCPDetail(ByVal CPno As Integer)
        Dim ROW As DataRow
        Dim WS As New WovenServ.WovenService, s_XMLSchema As String
        Dim ds As New DataSet
        ' Ordering by the serial number keeps the Detail rows in their saved sequence, which the
        ' row-index logic in TaskHelp and DependantTaskHelp works against.
        s_XMLSchema = WS.FillDatasetFromQuery(" select * from vCPdetail where TAno = " & CPno.ToString & " order by Taslno ", Nothing).OuterXml
        Dim _xmld As New System.Xml.XmlDocument
        _xmld.LoadXml(s_XMLSchema)
        ds = cnvtToDs(_xmld)

        For Each DRow As DataRow In ds.Tables(0).Rows
            ROW = Me.CriticalPathS.Tables("Detail").NewRow()
            ROW.Item("TaskID") = DRow.Item("TrackID")
            ROW.Item("TaskName") = DRow.Item("TrackName")
            ROW.Item("FirstPlannedDate") = DRow.Item("First_PlannedDt")
            ROW.Item("PlannedDate") = DRow.Item("PlannedDt")
            ROW.Item("Days") = DRow.Item("LeadDays")
            ROW.Item("DependantTaskID") = DRow.Item("Depend_TrackID")
            ROW.Item("DependantTaskName") = DRow.Item("DependantTrack")
            ROW.Item("SerialNo") = DRow.Item("TaSlno")
            ' Only TaskGroup C marks a task as colour-wise. Any other value, including null
            ' (Convert.ToString gives an empty string), gives False.
            If Convert.ToString(DRow.Item("TaskGroup")) = "C" Then
                ROW.Item("IsTaskColorWise") = True
            Else
                ROW.Item("IsTaskColorWise") = False
            End If
            Me.CriticalPathS.Tables("Detail").Rows.Add(ROW)
        Next
    End Sub

    ''' <summary>
    ''' Copies the vCP record for the path number into the header row, restricted to type B or S by
    ''' the bulk radio button. It reads row 0, so a path of that type must exist.
    ''' </summary>
    Public Sub GetCPHeader(ByVal CPno As Integer)
        Dim WS As New WovenServ.WovenService, s_XMLSchema As String, ds As New DataSet
        If rbtnBulk.Checked Then
            s_XMLSchema = WS.FillDatasetFromQuery(" select * from vCP where TAno = " & CPno.ToString & " and Type = 'B' ", Nothing).OuterXml
        Else
            s_XMLSchema = WS.FillDatasetFromQuery(" select * from vCP where TAno = " & CPno.ToString & " and Type = 'S' ", Nothing).OuterXml
        End If
        Dim _xmld As New System.Xml.XmlDocument
        _xmld.LoadXml(s_XMLSchema)
        ds = cnvtToDs(_xmld)
        Me.CriticalPathS.Tables("Header").Rows(0).Item("CriticalPathNo") = ds.Tables(0).Rows(0).Item("TAno")
        Me.CriticalPathS.Tables("Header").Rows(0).Item("CriticalPathDate") = ds.Tables(0).Rows(0).Item("TADt")
        Me.CriticalPathS.Tables("Header").Rows(0).Item("CompanyID") = ds.Tables(0).Rows(0).Item("CompanyID")
        Me.CriticalPathS.Tables("Header").Rows(0).Item("Company") = ds.Tables(0).Rows(0).Item("Company")
        Me.CriticalPathS.Tables("Header").Rows(0).Item("BuyerID") = ds.Tables(0).Rows(0).Item("BuyerID")
        Me.CriticalPathS.Tables("Header").Rows(0).Item("Buyer") = ds.Tables(0).Rows(0).Item("Buyer")
        Me.CriticalPathS.Tables("Header").Rows(0).Item("OrderNo") = ds.Tables(0).Rows(0).Item("OrderNo")
        Me.CriticalPathS.Tables("Header").Rows(0).Item("OrderQty") = ds.Tables(0).Rows(0).Item("Qty")
        Me.CriticalPathS.Tables("Header").Rows(0).Item("OrderDate") = ds.Tables(0).Rows(0).Item("OrderDate")
        Me.CriticalPathS.Tables("Header").Rows(0).Item("ShipDate") = ds.Tables(0).Rows(0).Item("ShipDt")
        Me.CriticalPathS.Tables("Header").Rows(0).Item("Style") = ds.Tables(0).Rows(0).Item("Style")
        Me.CriticalPathS.Tables("Header").Rows(0).Item("SeasonID") = ds.Tables(0).Rows(0).Item("SeasonID")
        Me.CriticalPathS.Tables("Header").Rows(0).Item("Season") = ds.Tables(0).Rows(0).Item("Season")
        Me.CriticalPathS.Tables("Header").Rows(0).Item("GarmentID") = ds.Tables(0).Rows(0).Item("GarmentID")
        Me.CriticalPathS.Tables("Header").Rows(0).Item("Garment") = ds.Tables(0).Rows(0).Item("Garment")
        ' Type B sets the bulk flag, and any other value clears it.
        If ds.Tables(0).Rows(0).Item("Type") = "B" Then Me.CriticalPathS.Tables("Header").Rows(0).Item("OrderTypeIsBulk") = True Else Me.CriticalPathS.Tables("Header").Rows(0).Item("OrderTypeIsBulk") = False
        Me.CriticalPathS.Tables("Header").Rows(0).Item("Ipono") = ds.Tables(0).Rows(0).Item("Ipono")
        Me.CriticalPathS.Tables("Header").Rows(0).Item("SampleID") = ds.Tables(0).Rows(0).Item("SampleID")
        Me.CriticalPathS.Tables("Header").Rows(0).Item("SampleNo") = ds.Tables(0).Rows(0).Item("SampleNo")
        Me.CriticalPathS.Tables("Header").Rows(0).Item("SampleDate") = ds.Tables(0).Rows(0).Item("SampleDate")
        ' Maps O to 0, S to 1 and anything else to 2. These are the same numbers
        ' rbtnOrderDt_CheckedChanged writes for order date, ship date and the remaining option.
        If ds.Tables(0).Rows(0).Item("PlanDtBasedOn") = "O" Then Me.CriticalPathS.Tables("Header").Rows(0).Item("PlanDateBasedOn") = 0 Else If ds.Tables(0).Rows(0).Item("PlanDtBasedOn") = "S" Then Me.CriticalPathS.Tables("Header").Rows(0).Item("PlanDateBasedOn") = 1 Else Me.CriticalPathS.Tables("Header").Rows(0).Item("PlanDateBasedOn") = 2
        ' F means forward planning, and any other code clears the flag.
        If ds.Tables(0).Rows(0).Item("PlanDtType") = "F" Then
            Me.CriticalPathS.Tables("Header").Rows(0).Item("PlanDateIsForward") = True
        Else
            Me.CriticalPathS.Tables("Header").Rows(0).Item("PlanDateIsForward") = False
        End If
        Me.CriticalPathS.Tables("Header").Rows(0).Item("PlanBasedOnDate") = ds.Tables(0).Rows(0).Item("PlanBaseDate")
        Me.CriticalPathS.Tables("Header").Rows(0).Item("CreatorID") = ds.Tables(0).Rows(0).Item("EntryUserID")
        Me.CriticalPathS.Tables("Header").Rows(0).Item("CreationDate") = ds.Tables(0).Rows(0).Item("EntryDt")
        Me.CriticalPathS.Tables("Header").Rows(0).Item("LastUpdaterID") = ds.Tables(0).Rows(0).Item("LstModifyId")
        Me.CriticalPathS.Tables("Header").Rows(0).Item("LastUpdationDate") = ds.Tables(0).Rows(0).Item("LstUpdDt")
        ' Only Y marks the path as closed.
        If ds.Tables(0).Rows(0).Item("Closed") = "Y" Then Me.CriticalPathS.Tables("Header").Rows(0).Item("Closed") = True Else Me.CriticalPathS.Tables("Header").Rows(0).Item("Closed") = False
        Me.CriticalPathS.Tables("Header").Rows(0).Item("Template") = ds.Tables(0).Rows(0).Item("Template_Type")
        ' PlanBaseDate also fills CustomDate, so both start with the saved base date.
        Me.CriticalPathS.Tables("Header").Rows(0).Item("CustomDate") = ds.Tables(0).Rows(0).Item("PlanBaseDate")
    End Sub

    ''' <summary>
    ''' Search state: only the search panel and the header fields are usable. The template panel,
    ''' grid operations and grid stay off.
    ''' </summary>
    Public Sub EnableBeforeSearch()
        Me.pnlCriticalPath.Enabled = True   'Search Related Buttons
        Me.grpHeader.Enabled = True         'Order Related fields
        Me.pnlTemplate.Enabled = False      'Template Related buttons
        Me.pnlGridOperations.Enabled = False    'Grid operation buttons
        Me.grpDetails.Enabled = False       'grdDetails
    End Sub

    ''' <summary>
    ''' New state: search is locked, and every part used to build a path is enabled.
    ''' </summary>
    Public Sub EnableForNew()
        Me.pnlCriticalPath.Enabled = False
        Me.grpHeader.Enabled = True
        Me.pnlTemplate.Enabled = True
        Me.pnlGridOperations.Enabled = True
        Me.grpDetails.Enabled = True
    End Sub

    ''' <summary>
    ''' Edit state: the header and template are locked so a loaded path keeps its order and
    ''' template, while the grid rows can still be changed.
    ''' </summary>
    Public Sub EnableForEdit()
        Me.pnlCriticalPath.Enabled = False
        Me.grpHeader.Enabled = False
        Me.pnlTemplate.Enabled = False
        Me.pnlGridOperations.Enabled = True
        Me.grpDetails.Enabled = True
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking, so the bulk flag follows the button
    ''' either way. Only the checked case clears the number boxes and moves input to Ipono.
    ''' </summary>
    Private Sub rbtnBulk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnBulk.CheckedChanged
        CriticalPathS.Tables("Header").Rows(0).Item("OrderTypeIsBulk") = rbtnBulk.Checked
        If rbtnBulk.Checked Then
            txtIpono.Text = ""
            txtSampleNo.Text = ""
            txtSampleNo.Enabled = False
            lblSampleno.Enabled = False
            txtIpono.Enabled = True
            lblIpono.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The events of rbtnOrderDt and rbtnShipDt are handled. The value is taken from whichever of the three
    ''' buttons is checked when it fires.
    ''' </summary>
    Private Sub rbtnOrderDt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnOrderDt.CheckedChanged, rbtnShipDt.CheckedChanged
        ' Both buttons fire when the selection moves between them. Choosing a third option
        ' unchecks one of them, and with neither checked the value becomes 2.
        If rbtnOrderDt.Checked Then
            CriticalPathS.Tables("Header").Rows(0).Item("PlanDateBasedOn") = 0
        ElseIf rbtnShipDt.Checked Then
            CriticalPathS.Tables("Header").Rows(0).Item("PlanDateBasedOn") = 1
        Else
            CriticalPathS.Tables("Header").Rows(0).Item("PlanDateBasedOn") = 2
        End If
    End Sub

    ''' <summary>
    ''' Also fires on uncheck, so choosing the other direction writes False.
    ''' </summary>
    Private Sub rbtnForward_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnForward.CheckedChanged
        CriticalPathS.Tables("Header").Rows(0).Item("PlanDateIsForward") = rbtnForward.Checked
    End Sub

    ''' <summary>
    ''' Copies each date change straight into the header row.
    ''' </summary>
    Private Sub dtpBasedOnDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpBasedOnDate.ValueChanged
        CriticalPathS.Tables("Header").Rows(0).Item("PlanBasedOnDate") = dtpBasedOnDate.Value
    End Sub

#End Region

End Class
