' Lets a user search critical-path task assignments of bulk orders or samples, tick tasks
' complete, add progress (WIP) comments and save through the WovenService web service. One DataSet
' holds a single-row Header of search filters, plus the Ipono result list, the Task rows of the
' chosen order or sample, and one task's WIP history. Lookups fill Header, Load fills Ipono, a
' double click on the IPO grid fills Task and the picture, and a WIP button fills WIP. Each Get
' method replaces its table and must be followed by its Reset...Bindings method, which copies the
' table into the grid row by row.
Imports System.Text
Imports System.IO

Public Class frmCriticalPathUpdate
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

	Public Sub New()
		MyBase.New()

		' The tables are built before InitializeComponent because the radio-button and grid
		' handlers read and write DS.Tables("Header").Rows(0). If any of them fires while the
		' controls are being set up, the header row already exists.
		CreateDataSet()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub

#End Region


#Region "declarations"

    ''' <summary>
    ''' Shared by every method. Header always holds exactly one row, since CreateDataSet and
    ''' ClearControls each add it back, and every Rows(0) access relies on that. Ipono, Task and WIP
    ''' are refilled by their Get methods and are read back by grid row index minus one.
    ''' </summary>
    Dim DS As New DataSet
    ''' <summary>
    ''' Lookup helper used by the company, buyer, garment, style, IPO, user and sample help methods.
    ''' Each returns a structure whose Ret flag is True only when the user picked something.
    ''' </summary>
    Dim HelpObj As New clsGblSearch

    'IPONO SPREAD'
    Const Col_IPO_Style As Integer = 1
    ''' <summary>
    ''' Column 2 shows IPO numbers in bulk mode and sample numbers in sample mode, and
    ''' rbtnSample_CheckedChanged renames its header cell. ResetIpoBindings also keeps values in
    ''' cell tags: the Style cell holds the buyer name, this cell the buyer ID and the Garment cell
    ''' the garment ID.
    ''' </summary>
    Const Col_IPO_Ipono As Integer = 2
    Const Col_IPO_Garment As Integer = 3

    'TASK SPREAD'
    Const Col_Status As Integer = 1
    Const Col_TASK_Task As Integer = 2
    Const Col_TASK_Color As Integer = 3
    Const Col_TASK_PlanDate As Integer = 4
    Const Col_TASK_WIP As Integer = 5
    Const Col_TASK_CompletedDate As Integer = 6
    Const Col_TASK_Days As Integer = 7
    ''' <summary>
    ''' Column 8 holds the completion flag, written as 1 or 0 and read back with CType(...,
    ''' Boolean). Column 1, Col_Status, is the status picture cell, which ChangeColor reaches
    ''' through the literal 1.
    ''' </summary>
    Const Col_TASK_Status As Integer = 8
    Const Col_TASK_Remarks As Integer = 9

    'WIP SPREAD'
    Const Col_WIP_Slno As Integer = 1
    ''' <summary>
    ''' Date and time are two views of the same DateTime value in the WIP table.
    ''' </summary>
    Const Col_WIP_Date As Integer = 2
    Const Col_WIP_Time As Integer = 3
    Const Col_WIP_Comments As Integer = 4
#End Region

#Region "Form And Dataset"

    ''' <summary>
    ''' Defines the four tables and their defaults. DefaultValue is evaluated once here, so the
    ''' Date.Now and current-user defaults hold the values from when the form was built, not from
    ''' when a row is added. GetWIP sets its new row's date explicitly, so that one is current.
    ''' </summary>
    Public Sub CreateDataSet()
        Dim dc As DataColumn
        'HEADER' 
        Dim dtHeader As New DataTable("Header")
        dc = New DataColumn("CompanyID", Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dtHeader.Columns.Add(dc)
        dc = New DataColumn("Company", Type.GetType("System.String"))
        dc.DefaultValue = ""
        dtHeader.Columns.Add(dc)
        dc = New DataColumn("BuyerID", Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dtHeader.Columns.Add(dc)
        dc = New DataColumn("Buyer", Type.GetType("System.String"))
        dc.DefaultValue = ""
        dtHeader.Columns.Add(dc)
        dc = New DataColumn("Style", Type.GetType("System.String"))
        dc.DefaultValue = ""
        dtHeader.Columns.Add(dc)
        dc = New DataColumn("Ipono", Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dtHeader.Columns.Add(dc)
        dc = New DataColumn("GarmentID", Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dtHeader.Columns.Add(dc)
        dc = New DataColumn("Garment", Type.GetType("System.String"))
        dc.DefaultValue = ""
        dtHeader.Columns.Add(dc)
        ' The header defaults to the logged-in user, so GetIpo and GetTask filter on that user
        ' until Backspace in the user box sets UserID to 0.
        dc = New DataColumn("UserId", Type.GetType("System.Int32"))
        dc.DefaultValue = gblUserId
        dtHeader.Columns.Add(dc)
        dc = New DataColumn("User", Type.GetType("System.String"))
        dc.DefaultValue = gblUserName
        dtHeader.Columns.Add(dc)
        dc = New DataColumn("SampleId", Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dtHeader.Columns.Add(dc)
        dc = New DataColumn("SampleNo", Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dtHeader.Columns.Add(dc)
        ' A fresh header means pending tasks only, in bulk mode. ResetHeaderBindings turns these
        ' values into checked radio buttons.
        dc = New DataColumn("Status", Type.GetType("System.Int32"))
        dc.DefaultValue = TaskStatus.NotCompleted
        dtHeader.Columns.Add(dc)
        dc = New DataColumn("IsBulk", Type.GetType("System.Boolean"))
        dc.DefaultValue = True
        dtHeader.Columns.Add(dc)

        DS.Tables.Add(dtHeader)
        ' This is the single header row that every Rows(0) access depends on.
        DS.Tables("Header").Rows.Add(DS.Tables("Header").NewRow)

        'IPONO  
        Dim dtIPONO As New DataTable("Ipono")
        dc = New DataColumn("Style", Type.GetType("System.String"))
        dc.DefaultValue = ""
        dtIPONO.Columns.Add(dc)
        dc = New DataColumn("Ipono", Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dtIPONO.Columns.Add(dc)
        dc = New DataColumn("SampleId", Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dtIPONO.Columns.Add(dc)
        dc = New DataColumn("SampleNo", Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dtIPONO.Columns.Add(dc)
        dc = New DataColumn("GarmentID", Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dtIPONO.Columns.Add(dc)
        dc = New DataColumn("BuyerID", Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dtIPONO.Columns.Add(dc)
        dc = New DataColumn("Buyer", Type.GetType("System.String"))
        dc.DefaultValue = ""
        dtIPONO.Columns.Add(dc)
        ' Caches the decoded order picture per result row. GetImage fetches only while this is
        ' empty, so a second double click on the same row reuses the cached picture.
        dc = New DataColumn("Image", Type.GetType("System.Object"))
        dc.DefaultValue = Nothing
        dtIPONO.Columns.Add(dc)
        dc = New DataColumn("Garment", Type.GetType("System.String"))
        dc.DefaultValue = ""
        dtIPONO.Columns.Add(dc)

        DS.Tables.Add(dtIPONO)
        ' This placeholder row is removed by ClearControls when the form loads, before any search
        ' runs.
        DS.Tables("Ipono").Rows.Add(DS.Tables("Ipono").NewRow)
        'TASK STARTS'
        Dim dtTask As New DataTable("Task")
        dc = New DataColumn("TAno", Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dtTask.Columns.Add(dc)

        dc = New DataColumn("TaskID", Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dtTask.Columns.Add(dc)

        dc = New DataColumn("TaskName", Type.GetType("System.String"))
        dc.DefaultValue = ""
        dtTask.Columns.Add(dc)

        dc = New DataColumn("ColorID", Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dtTask.Columns.Add(dc)

        dc = New DataColumn("UserID", Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dtTask.Columns.Add(dc)

        dc = New DataColumn("Color", Type.GetType("System.String"))
        dc.DefaultValue = ""
        dtTask.Columns.Add(dc)

        ' Placeholder dates only; GetTask overwrites both from the query for every row.
        dc = New DataColumn("PlanDate", Type.GetType("System.DateTime"))
        dc.DefaultValue = Date.Now
        dtTask.Columns.Add(dc)

        dc = New DataColumn("CompletedDate", Type.GetType("System.DateTime"))
        dc.DefaultValue = Date.Now
        dtTask.Columns.Add(dc)

        dc = New DataColumn("Days", Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dtTask.Columns.Add(dc)

        dc = New DataColumn("Completed", Type.GetType("System.Boolean"))
        dc.DefaultValue = False
        dtTask.Columns.Add(dc)

        dc = New DataColumn("Remarks", Type.GetType("System.String"))
        dc.DefaultValue = ""
        dtTask.Columns.Add(dc)

        ' Count of history entries for the task, taken from the query's left join.
        ' ResetTaskBindings highlights the WIP cell when the count is at least 1.
        dc = New DataColumn("WIP", Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dtTask.Columns.Add(dc)

        DS.Tables.Add(dtTask)

        'WIP STARTS'
        Dim dtWIP As New DataTable("WIP")
        dc = New DataColumn("Slno", Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dtWIP.Columns.Add(dc)

        dc = New DataColumn("Date", Type.GetType("System.DateTime"))
        dc.DefaultValue = Date.Now
        dtWIP.Columns.Add(dc)

        dc = New DataColumn("Comments", Type.GetType("System.String"))
        dc.DefaultValue = ""
        dtWIP.Columns.Add(dc)

        DS.Tables.Add(dtWIP)

    End Sub

#End Region

#Region "Querystrings"

    ''' <summary>
    ''' Order matters here. ClearDetails empties the lists and grids first, then the chosen mode's
    ''' query refills Ipono and the grid is rebound. When the header already names an IPO, as set by
    ''' IPOHelp, its tasks load straight away. A sample pick sets header Ipono to 0, so in that case
    ''' the user must double-click a row.
    ''' </summary>
    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        ClearDetails()
        If rbtnSample.Checked = True Then
            GetSampleCP()
        Else
            GetIpo()
        End If
        ResetIpoBindings()
        If DS.Tables("Header").Rows(0)("Ipono") > 0 Then
            GetTask(DS.Tables("Header").Rows(0)("Ipono"))
            ResetTaskBindings()
        End If

    End Sub

    ''' <summary>
    ''' Lists samples from vSampleCP that match the header filters. The sample number is aliased as
    ''' Ipono, so sample and bulk results share the Ipono column and grid; the real key travels in
    ''' SampleId, which grdIPO_DblClick passes to GetTask. Each ID filter is added only when its
    ''' header value is above 0, so 0 means no filter. The buyer list from the user details is
    ''' always appended.
    ''' </summary>
    Public Sub GetSampleCP()
        Dim strSql As StringBuilder
        Dim objLibrary As New Target.WovenServ.WovenService
        Dim dr As DataRow
        strSql = New StringBuilder
        strSql.Append("  select distinct H.Style,H.SampleNo as Ipono,H.GarmentID,H.Garment,H.Buyer,H.SampleId,H.BuyerID from vSampleCP H Where 1=1 ")

        If DS.Tables("Header").Rows(0)("CompanyID") > 0 Then
            strSql.Append(" and H.CompanyID = " & DS.Tables("Header").Rows(0)("CompanyID").ToString)
        End If

        If DS.Tables("Header").Rows(0)("BuyerID") > 0 Then
            strSql.Append(" and H.BuyerID = " & DS.Tables("Header").Rows(0)("BuyerID").ToString)
        End If

        If DS.Tables("Header").Rows(0)("GarmentID") > 0 Then
            strSql.Append(" and H.GarmentID = " & DS.Tables("Header").Rows(0)("GarmentID").ToString)
        End If

        If DS.Tables("Header").Rows(0)("SampleID") > 0 Then
            strSql.Append(" and H.SampleID = " & DS.Tables("Header").Rows(0)("SampleID").ToString)
        End If

        strSql.Append(" And H.BuyerId in " & gblUserDet.strBuyerIds)


        Dim dsTemp As New DataSet

        Dim strTemp As String
        ' The service returns XML. Its text is reloaded with XmlResolver set to Nothing, so no
        ' external DTD or entity is fetched while parsing. cnvtToDs then turns it into a DataSet
        ' of string columns.
        strTemp = objLibrary.FillDatasetFromQuery(strSql.ToString, Nothing).OuterXml
        Dim xml As New Xml.XmlDocument
        xml.XmlResolver = Nothing
        xml.LoadXml(strTemp)
        dsTemp = cnvtToDs(xml)

        ' The old list is cleared before the result check, so an empty result leaves an empty list
        ' along with the message.
        DS.Tables("IpoNo").Rows.Clear()
        If dsTemp.Tables.Count > 0 Then
            If dsTemp.Tables(0).Rows.Count > 0 Then
                ' Copying into the typed table converts the string values from cnvtToDs to the
                ' Int32 columns. Image is left empty for GetImage to fill.
                For Each DRTemp As DataRow In dsTemp.Tables(0).Rows
                    dr = DS.Tables("IpoNo").NewRow
                    dr("Style") = DRTemp("Style")
                    dr("Ipono") = DRTemp("Ipono")
                    dr("SampleId") = DRTemp("SampleId")
                    dr("GarmentID") = DRTemp("GarmentID")
                    dr("Garment") = DRTemp("Garment")
                    dr("Buyer") = DRTemp("Buyer")
                    dr("BuyerId") = DRTemp("BuyerId")
                    DS.Tables("IpoNo").Rows.Add(dr)
                Next
            Else
                MessageBox.Show("Records Not Found", Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            MessageBox.Show("Records Not Found", Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Lists bulk or sample orders that have critical-path rows, joining the header, detail and
    ''' user-detail tables to the booked-orders query. Order type 'S' separates sample orders from
    ''' the rest. Status selects U.Status 'Y' for completed or 'N' for pending, and TaskStatus.All
    ''' adds no status clause. With the default header, this lists pending tasks of the logged-in
    ''' user only.
    ''' </summary>
    Public Sub GetIpo()
        Dim strSql As StringBuilder
        Dim objLibrary As New Target.WovenServ.WovenService
        Dim dr As DataRow
        strSql = New StringBuilder
        strSql.Append("  select distinct H.Style,H.Ipono,Q.GarmentID,Q.Garment,Q.Buyer,Q.BuyerID  ")
        strSql.Append("  from tblcphdr as H,tblcpdtl as D,tblcpuserdtl as U,QryBookedOrders as Q ")
        strSql.Append("    where H.TAno = D.TAno And D.TAno = U.TAno And H.Ipono = Q.Ipono ")

        If rbtnBulk.Checked Then
            strSql.Append(" and Q.ordertype <> 'S' ")
        Else
            strSql.Append(" and Q.ordertype = 'S' ")
        End If

        If DS.Tables("Header").Rows(0)("CompanyID") > 0 Then
            strSql.Append(" and Q.CompanyID = " & DS.Tables("Header").Rows(0)("CompanyID").ToString)
        End If

        If DS.Tables("Header").Rows(0)("BuyerID") > 0 Then
            strSql.Append(" and Q.BuyerID = " & DS.Tables("Header").Rows(0)("BuyerID").ToString)
        End If

        If DS.Tables("Header").Rows(0)("GarmentID") > 0 Then
            strSql.Append(" and Q.GarmentID = " & DS.Tables("Header").Rows(0)("GarmentID").ToString)
        End If

        If DS.Tables("Header").Rows(0)("Ipono") > 0 Then
            strSql.Append(" and Q.Ipono = " & DS.Tables("Header").Rows(0)("Ipono").ToString)
        End If

        If DS.Tables("Header").Rows(0)("UserID") > 0 Then
            strSql.Append(" and U.UserID = " & DS.Tables("Header").Rows(0)("UserID").ToString)
        End If


        Select Case DS.Tables("Header").Rows(0)("Status")
            Case TaskStatus.Completed
                strSql.Append(" and U.Status = 'Y' ")

            Case TaskStatus.NotCompleted
                strSql.Append(" and U.Status = 'N' ")
        End Select
        strSql.Append(" And Q.BuyerId in " & gblUserDet.strBuyerIds)
        Dim dsTemp As New DataSet

        Dim strTemp As String
        strTemp = objLibrary.FillDatasetFromQuery(strSql.ToString, Nothing).OuterXml
        Dim xml As New Xml.XmlDocument
        xml.XmlResolver = Nothing
        xml.LoadXml(strTemp)
        dsTemp = cnvtToDs(xml)

        DS.Tables("IpoNo").Rows.Clear()
        If dsTemp.Tables.Count > 0 Then
            If dsTemp.Tables(0).Rows.Count > 0 Then
                For Each DRTemp As DataRow In dsTemp.Tables(0).Rows
                    dr = DS.Tables("IpoNo").NewRow
                    dr("Style") = DRTemp("Style")
                    dr("Ipono") = DRTemp("Ipono")
                    dr("GarmentID") = DRTemp("GarmentID")
                    dr("Garment") = DRTemp("Garment")
                    dr("Buyer") = DRTemp("Buyer")
                    dr("BuyerId") = DRTemp("BuyerId")
                    DS.Tables("IpoNo").Rows.Add(dr)
                Next
            Else
                MessageBox.Show("Records Not Found", Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            MessageBox.Show("Records Not Found", Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Copies the Ipono table into grdIPO, with grid row i showing table row i - 1. Each cell is
    ''' written by setting Row and Col first, because Text and CellTag act on the current cell. The
    ''' tags keep the buyer name, buyer ID and garment ID for grdIPO_DblClick to read back.
    ''' </summary>
    Public Sub ResetIpoBindings()
        grdIPO.MaxRows = DS.Tables("IpoNo").Rows.Count
        Dim i As Integer = 1
        For Each dr As DataRow In DS.Tables("IpoNo").Rows
            grdIPO.Row = i
            grdIPO.Col = Col_IPO_Style
            grdIPO.Text = dr("Style")
            grdIPO.CellTag = dr("Buyer")
            grdIPO.Col = Col_IPO_Ipono
            grdIPO.Text = dr("Ipono")
            grdIPO.CellTag = dr("BuyerId")
            grdIPO.Col = Col_IPO_Garment
            grdIPO.Text = dr("Garment")
            grdIPO.CellTag = dr("GarmentId")
            i += 1
        Next
    End Sub

    ''' <summary>
    ''' Opens a result row. e.row is 1-based, so table row e.row - 1 is used after the range check,
    ''' and a click on header row 0 or past the end does nothing. Bulk mode loads tasks by IPO
    ''' number, sample mode by SampleId. The text boxes are then filled from grid cells and their
    ''' tags, not from the Header table, so the Header filters stay as they were.
    ''' </summary>
    Private Sub grdIPO_DblClick(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_DblClickEvent) Handles grdIPO.DblClick
        If e.row < 1 Or e.row > DS.Tables("Ipono").Rows.Count Then Exit Sub
        If rbtnBulk.Checked Then
            GetTask(DS.Tables("Ipono").Rows(e.row - 1)("Ipono"))
        ElseIf rbtnSample.Checked Then
            GetTask(DS.Tables("Ipono").Rows(e.row - 1)("SampleId"))
        End If
        ResetTaskBindings()

        ' GetImage and ResetImageBindings both use grdIPO.ActiveRow as the row just
        ' double-clicked.
        GetImage()
        ResetImageBindings()
        grdIPO.Row = grdIPO.ActiveRow
        grdIPO.Col = Col_IPO_Style
        txtStyle.Text = grdIPO.Text

        grdIPO.Col = Col_IPO_Ipono
        If rbtnBulk.Checked Then
            txtSampleNo.Text = ""
            txtIpono.Text = grdIPO.Text
        ElseIf rbtnSample.Checked Then
            txtIpono.Text = ""
            txtSampleNo.Text = grdIPO.Text
        End If

        grdIPO.Col = Col_IPO_Garment
        txtGarment.Text = grdIPO.Text
        txtGarment.Tag = grdIPO.CellTag
        grdIPO.Col = Col_IPO_Ipono
        ' The buyer ID comes from the Ipono cell's tag and the buyer name from the Style cell's
        ' tag, as ResetIpoBindings stored them.
        txtBuyer.Tag = grdIPO.CellTag

        grdIPO.Col = Col_IPO_Style
        txtBuyer.Text = grdIPO.CellTag

    End Sub

    ''' <summary>
    ''' Fetches the picture for the active result row once and caches it in that row's Image column.
    ''' The service is called with the row's Ipono value, which in sample mode holds the sample
    ''' number. An empty byte array leaves the cache empty, and any exception while reading or
    ''' decoding the bytes is caught. In either case the row has no picture, and a later call asks
    ''' the service again.
    ''' </summary>
    Public Sub GetImage()
        If DS.Tables("Ipono").Rows(grdIPO.ActiveRow - 1)("Image").ToString = "" Then
            Dim dao As New Target.WovenServ.WovenService
            Dim dsImage As New DataSet
            dsImage = dao.GetImage(DS.Tables("Ipono").Rows(grdIPO.ActiveRow - 1)("Ipono"))
            If dsImage.Tables.Count > 0 Then
                If dsImage.Tables(0).Rows.Count > 0 Then
                    Try
                        Dim byteData() As Byte
                        byteData = dsImage.Tables(0).Rows(0)("ImageData")
                        If byteData.Length = 0 Then Exit Sub
                        Dim outmemstream As New IO.MemoryStream(byteData)
                        Dim img As Image = Image.FromStream(outmemstream)
                        DS.Tables("Ipono").Rows(grdIPO.ActiveRow - 1)("Image") = img
                    Catch ex As Exception
                    End Try
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the active row's cached picture, or none when the list is empty or the row has no
    ''' picture yet. The empty-list check comes first, so ClearDetails can call this without any
    ''' active row.
    ''' </summary>
    Public Sub ResetImageBindings()
        If DS.Tables("Ipono").Rows.Count = 0 Then
            pbxImage.Image = Nothing
        Else
            If DS.Tables("Ipono").Rows(grdIPO.ActiveRow - 1)("Image").ToString = "" Then
                pbxImage.Image = Nothing
            Else
                pbxImage.Image = CType(DS.Tables("Ipono").Rows(grdIPO.ActiveRow - 1)("Image"), Image)
            End If

        End If


    End Sub

    ''' <summary>
    ''' Loads the task assignments of one order or sample into the Task table. The parameter holds
    ''' an IPO number in bulk mode and a SampleId in sample mode, and the radio button decides which
    ''' column it is compared with. Status and user filters mirror GetIpo. The grouped query counts
    ''' history rows per task, colour and user as WIP.
    ''' </summary>
    Public Sub GetTask(ByVal Ipono As Integer)

        Dim strSql As StringBuilder
        Dim objLibrary As New Target.WovenServ.WovenService
        Dim dr As DataRow
        strSql = New StringBuilder
        strSql.Append(" select CU.TAno,CU.TrackID,T.TrackName,CU.ColorID,CU.UserID,isnull(RTrim(C.ColorCode) + '/' + C.ColorDesc,'') as ColorCode,datediff(day,getdate(),CD.PlannedDt) as Days,CD.PlannedDt, ")
        strSql.Append(" CU.ActualDt, CU.Status, CU.Remarks,isnull(count(WIP),0) as WIP  ")
        strSql.Append(" from tblCPhdr as CH,tblCPdtl as CD,tblCPuserdtl as CU left outer join tblcphistorydtl as CW ")
        strSql.Append("  on CU.TANo = CW.TANo and CU.TrackId = CW.TrackId ")
        strSql.Append(" 	    and CU.ColorId = CW.ColorId and CU.UserId = CW.UserId ")
        strSql.Append(" left outer join tblColorMst as C on CU.ColorID = C.ColorID, ")
        strSql.Append(" tblTrackMst as T ")
        strSql.Append(" where CH.TAno = CD.TAno and CD.TANo = CU.TANo and CD.TrackID = CU.TrackID and CU.TrackID = T.TrackID ")

        If rbtnBulk.Checked Then
            strSql.Append(" and CH.Ipono = " & Ipono.ToString)
        Else
            strSql.Append(" and SampleId = " & Ipono.ToString)
        End If

        Select Case DS.Tables("Header").Rows(0)("Status")
            Case TaskStatus.Completed
                strSql.Append(" and CU.Status = 'Y' ")

            Case TaskStatus.NotCompleted
                strSql.Append(" and CU.Status = 'N' ")
        End Select

        If DS.Tables("Header").Rows(0)("UserID") > 0 Then
            strSql.Append(" and CU.UserID = " & DS.Tables("Header").Rows(0)("UserID").ToString)
        End If

        strSql.Append(" group by CU.TAno,CU.TrackID,T.TrackName,CU.ColorID,CU.UserID,C.ColorCode,C.ColorDesc,CD.PlannedDt, ")
        strSql.Append(" CU.ActualDt, CU.Status, CU.Remarks ")

        Dim dsTemp As New DataSet

        Dim strTemp As String
        strTemp = objLibrary.FillDatasetFromQuery(strSql.ToString, Nothing).OuterXml
        Dim xml As New Xml.XmlDocument
        xml.XmlResolver = Nothing
        xml.LoadXml(strTemp)
        dsTemp = cnvtToDs(xml)

        ' Unlike GetIpo, no message is shown when there are no rows; the table is simply left
        ' empty.
        DS.Tables("Task").Rows.Clear()
        If dsTemp.Tables.Count > 0 Then
            For Each DRTemp As DataRow In dsTemp.Tables(0).Rows
                dr = DS.Tables("Task").NewRow
                dr("TAno") = DRTemp("TAno")
                ' TaskID holds the track ID, which is the key GetWIP uses against the history
                ' table. Status arrives as the string 'Y' or 'N', because cnvtToDs makes every
                ' column a string.
                dr("TaskID") = DRTemp("TrackID")
                dr("TaskName") = DRTemp("TrackName")
                dr("ColorID") = DRTemp("ColorID")
                dr("UserID") = DRTemp("UserID")
                dr("Color") = DRTemp("ColorCode")
                dr("PlanDate") = DRTemp("PlannedDt")
                dr("CompletedDate") = DRTemp("ActualDt")
                ' Both branches use the same sign. A completed task gets planned minus actual,
                ' e.g. planned on the 10th and done on the 12th gives -2. A pending task keeps
                ' planned minus today from the query.
                If DRTemp("Status") = "Y" Then
                    dr("Completed") = True
                    dr("Days") = DateDiff(DateInterval.Day, DRTemp("ActualDt"), DRTemp("PlannedDt"), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                Else
                    dr("Completed") = False
                    dr("Days") = DRTemp("Days")
                End If
                dr("Remarks") = DRTemp("Remarks")
                dr("WIP") = DRTemp("WIP")
                DS.Tables("Task").Rows.Add(dr)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Copies the Task table into grdTask, with row i taken from table row i - 1. It ends with the
    ''' WIP panel hidden, because that panel's contents belonged to the previous task list.
    ''' ChangeColor is called while grdTask.Row still points at the row being written, since
    ''' ChangeColor sets only the column.
    ''' </summary>
    Public Sub ResetTaskBindings()
        grdTask.MaxRows = DS.Tables("Task").Rows.Count
        Dim i As Integer = 1
        For Each dr As DataRow In DS.Tables("Task").Rows
            grdTask.Row = i

            grdTask.Col = Col_TASK_Task
            grdTask.Text = dr("TaskName")

            grdTask.Col = Col_TASK_Color
            grdTask.Text = dr("Color")

            grdTask.Col = Col_TASK_PlanDate
            ' Dates are shown as day/month/year, the same format the status handlers write back.
            grdTask.Text = CType(dr("PlanDate"), Date).ToString("dd/MM/yyyy")

            grdTask.Col = Col_TASK_WIP
            ' Any count of 1 and above is highlighted. A count of 0 gets the form
            ' background colour.
            If dr("WIP") >= 1 Then
                grdTask.BackColor = System.Drawing.Color.FromArgb(255, 0, 255)
            Else
                grdTask.BackColor = System.Drawing.Color.FromArgb(222, 239, 255)
            End If
            ' Col is still the WIP column here, so only rows assigned to the logged-in user get a
            ' clickable WIP button. Other rows show the count as plain text.
            If dr("UserID") = gblUserId Then
                grdTask.CellType = FPSpread.CellTypeConstants.CellTypeButton
            Else
                grdTask.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
            End If

            grdTask.Col = Col_TASK_Status
            ' Only completed rows show a completion date; pending rows get a blank date cell.
            If dr("Completed") = True Then
                grdTask.Text = 1

                grdTask.Col = Col_TASK_CompletedDate
                grdTask.Text = CType(dr("CompletedDate"), Date).ToString("dd/MM/yyyy")

            Else
                grdTask.Text = 0

                grdTask.Col = Col_TASK_CompletedDate
                grdTask.Text = ""
            End If

            grdTask.Col = Col_TASK_Days
            grdTask.Text = dr("Days")

            grdTask.Col = Col_TASK_Remarks
            grdTask.Text = dr("Remarks")
            ChangeColor(dr)

            i += 1
        Next
        pnlWIP.Visible = False
    End Sub
    ''' <summary>
    ''' Sets the status picture in column 1 of the current grid row from the sign of Days, so the
    ''' caller must set grdTask.Row first. For example, Days 3 picks image 5 of ImageList3, Days -2
    ''' picks image 6 and Days 0 picks image 7. Each branch saves the list image to a bitmap stream
    ''' and loads a new Image from it for the grid's picture property.
    ''' </summary>
    Private Sub ChangeColor(ByVal dr As DataRow)
        grdTask.Col = 1
        If dr("Days") > 0 Then   'Green'
            Dim mStream As New IO.MemoryStream()
            Dim img As Image
            ImageList3.Images(5).Save(mStream, System.Drawing.Imaging.ImageFormat.Bmp)
            img = Image.FromStream(mStream)
            grdTask.TypePictPicture = img
        ElseIf dr("Days") < 0 Then   'Red'
            Dim mStream As New IO.MemoryStream()
            Dim img As Image
            ImageList3.Images(6).Save(mStream, System.Drawing.Imaging.ImageFormat.Bmp)
            img = Image.FromStream(mStream)
            grdTask.TypePictPicture = img
        Else        'Yellow'
            Dim mStream As New IO.MemoryStream()
            Dim img As Image
            ImageList3.Images(7).Save(mStream, System.Drawing.Imaging.ImageFormat.Bmp)
            img = Image.FromStream(mStream)
            grdTask.TypePictPicture = img
        End If

    End Sub

    ''' <summary>
    ''' Handles buttons in the task grid. A click in the WIP column shows the panel and loads that
    ''' task's history; GetWIP reads grdTask.ActiveRow, so it relies on the clicked row being
    ''' active. A click in the status column copies the flag into the row. When ticked, it fills the
    ''' completion date and recomputes Days as planned minus completed, e.g. planned the 20th and
    ''' completed the 15th gives 5. Unticking changes only Completed; the stored date and Days stay
    ''' as they were.
    ''' </summary>
    Private Sub grdTask_ButtonClicked(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_ButtonClickedEvent) Handles grdTask.ButtonClicked
        'WIP HELP'
        If e.col = Col_TASK_WIP Then
            pnlWIP.Visible = True
            GetWIP()
            ResetWIPBindings()
        End If

        ' The row must be set before the status cells below are read or written.
        grdTask.Row = e.row

        If e.col = Col_TASK_Status Then
            grdTask.Col = Col_TASK_Status
            DS.Tables("Task").Rows(e.row - 1)("Completed") = CType(grdTask.Text, Boolean)
            If DS.Tables("Task").Rows(e.row - 1)("Completed") = True Then
                grdTask.Col = Col_TASK_CompletedDate
                ' A blank completed-date cell takes today's date, because its text is stored
                ' into a DateTime column.
                If Trim(grdTask.Text) = "" Then
                    DS.Tables("Task").Rows(e.row - 1)("CompletedDate") = Date.Today
                Else
                    DS.Tables("Task").Rows(e.row - 1)("CompletedDate") = grdTask.Text
                End If
                grdTask.Col = Col_TASK_CompletedDate
                grdTask.Text = CType(DS.Tables("Task").Rows(e.row - 1)("CompletedDate"), Date).ToString("dd/MM/yyyy")
                grdTask.Col = Col_TASK_Days
                DS.Tables("Task").Rows(e.row - 1)("Days") = DateDiff(DateInterval.Day, DS.Tables("Task").Rows(e.row - 1)("CompletedDate"), DS.Tables("Task").Rows(e.row - 1)("PlanDate"), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                ' The grid shows the same value the row keeps.
                ' ChangeColor reads the row.
                grdTask.Text = DS.Tables("Task").Rows(e.row - 1)("Days")
            End If

            If e.col = Col_TASK_Remarks Then
                grdTask.Col = Col_TASK_Remarks
                DS.Tables("Task").Rows(e.row - 1)("Remarks") = grdTask.Text
            End If
        End If

        ChangeColor(DS.Tables("Task").Rows(e.row - 1))

    End Sub

    ''' <summary>
    ''' Runs when a task cell is edited. Editing either the flag or the completion date reruns the
    ''' completion logic, so a typed date also recomputes Days. A remarks edit is copied into the
    ''' row. The picture is redrawn after every change, including changes to columns this handler
    ''' does not copy.
    ''' </summary>
    Private Sub grdTask_Change(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_ChangeEvent) Handles grdTask.Change
        grdTask.Row = e.row
        If e.col = Col_TASK_Status Or e.col = Col_TASK_CompletedDate Then
            grdTask.Col = Col_TASK_Status
            DS.Tables("Task").Rows(e.row - 1)("Completed") = CType(grdTask.Text, Boolean)
            If DS.Tables("Task").Rows(e.row - 1)("Completed") = True Then
                grdTask.Col = Col_TASK_CompletedDate
                If Trim(grdTask.Text) = "" Then
                    DS.Tables("Task").Rows(e.row - 1)("CompletedDate") = Date.Today
                Else
                    ' The DataTable converts the typed text into its DateTime column, so text that
                    ' does not parse as a date raises an exception here.
                    DS.Tables("Task").Rows(e.row - 1)("CompletedDate") = grdTask.Text
                End If
                grdTask.Col = Col_TASK_CompletedDate
                grdTask.Text = CType(DS.Tables("Task").Rows(e.row - 1)("CompletedDate"), Date).ToString("dd/MM/yyyy")
                grdTask.Col = Col_TASK_Days
                DS.Tables("Task").Rows(e.row - 1)("Days") = DateDiff(DateInterval.Day, DS.Tables("Task").Rows(e.row - 1)("CompletedDate"), DS.Tables("Task").Rows(e.row - 1)("PlanDate"), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                grdTask.Text = DS.Tables("Task").Rows(e.row - 1)("Days")
            End If
        ElseIf e.col = Col_TASK_Remarks Then
            grdTask.Col = Col_TASK_Remarks
            DS.Tables("Task").Rows(e.row - 1)("Remarks") = grdTask.Text
        End If
        ChangeColor(DS.Tables("Task").Rows(e.row - 1))

    End Sub

    ''' <summary>
    ''' Loads the history of the active task, numbering entries from 1, and always appends one blank
    ''' entry dated now. That last row is the new comment the user types, which ResetWIPBindings
    ''' makes editable and ValidToUpdateWIP checks. With three history rows, the table ends with
    ''' Slno 4 as the blank entry.
    ''' </summary>
    Public Sub GetWIP()
        Dim objLibrary As New Target.WovenServ.WovenService
        Dim strSql As New StringBuilder
        strSql.Append(" select WIPDt,WIP ")
        strSql.Append("  from tblCPhistorydtl ")
        ' History rows are keyed by TAno, TrackId, ColorID and UserId of the active task.
        strSql.Append(" where TAno = " & DS.Tables("Task").Rows(grdTask.ActiveRow - 1)("TAno").ToString)
        strSql.Append(" and TrackId = " & DS.Tables("Task").Rows(grdTask.ActiveRow - 1)("TaskID").ToString)
        strSql.Append(" and ColorID = " & DS.Tables("Task").Rows(grdTask.ActiveRow - 1)("ColorID").ToString)
        strSql.Append(" and UserId = " & DS.Tables("Task").Rows(grdTask.ActiveRow - 1)("UserID").ToString)

        Dim dsTemp As New DataSet
        Dim dr As DataRow
        Dim strTemp As String

        strTemp = objLibrary.FillDatasetFromQuery(strSql.ToString, Nothing).OuterXml
        Dim xml As New Xml.XmlDocument
        xml.XmlResolver = Nothing
        xml.LoadXml(strTemp)
        dsTemp = cnvtToDs(xml)
        DS.Tables("WIP").Rows.Clear()
        Dim SlNo As Integer = 1
        If dsTemp.Tables.Count > 0 Then
            For Each DRTemp As DataRow In dsTemp.Tables(0).Rows
                dr = DS.Tables("WIP").NewRow
                dr("Slno") = SlNo
                dr("Date") = DRTemp("WIPDt")
                dr("Comments") = DRTemp("WIP")
                DS.Tables("WIP").Rows.Add(dr)
                SlNo += 1
            Next
        End If
        dr = DS.Tables("WIP").NewRow
        dr("Slno") = SlNo
        dr("Date") = Date.Now
        dr("Comments") = ""
        DS.Tables("WIP").Rows.Add(dr)
    End Sub

    ''' <summary>
    ''' Fills grdWIP from the WIP table; the serial number shown is the loop counter, which equals
    ''' the stored Slno. Only the last row gets an edit cell in the comments column, so earlier
    ''' entries stay read-only.
    ''' </summary>
    Public Sub ResetWIPBindings()
        grdWIP.MaxRows = DS.Tables("WIP").Rows.Count
        Dim i As Integer = 1
        For Each dr As DataRow In DS.Tables("WIP").Rows
            grdWIP.Row = i

            grdWIP.Col = Col_WIP_Slno
            grdWIP.Text = i

            grdWIP.Col = Col_WIP_Date
            grdWIP.Text = CType(dr("Date"), Date).ToString("dd/MM/yyyy")

            grdWIP.Col = Col_WIP_Time
            grdWIP.Text = CType(dr("Date"), Date).ToString("HH:mm:ss")


            grdWIP.Col = Col_WIP_Comments
            grdWIP.Text = dr("Comments")

            If i = DS.Tables("WIP").Rows.Count Then
                grdWIP.CellType = FPSpread.CellTypeConstants.CellTypeEdit
            Else
                grdWIP.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
            End If

            i += 1
        Next
    End Sub
    ''' <summary>
    ''' Saves the new WIP comment for the active task. Both tables are copied because a DataTable
    ''' can belong to only one DataSet, and these stay in DS. The service receives the active task's
    ''' zero-based index, so grdTask.ActiveRow must still point at that task. The panel closes only
    ''' after validation passes; a blank comment keeps it open.
    ''' </summary>
    Private Sub btnUpdateWIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateWIP.Click
        Dim dsTemp As New DataSet
        dsTemp.Tables.Add(DS.Tables("Task").Copy)
        dsTemp.Tables.Add(DS.Tables("WIP").Copy)
        If ValidToUpdateWIP() = True Then
            Dim objDao As New Target.WovenServ.WovenService
            objDao.InsertWIP(dsTemp, grdTask.ActiveRow - 1)
            pnlWIP.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Checks the last WIP row, which is the blank one GetWIP appended, so that row must exist. On
    ''' failure it moves the grid cursor to that row's comments cell and focuses the grid.
    ''' </summary>
    Public Function ValidToUpdateWIP() As Boolean
        If Trim(DS.Tables("WIP").Rows(DS.Tables("WIP").Rows.Count - 1)("Comments")) = "" Then
            MsgBox("Enter the comments.", MsgBoxStyle.Information, Text)
            grdWIP.Col = Col_WIP_Comments
            grdWIP.Row = grdWIP.MaxRows
            grdWIP.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Turns an XML result into a DataSet with one table per distinct element name under the
    ''' document root. Each child of the root becomes one row, and that child's own child elements
    ''' become string columns holding their trimmed inner text. For example,
    ''' &lt;R&gt;&lt;T&gt;&lt;A&gt;1&lt;/A&gt;&lt;/T&gt;&lt;T&gt;&lt;A&gt;2&lt;/A&gt;&lt;B&gt;x&lt;/B&gt;&lt;/T&gt;&lt;/R&gt;
    ''' gives table T with columns A and B and rows (1, null) and (2, x). A root with no children
    ''' yields an empty DataSet, which the callers treat as no records.
    ''' </summary>
    Public Function cnvtToDs(ByVal xdoc As System.Xml.XmlDocument) As DataSet
        Dim dsTbl As New DataSet
        Dim dtFromXml As DataTable
        Dim strTblName As String
        If xdoc.DocumentElement.HasChildNodes Then
            For Each node As System.Xml.XmlNode In xdoc.DocumentElement.ChildNodes
                ' A name that returns after another table adds rows to the table already opened
                ' with that name.
                If strTblName <> node.Name AndAlso Not dsTbl.Tables.Contains(node.Name) Then
                    strTblName = node.Name
                    dtFromXml = New DataTable(strTblName)
                    Dim drFromXML As DataRow = dtFromXml.NewRow
                    Dim xmlchildNode As System.Xml.XmlNode
                    Dim i As Long
                    For i = 0 To node.ChildNodes.Count - 1
                        xmlchildNode = node.ChildNodes.Item(i)
                        ' Columns come from the first row of each table; a later row with an
                        ' element the first row lacks adds its column.
                        dtFromXml.Columns.Add(xmlchildNode.Name)
                        drFromXML(xmlchildNode.Name) = Trim(node.ChildNodes(i).InnerText)
                    Next
                    dtFromXml.Rows.Add(drFromXML)
                    dsTbl.Tables.Add(dtFromXml)
                Else
                    ' The current table is switched only when the element name changes, so a run
                    ' of same-named rows keeps using the table already held.
                    If strTblName <> node.Name Then strTblName = node.Name : dtFromXml = dsTbl.Tables(strTblName)
                    Dim drFromXML As DataRow = dtFromXml.NewRow
                    Dim xmlchildNode As System.Xml.XmlNode
                    Dim i As Long
                    For i = 0 To node.ChildNodes.Count - 1
                        xmlchildNode = node.ChildNodes.Item(i)
                        If Not dtFromXml.Columns.Contains(xmlchildNode.Name) Then dtFromXml.Columns.Add(xmlchildNode.Name)
                        drFromXML(xmlchildNode.Name) = Trim(node.ChildNodes(i).InnerText)
                    Next
                    dtFromXml.Rows.Add(drFromXML)
                End If
            Next
        End If
        Return dsTbl
    End Function

#End Region

#Region "Update UserDtl"

    ''' <summary>
    ''' Sends a copy of the whole Task table to the service, then writes a history record and shows
    ''' a confirmation. Every task row is sent, not only edited ones. An exception from UpdateTask
    ''' stops the method before the history entry and the message.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim dsTemp As New DataSet
        dsTemp.Tables.Add(DS.Tables("Task").Copy)
        Dim objTemp = New Target.WovenServ.WovenService
        objTemp.UpdateTask(dsTemp)
        HistorySave()
        MsgBox("Record Updated.", MsgBoxStyle.Information, Text)
    End Sub

#End Region

    ''' <summary>
    ''' Pushes the header row into the text boxes. Setting a status radio's Checked fires its
    ''' handler, which writes the same value back to the header. When no company is named, only
    ''' txtCompany's text and tag take the global company; the header's CompanyID stays as it was.
    ''' </summary>
    Public Sub ResetHeaderBindings()
        txtCompany.Text = DS.Tables("Header").Rows(0)("Company")
        txtBuyer.Text = DS.Tables("Header").Rows(0)("Buyer")
        txtStyle.Text = DS.Tables("Header").Rows(0)("Style")
        txtGarment.Text = DS.Tables("Header").Rows(0)("Garment")
        ' Val turns the stored number into a Double, and 0 shows as an empty box rather than as 0.
        txtIpono.Text = IIf(Val(DS.Tables("Header").Rows(0)("Ipono")) = 0, "", Val(DS.Tables("Header").Rows(0)("Ipono")))
        txtSampleNo.Text = IIf(Val(DS.Tables("Header").Rows(0)("SampleNo")) = 0, "", Val(DS.Tables("Header").Rows(0)("SampleNo")))
        txtUser.Text = DS.Tables("Header").Rows(0)("User")
        txtUser.Tag = gblUserId

        Select Case CInt(DS.Tables("Header").Rows(0)("Status"))
            Case TaskStatus.All
                rbtnAll.Checked = True
            Case TaskStatus.Completed
                rbtnCompleted.Checked = True
            Case TaskStatus.NotCompleted
                rbtnPending.Checked = True
        End Select

        rbtnBulk.Checked = DS.Tables("Header").Rows(0)("IsBulk")
        If Trim(txtCompany.Text) = "" Then
            txtCompany.Text = Trim(gblCompDet.Company)
            txtCompany.Tag = Val(gblCompDet.CompanyId)
        End If

    End Sub

    Private Sub btnCancelWIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelWIP.Click
        pnlWIP.Visible = False
    End Sub


    ''' <summary>
    ''' Copies an edited comment into the WIP table row that matches the grid row. Only the last row
    ''' is editable, so this updates the new entry.
    ''' </summary>
    Private Sub grdWIP_Change(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_ChangeEvent) Handles grdWIP.Change
        If e.col = Col_WIP_Comments Then
            grdWIP.Col = Col_WIP_Comments
            grdWIP.Row = e.row
            DS.Tables("WIP").Rows(e.row - 1)("Comments") = grdWIP.Text
        End If

    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ClearControls()
    End Sub

    ''' <summary>
    ''' Resets the form. A new header row brings back every default (pending, bulk, logged-in user),
    ''' the text boxes are rebound, the typed track-change note is dropped and all lists are
    ''' cleared.
    ''' </summary>
    Public Sub ClearControls()
        DS.Tables("Header").Rows.Clear()
        DS.Tables("Header").Rows.Add(DS.Tables("Header").NewRow)
        ResetHeaderBindings()
        LabelTrackChanges.Tag = ""
        ClearDetails()


    End Sub

    ''' <summary>
    ''' Empties the three result tables and rebinds each grid and the picture, which leaves every
    ''' grid with zero rows.
    ''' </summary>
    Public Sub ClearDetails()
        DS.Tables("Ipono").Rows.Clear()
        DS.Tables("Task").Rows.Clear()
        DS.Tables("WIP").Rows.Clear()
        ResetIpoBindings()
        ResetTaskBindings()
        ResetWIPBindings()
        ResetImageBindings()
    End Sub

#Region "Company"

    ''' <summary>
    ''' Clicking the label behaves like pressing F2 in its text box.
    ''' </summary>
    Private Sub lblcompany_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblcompany.Click
        Dim eX As New KeyEventArgs(Keys.F2)
        txtCompany_KeyDown(sender, eX)
    End Sub

    ''' <summary>
    ''' Enter or F2 opens the company lookup, using the typed text as the starting filter. Backspace
    ''' zeroes the stored ID on the first press, so searches stop filtering by company even while
    ''' text remains in the box.
    ''' </summary>
    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            CompanyHelp(txtCompany.Text)
        ElseIf e.KeyCode = Keys.Back Then
            DS.Tables("Header").Rows(0)("CompanyID") = 0
        End If
    End Sub

    Public Sub CompanyHelp(ByVal StartingWith As String)
        Dim Help As New clsGblSearch.CompanyType
        Help = HelpObj.CompanyHelp(StartingWith)
        If Help.Ret = True Then
            txtCompany.Text = Help.Company
            DS.Tables("Header").Rows(0)("Company") = Help.Company
            DS.Tables("Header").Rows(0)("CompanyID") = Help.CompanyId
        End If
    End Sub
#End Region

#Region "Buyer"

    Private Sub lblbuyer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblbuyer.Click
        Dim eX As New KeyEventArgs(Keys.F2)
        txtBuyer_KeyDown(sender, eX)
    End Sub

    ''' <summary>
    ''' Uses the same key handling as the company box, applied to BuyerID.
    ''' </summary>
    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            BuyerHelp(txtBuyer.Text)
        ElseIf e.KeyCode = Keys.Back Then
            DS.Tables("Header").Rows(0)("BuyerID") = 0
        End If
    End Sub

    ''' <summary>
    ''' A pick sets both the buyer name and ID in the header. GetIpo and GetSampleCP then filter on
    ''' the ID.
    ''' </summary>
    Public Sub BuyerHelp(ByVal StartingWith As String)
        Dim Help As New clsGblSearch.BuyerType
        Help = HelpObj.BuyerHelp(StartingWith, False, 0)
        If Help.Ret = True Then
            txtBuyer.Text = Help.Buyer
            DS.Tables("Header").Rows(0)("Buyer") = Help.Buyer
            DS.Tables("Header").Rows(0)("BuyerID") = Help.BuyerId
        End If
    End Sub

#End Region

#Region "Garment"

    Private Sub lblGarment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGarment.Click
        Dim eX As New KeyEventArgs(Keys.F2)
        txtGarment_KeyDown(sender, eX)
    End Sub

    ''' <summary>
    ''' Backspace zeroes GarmentID, which removes the garment filter from the queries and lookups.
    ''' </summary>
    Private Sub txtGarment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarment.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            GarmentHelp(txtGarment.Text)
        ElseIf e.KeyCode = Keys.Back Then
            DS.Tables("Header").Rows(0)("GarmentID") = 0
        End If
    End Sub

    ''' <summary>
    ''' Only GarmentID and the text box are updated here; the header's Garment text is left
    ''' unchanged.
    ''' </summary>
    Public Sub GarmentHelp(ByVal StartingWith As String)
        Dim Help As New clsGblSearch.GarmentType
        Help = HelpObj.GarmentMaster(StartingWith, False, "", "")
        If Help.Ret = True Then
            txtGarment.Text = Help.Garment
            DS.Tables("Header").Rows(0)("GarmentID") = Help.GarmentId
        End If
    End Sub

#End Region

#Region "Style"

    Private Sub lblStyle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStyle.Click
        Dim eX As New KeyEventArgs(Keys.F2)
        txtStyle_KeyDown(sender, eX)
    End Sub

    ''' <summary>
    ''' Backspace clears the style in the header. The style filters only the IPO lookup, not the
    ''' Load queries.
    ''' </summary>
    Private Sub txtStyle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            StyleHelp(txtStyle.Text)
        ElseIf e.KeyCode = Keys.Back Then
            DS.Tables("Header").Rows(0)("Style") = ""
        End If
    End Sub

    Public Sub StyleHelp(ByVal StartingWith As String)
        Dim Help As New clsGblSearch.StyleType
        Help = HelpObj.Stylehelp(StartingWith, "")
        If Help.ret = True Then
            txtStyle.Text = Help.style
            DS.Tables("Header").Rows(0)("Style") = Help.style
        End If
    End Sub

#End Region

#Region "Ipono"

    Private Sub lblIpono_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblIpono.Click
        Dim eX As New KeyEventArgs(Keys.F2)
        txtIpono_KeyDown(sender, eX)
    End Sub

    Private Sub txtIpono_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIpono.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            IPOHelp(txtIpono.Text)
        ElseIf e.KeyCode = Keys.Back Then
            DS.Tables("Header").Rows(0)("Ipono") = 0
        End If
    End Sub

#Region "IPO Help"
    ''' <summary>
    ''' Opens the IPO lookup in bulk mode only. The filter text passed to it begins with " And", so
    ''' it is a set of extra conditions: order type, allowed buyers, header IDs when above 0, the
    ''' style, open orders only and TAStatus 'Y'. A pick copies company, buyer, style, garment and
    ''' IPO into the header and rebinds the text boxes, so btnLoad_Click then loads tasks directly.
    ''' </summary>
    Private Sub IPOHelp(ByVal StartingWith As String)
        If DS.Tables("Header").Rows(0)("IsBulk") = False Then
            Exit Sub
        End If
        Dim Help As New clsGblSearch.IPOsOnly
        Dim strSql As New StringBuilder
        If rbtnBulk.Checked Then
            strSql.Append(" And M.OrderType <> 'S' ")
        Else
            strSql.Append(" And M.OrderType = 'S' ")
        End If
        strSql.Append(" And B.BuyerId in " & gblUserDet.strBuyerIds)
        If DS.Tables("Header").Rows(0)("CompanyID") > 0 Then
            strSql.Append(" and CompanyID = " & DS.Tables("Header").Rows(0)("CompanyID").ToString)
        End If

        If DS.Tables("Header").Rows(0)("BuyerID") > 0 Then
            strSql.Append(" and M.BuyerID = " & DS.Tables("Header").Rows(0)("BuyerID").ToString)
        End If

        If DS.Tables("Header").Rows(0)("GarmentID") > 0 Then
            strSql.Append(" and GarmentID = " & DS.Tables("Header").Rows(0)("GarmentID").ToString)

        End If
        If Trim(DS.Tables("Header").Rows(0)("Style")).Length > 0 Then
            ' Single quotes are doubled, so a style containing an apostrophe stays one string
            ' literal.
            strSql.Append(" and Style = '" & Replace(CStr(DS.Tables("Header").Rows(0)("Style")), "'", "''") & "'")
        End If

        strSql.Append(" and O.Closed = 'N' ")
        strSql.Append(" And M.TAStatus ='Y' ")

        Help = HelpObj.IPONOHelpOnly(StartingWith, strSql.ToString, False, False, False, 0L)
        If Help.Ret = True Then
            DS.Tables("Header").Rows(0)("CompanyID") = Help.CompanyID
            DS.Tables("Header").Rows(0)("Company") = Help.Company
            DS.Tables("Header").Rows(0)("BuyerID") = Help.BuyerId
            DS.Tables("Header").Rows(0)("Buyer") = Help.Buyer
            DS.Tables("Header").Rows(0)("Style") = Help.StyleNo
            DS.Tables("Header").Rows(0)("GarmentID") = Help.GarmentID
            DS.Tables("Header").Rows(0)("Garment") = Help.Garment
            DS.Tables("Header").Rows(0)("Ipono") = Help.IPONO
            ResetHeaderBindings()

        End If

    End Sub

#End Region

#End Region
#Region "USER"

    Private Sub lblUser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUser.Click
        Dim eX As New KeyEventArgs(Keys.F2)
        txtUser_KeyDown(sender, eX)
    End Sub

    ''' <summary>
    ''' Backspace sets UserID to 0, which removes the user filter from GetIpo and GetTask, so tasks
    ''' of all assigned users are listed.
    ''' </summary>
    Private Sub txtUser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUser.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            UserHelp(txtUser.Text)
        ElseIf e.KeyCode = Keys.Back Then
            DS.Tables("Header").Rows(0)("UserID") = 0
        End If
    End Sub


    ''' <summary>
    ''' A pick sets both the user name and ID; the ID becomes the filter that GetIpo and GetTask
    ''' apply.
    ''' </summary>
    Public Sub UserHelp(ByVal StartingWith As String)
        Dim Help As New clsGblSearch.UsersType
        Help = HelpObj.UsersHelp(StartingWith, 1, "Y", "Users Help")
        If Help.Ret = True Then
            txtUser.Text = Help.UserName
            DS.Tables("Header").Rows(0)("User") = Help.UserName
            DS.Tables("Header").Rows(0)("UserID") = Help.userid
        End If
    End Sub
#End Region

#Region "SampleNo"

    Private Sub lblSampleno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSampleno.Click
        Dim eX As New KeyEventArgs(Keys.F2)
        txtSampleNo_KeyDown(sender, eX)
    End Sub

    ''' <summary>
    ''' Backspace zeroes SampleID, the filter that GetSampleCP applies.
    ''' </summary>
    Private Sub txtSampleNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSampleNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            SampleHelp(txtSampleNo.Text)
        ElseIf e.KeyCode = Keys.Back Then
            DS.Tables("Header").Rows(0)("SampleID") = 0
        End If
    End Sub

#Region "Sample Help"
    ''' <summary>
    ''' Opens the sample lookup in sample mode only. A pick copies its fields into the header and
    ''' sets Ipono to 0, so btnLoad_Click does not auto-load tasks. SampleID takes the lookup's
    ''' SampNo and SampleNo takes its SampSNo.
    ''' </summary>
    Private Sub SampleHelp(ByVal StartingWith As String)
        If DS.Tables("Header").Rows(0)("IsBulk") = True Then
            Exit Sub
        End If
        Dim Help As New clsGblSearch.SampleType
        Dim strSql As New StringBuilder

        If DS.Tables("Header").Rows(0)("CompanyID") > 0 Then
            strSql.Append(" and CompID = " & DS.Tables("Header").Rows(0)("CompanyID").ToString)

        End If
        If DS.Tables("Header").Rows(0)("BuyerID") > 0 Then
            strSql.Append(" and S.BuyerID = " & DS.Tables("Header").Rows(0)("BuyerID").ToString)

        End If
        If DS.Tables("Header").Rows(0)("GarmentID") > 0 Then
            strSql.Append(" and GarmentID = " & DS.Tables("Header").Rows(0)("GarmentID").ToString)

        End If
        strSql.Append(" And TAStatus='Y' ")
        Help = HelpObj.SampleHelp(StartingWith, strSql.ToString)
        If Help.Ret = True Then
            DS.Tables("Header").Rows(0)("CompanyID") = Help.CompanyID
            DS.Tables("Header").Rows(0)("Company") = Help.Company
            DS.Tables("Header").Rows(0)("BuyerID") = Help.BuyerID
            DS.Tables("Header").Rows(0)("Buyer") = Help.Buyer
            DS.Tables("Header").Rows(0)("GarmentID") = Help.GarmentId
            DS.Tables("Header").Rows(0)("Garment") = Help.Garment
            DS.Tables("Header").Rows(0)("Style") = Help.Style
            DS.Tables("Header").Rows(0)("Ipono") = 0
            DS.Tables("Header").Rows(0)("SampleID") = Help.SampNo
            DS.Tables("Header").Rows(0)("SampleNo") = Help.SampSNo
            ResetHeaderBindings()
        End If
    End Sub

#End Region

#End Region

#Region "Taskstatus"

    ''' <summary>
    ''' The task status filter kept in the header's Status column.
    ''' </summary>
    Private Enum TaskStatus
        ''' <summary>
        ''' The default values 0, 1 and 2 are what the Int32 Status column stores. All adds no
        ''' status condition to any query.
        ''' </summary>
        All
        Completed
        NotCompleted
    End Enum

    ''' <summary>
    ''' Each status radio writes its value only when it becomes checked, so the previous radio being
    ''' unchecked leaves the new value in place.
    ''' </summary>
    Private Sub rbtnPending_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnPending.CheckedChanged
        If rbtnPending.Checked = True Then
            DS.Tables("Header").Rows(0)("Status") = TaskStatus.NotCompleted
        End If
    End Sub

    Private Sub rbtnCompleted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnCompleted.CheckedChanged
        If rbtnCompleted.Checked = True Then
            DS.Tables("Header").Rows(0)("Status") = TaskStatus.Completed
        End If
    End Sub

    Private Sub rbtnAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnAll.CheckedChanged
        If rbtnAll.Checked = True Then
            DS.Tables("Header").Rows(0)("Status") = TaskStatus.All
        End If
    End Sub

    ''' <summary>
    ''' IsBulk follows every change of the bulk radio. The text boxes are reset only when bulk
    ''' becomes checked; rbtnSample_CheckedChanged handles the other direction. IPOHelp and
    ''' SampleHelp each exit unless IsBulk matches their mode.
    ''' </summary>
    Private Sub rbtnBulk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnBulk.CheckedChanged
        DS.Tables("Header").Rows(0)("IsBulk") = rbtnBulk.Checked
        If rbtnBulk.Checked Then
            txtIpono.Text = ""
            txtSampleNo.Text = ""
            txtIpono.Enabled = True
            lblIpono.Enabled = True
            txtSampleNo.Enabled = False
            lblSampleno.Enabled = False
        End If
    End Sub

#End Region
#Region "Form Load"

    ''' <summary>
    ''' Starts from a cleared form. A Tag of "view", in any letter case and with surrounding spaces,
    ''' gives a view-only variant: task saving is hidden and WIP saving is disabled, while lists and
    ''' lookups still work.
    ''' </summary>
    Private Sub frmCriticalPathUpdate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ClearControls()
        If Trim(LCase(Me.Tag)) = "view" Then
            btnUpdate.Visible = False
            Text = "Critical Path View"
            btnUpdateWIP.Enabled = False
        End If

    End Sub
#End Region

    Private Sub grdTask_Advance(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_AdvanceEvent) Handles grdTask.Advance

    End Sub

    Private Sub grdIPO_Advance(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_AdvanceEvent) Handles grdIPO.Advance

    End Sub

    ''' <summary>
    ''' Writes an audit entry through shared Common fields, which must all be set before SaveHistory
    ''' is called. The comment names the IPO and style from the text boxes. The user's track-change
    ''' note from LabelTrackChanges.Tag is cut to 200 characters.
    ''' </summary>
    Private Sub HistorySave()
        Common.History_Form_Id = 45
        Common.History_Transaction_Comments = "Ipono : " & Trim(txtIpono.Text) & " Style : " & Trim(txtStyle.Text)
        Common.History_Transaction_Type = "Edit"
        Common.History_TrackChanges = Strings.Left(Trim(LabelTrackChanges.Tag), 200)
        Common.SaveHistory()
    End Sub

    ''' <summary>
    ''' Stores the typed note in the label's tag for HistorySave. Cancelling the input box stores an
    ''' empty string.
    ''' </summary>
    Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes", "", -1, -1)
    End Sub

    ''' <summary>
    ''' Switching to sample mode clears both number boxes, enables only the sample lookup and
    ''' renames the IPO grid's column 2 header (row 0) to SampleNo. Leaving sample mode restores the
    ''' header text IpoNo.
    ''' </summary>
    Private Sub rbtnSample_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnSample.CheckedChanged
        If rbtnSample.Checked = True Then
            txtIpono.Text = ""
            txtSampleNo.Text = ""
            txtIpono.Enabled = False
            lblIpono.Enabled = False
            txtSampleNo.Enabled = True
            lblSampleno.Enabled = True
            With grdIPO
                .Row = 0
                .Col = Col_IPO_Ipono
                .Text = "SampleNo"

            End With
        Else
            With grdIPO
                .Row = 0
                .Col = Col_IPO_Ipono
                .Text = "IpoNo"

            End With
        End If
    End Sub

End Class
