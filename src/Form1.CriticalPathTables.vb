' Builds the in-memory tables this form works on and fills them from the database. On load, the
' holiday and user DataSets are created, filled through the WovenService query call, and then Init
' runs. Each query's result is serialized to XML, parsed, and turned back into a DataSet by
' cnvtToDs before its rows are copied. A critical path is kept in CriticalPathS as three tables: a
' single Header row, Detail task rows, and UserDetail rows per task. The ResetHeaderBindings and
' ResetDetailBindings methods copy these tables onto the screen controls, and the tables must be
' created before any method that reads them runs.
Imports Target.WovenServ
Imports System.Text
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Xml
Imports Microsoft.VisualBasic.Compatibility.VB6


Partial Public Class Form1

    Inherits System.Windows.Forms.Form
#Region "--  Windows Form Designer generated code  --"

#End Region

#Region "User Defined Declarations"

#End Region


#Region "Form Events Handler"

    ''' <summary>
    ''' Each Create call must run before its Get call, because the Get methods write into Tables(0)
    ''' of the DataSet that the Create call has just rebuilt. If any step throws, including a failed
    ''' service query, the remaining steps are skipped and the message is shown under the form's
    ''' caption.
    ''' </summary>
    Private Sub frmCriticalPathScheduler_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            CreateHolidayS()
            GetHolidays()

            CreateUserS()
            GetUsers()

            Init()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)

        End Try

    End Sub

#End Region



#Region "User Defined Events Handlers"


    ''' <summary>
    ''' Clearing the DataSet first means a repeated call drops earlier rows, and Tables(0) is always
    ''' this holiday table, which is the table GetHolidays fills.
    ''' </summary>
    Public Sub CreateHolidayS()

        Dim dt As New DataTable("Holiday")

        dt.Columns.Add("HolidayID", System.Type.GetType("System.Int32"))
        dt.Columns.Add("HolidayName", System.Type.GetType("System.String"))
        dt.Columns.Add("HolidayDate", System.Type.GetType("System.DateTime"))
        dt.Columns.Add("WeekName", System.Type.GetType("System.String"))

        HolidayS.Tables.Clear()
        HolidayS.Tables.Add(dt)

    End Sub

    ''' <summary>
    ''' Users are held with a Selected flag next to their ids; GetUsers sets this flag to False for
    ''' each row it adds.
    ''' </summary>
    Public Sub CreateUserS()

        Dim dt As New DataTable("Users")

        dt.Columns.Add("Selected", System.Type.GetType("System.Boolean"))
        dt.Columns.Add("UserID", System.Type.GetType("System.Int32"))
        dt.Columns.Add("UserCode", System.Type.GetType("System.String"))
        dt.Columns.Add("UserName", System.Type.GetType("System.String"))

        UserS.Tables.Clear()
        UserS.Tables.Add(dt)

    End Sub

    ''' <summary>
    ''' The tables are cleared and then added in a fixed order, with Header first.
    ''' CreateCriticalPathHeader adds its blank row through Tables(0), and that is the Header table
    ''' only when it is the first table added to an empty collection.
    ''' </summary>
    Public Sub CreateCriticalPath()

        CriticalPathS.Tables.Clear()
        CreateCriticalPathHeader()
        CreateCriticalPathDetail()
        CreateCriticalPathUserDetail()

    End Sub

    ''' <summary>
    ''' Every column gets a default, so the blank row added at the end is fully populated: zeros,
    ''' empty strings, True for OrderTypeIsBulk and PlanDateIsForward, and False for Closed. Each
    ''' date default is read once, when its column is built, so every later row gets that same
    ''' moment rather than its own creation time.
    ''' </summary>
    Public Sub CreateCriticalPathHeader()

        Dim dt As DataTable
        Dim dc As DataColumn

        dt = New DataTable("Header")

        dc = New DataColumn("CriticalPathNo", System.Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dt.Columns.Add(dc)

        dc = New DataColumn("CriticalPathDate", System.Type.GetType("System.DateTime"))
        dc.DefaultValue = Date.Now
        dt.Columns.Add(dc)

        dc = New DataColumn("CompanyID", System.Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dt.Columns.Add(dc)

        dc = New DataColumn("Company", System.Type.GetType("System.String"))
        dc.DefaultValue = ""
        dt.Columns.Add(dc)

        dc = New DataColumn("BuyerID", System.Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dt.Columns.Add(dc)

        dc = New DataColumn("Buyer", System.Type.GetType("System.String"))
        dc.DefaultValue = ""
        dt.Columns.Add(dc)

        dc = New DataColumn("OrderNo", System.Type.GetType("System.String"))
        dc.DefaultValue = ""
        dt.Columns.Add(dc)

        dc = New DataColumn("OrderQty", System.Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dt.Columns.Add(dc)

        dc = New DataColumn("OrderDate", System.Type.GetType("System.DateTime"))
        dc.DefaultValue = Date.Now
        dt.Columns.Add(dc)

        dc = New DataColumn("ShipDate", System.Type.GetType("System.DateTime"))
        dc.DefaultValue = Date.Now
        dt.Columns.Add(dc)

        dc = New DataColumn("Style", System.Type.GetType("System.String"))
        dc.DefaultValue = ""
        dt.Columns.Add(dc)

        dc = New DataColumn("SeasonID", System.Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dt.Columns.Add(dc)

        dc = New DataColumn("Season", System.Type.GetType("System.String"))
        dc.DefaultValue = ""
        dt.Columns.Add(dc)

        dc = New DataColumn("GarmentID", System.Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dt.Columns.Add(dc)


        dc = New DataColumn("Garment", System.Type.GetType("System.String"))
        dc.DefaultValue = ""
        dt.Columns.Add(dc)

        dc = New DataColumn("OrderTypeIsBulk", System.Type.GetType("System.Boolean"))
        dc.DefaultValue = True
        dt.Columns.Add(dc)

        dc = New DataColumn("Ipono", System.Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dt.Columns.Add(dc)

        dc = New DataColumn("SampleID", System.Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dt.Columns.Add(dc)

        dc = New DataColumn("SampleNo", System.Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dt.Columns.Add(dc)

        dc = New DataColumn("SampleDate", System.Type.GetType("System.DateTime"))
        dc.DefaultValue = Date.Now
        dt.Columns.Add(dc)

        ' ResetHeaderBindings reads this value as 0 for the order date, 1 for the ship date, and
        ' any other value for a custom date.
        dc = New DataColumn("PlanDateBasedOn", System.Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dt.Columns.Add(dc)

        dc = New DataColumn("PlanDateIsForward", System.Type.GetType("System.Boolean"))
        dc.DefaultValue = True
        dt.Columns.Add(dc)

        dc = New DataColumn("PlanBasedOnDate", System.Type.GetType("System.DateTime"))
        dc.DefaultValue = Date.Now
        dt.Columns.Add(dc)

        dc = New DataColumn("CreatorID", System.Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dt.Columns.Add(dc)

        dc = New DataColumn("CreationDate", System.Type.GetType("System.DateTime"))
        dc.DefaultValue = Date.Now
        dt.Columns.Add(dc)

        dc = New DataColumn("LastUpdaterID", System.Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dt.Columns.Add(dc)

        dc = New DataColumn("LastUpdationDate", System.Type.GetType("System.DateTime"))
        dc.DefaultValue = Date.Now
        dt.Columns.Add(dc)

        dc = New DataColumn("Closed", System.Type.GetType("System.Boolean"))
        dc.DefaultValue = False
        dt.Columns.Add(dc)

        dc = New DataColumn("Template", System.Type.GetType("System.String"))
        dc.DefaultValue = ""
        dt.Columns.Add(dc)

        dc = New DataColumn("CustomDate", System.Type.GetType("System.DateTime"))
        dc.DefaultValue = Date.Now
        dt.Columns.Add(dc)

        dc = New DataColumn("UOM", System.Type.GetType("System.String"))
        dc.DefaultValue = ""
        dt.Columns.Add(dc)

        CriticalPathS.Tables.Add(dt)

        ' This adds the single row that ResetHeaderBindings always reads as Rows(0). NewRow is
        ' taken from Tables(0), which is the Header table only because CreateCriticalPath cleared
        ' the collection before the Header table was added.
        CriticalPathS.Tables.Item("Header").Rows.Add(CriticalPathS.Tables(0).NewRow)

    End Sub

    ''' <summary>
    ''' Holds one row per task. TaskID is the key that ResetDetailBindings uses to find the task's
    ''' rows in UserDetail, and the Users column is overwritten there with the joined user names.
    ''' </summary>
    Public Sub CreateCriticalPathDetail()

        Dim dt As DataTable
        Dim dc As DataColumn

        dt = New DataTable("Detail")

        dc = New DataColumn("TaskID", System.Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dt.Columns.Add(dc)

        dc = New DataColumn("FirstPlannedDate", System.Type.GetType("System.DateTime"))
        dc.DefaultValue = Date.Now
        dt.Columns.Add(dc)

        dc = New DataColumn("TaskName", System.Type.GetType("System.String"))
        dc.DefaultValue = ""
        dt.Columns.Add(dc)

        dc = New DataColumn("PlannedDate", System.Type.GetType("System.DateTime"))
        dc.DefaultValue = Date.Now
        dt.Columns.Add(dc)

        dc = New DataColumn("Days", System.Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dt.Columns.Add(dc)

        dc = New DataColumn("DependantTaskID", System.Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dt.Columns.Add(dc)

        dc = New DataColumn("DependantTaskName", System.Type.GetType("System.String"))
        dc.DefaultValue = ""
        dt.Columns.Add(dc)

        dc = New DataColumn("SerialNo", System.Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dt.Columns.Add(dc)

        dc = New DataColumn("Users", System.Type.GetType("System.String"))
        dc.DefaultValue = ""
        dt.Columns.Add(dc)

        dc = New DataColumn("IsTaskColorWise", System.Type.GetType("System.Boolean"))
        dc.DefaultValue = False
        dt.Columns.Add(dc)

        CriticalPathS.Tables.Add(dt)


    End Sub

    ''' <summary>
    ''' Can hold several rows per TaskID, one per assigned user. ResetDetailBindings selects these
    ''' rows by TaskID and joins their UserName values.
    ''' </summary>
    Public Sub CreateCriticalPathUserDetail()

        Dim dt As DataTable
        Dim dc As DataColumn

        dt = New DataTable("UserDetail")

        dc = New DataColumn("TaskID", System.Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dt.Columns.Add(dc)

        dc = New DataColumn("UserID", System.Type.GetType("System.Int32"))
        dc.DefaultValue = 0
        dt.Columns.Add(dc)

        dc = New DataColumn("UserName", System.Type.GetType("System.String"))
        dc.DefaultValue = ""
        dt.Columns.Add(dc)

        CriticalPathS.Tables.Add(dt)

    End Sub

    ''' <summary>
    ''' Copies every holiday row into the table built by CreateHolidayS, converting the id to Int32
    ''' and the date to DateTime. If the query returns no table or no rows, the method exits early
    ''' and the holiday table stays empty.
    ''' </summary>
    Public Sub GetHolidays()

        Dim objWSTAD As New WovenService
        Dim sSQLstring As New StringBuilder
        Dim xmlStr As String
        Dim xmlD As XmlDocument
        Dim dsTemp As New DataSet
        Dim drwHoliday As DataRow

        '   Build SQLString
        sSQLstring.Append(" select HoliId as HolidayID,HoliName as HolidayName,HoliDt as HolidayDate,")
        ' The week name is cut to its first three characters, so a holiday on a Monday gives
        ' "Mon".
        sSQLstring.Append("substring(datename(dw,HoliDt),1,3) as WeekName ")
        sSQLstring.Append(" from tblpayholidaymst ")
        ' The service result is taken as XML text and loaded into an XmlDocument, and cnvtToDs
        ' turns that document back into a DataSet.
        xmlStr = (objWSTAD.FillDatasetFromQuery(sSQLstring.ToString, Nothing)).OuterXml
        xmlD = New XmlDocument
        xmlD.LoadXml(xmlStr)
        dsTemp = cnvtToDs(xmlD)

        ' Both checks guard the Tables(0).Rows access below; without them an empty result would
        ' throw instead of simply leaving the table unfilled.
        If dsTemp.Tables.Count = 0 Then
            Exit Sub
        Else
            If dsTemp.Tables(0).Rows.Count = 0 Then
                Exit Sub
            End If
        End If


        For Each drwBook As DataRow In dsTemp.Tables(0).Rows
            drwHoliday = HolidayS.Tables(0).NewRow
            ' Convert.ToInt32 and Convert.ToDateTime throw on DBNull, so a null id or date stops
            ' the copy, and the load handler reports the error.
            drwHoliday("HolidayID") = Convert.ToInt32(drwBook("HolidayID"))
            drwHoliday("HolidayName") = drwBook("HolidayName")
            drwHoliday("HolidayDate") = Convert.ToDateTime(drwBook("HolidayDate"))
            drwHoliday("WeekName") = drwBook("WeekName")
            HolidayS.Tables(0).Rows.Add(drwHoliday)
        Next

        ' The list view is emptied here but not filled by this method.
        lsvHolidays.Items.Clear()

    End Sub

    ''' <summary>
    ''' Users arrive ordered by name and each one goes into both UserS and clbUsers in the same
    ''' order. A checked-list index therefore matches the row index in UserS.Tables(0) as long as
    ''' both start empty.
    ''' </summary>
    Public Sub GetUsers()

        Dim objWSTAD As New WovenService
        Dim sSQLstring As New StringBuilder
        Dim xmlStr As String
        Dim xmlD As XmlDocument
        Dim dsTemp As New DataSet
        Dim drwUser As DataRow


        '   Build SQLString
        sSQLstring.Append(" select UserID,UserCode,UserName from tblusermst Order by UserName ")
        xmlStr = (objWSTAD.FillDatasetFromQuery(sSQLstring.ToString, Nothing)).OuterXml
        xmlD = New XmlDocument
        xmlD.LoadXml(xmlStr)
        dsTemp = cnvtToDs(xmlD)

        If dsTemp.Tables.Count = 0 Then
            Exit Sub
        Else
            If dsTemp.Tables(0).Rows.Count = 0 Then
                Exit Sub
            End If
        End If


        For Each drwBook As DataRow In dsTemp.Tables(0).Rows
            drwUser = UserS.Tables(0).NewRow
            drwUser("Selected") = False
            drwUser("UserID") = Convert.ToInt32(drwBook("UserID"))
            drwUser("UserCode") = drwBook("UserCode")
            drwUser("UserName") = drwBook("UserName")
            UserS.Tables(0).Rows.Add(drwUser)
            clbUsers.Items.Add(drwBook("UserName"))
        Next


    End Sub

    ''' <summary>
    ''' Copies the single Header row onto the form's controls. Numeric ids of zero are shown as
    ''' blank text, so a CriticalPathNo of 0 displays "" and a value of 57 displays "57".
    ''' </summary>
    Public Sub ResetHeaderBindings()

        txtBuyer.Text = CriticalPathS.Tables("Header").Rows(0).Item("Buyer")
        txtCompany.Text = CriticalPathS.Tables("Header").Rows(0).Item("Company")
        txtCriticalPathNo.Text = IIf(Val(CriticalPathS.Tables("Header").Rows(0).Item("CriticalPathNo")) = 0, "", CriticalPathS.Tables("Header").Rows(0).Item("CriticalPathNo"))
        txtGarment.Text = CriticalPathS.Tables("Header").Rows(0).Item("Garment")
        txtIpono.Text = IIf(Val(CriticalPathS.Tables("Header").Rows(0).Item("Ipono")) = 0, "", CriticalPathS.Tables("Header").Rows(0).Item("Ipono"))
        txtSampleNo.Text = IIf(Val(CriticalPathS.Tables("Header").Rows(0).Item("SampleNo")) = 0, "", CriticalPathS.Tables("Header").Rows(0).Item("SampleNo"))
        ' The Tag holds the SampleID, so the sample's id stays with the box while the box displays
        ' the sample number.
        txtSampleNo.Tag = CriticalPathS.Tables("Header").Rows(0).Item("SampleID")
        txtOrderNo.Text = CriticalPathS.Tables("Header").Rows(0).Item("OrderNo")
        txtOrderQty.Text = CriticalPathS.Tables("Header").Rows(0).Item("OrderQty")
        txtSeason.Text = CriticalPathS.Tables("Header").Rows(0).Item("Season")
        txtStyle.Text = CriticalPathS.Tables("Header").Rows(0).Item("Style")
        txtTemplate.Text = CriticalPathS.Tables("Header").Rows(0).Item("Template")
        txtUOM.Text = CriticalPathS.Tables("Header").Rows(0).Item("UOM")

        rbtnBulk.Checked = CriticalPathS.Tables("Header").Rows(0).Item("OrderTypeIsBulk")

        ' The three-way mapping of PlanDateBasedOn follows the convention noted on the Header
        ' column: 0 means order date, 1 means ship date, and any other value means custom date.
        If CriticalPathS.Tables("Header").Rows(0).Item("PlanDateBasedOn") = 0 Then
            rbtnOrderDt.Checked = True
        ElseIf CriticalPathS.Tables("Header").Rows(0).Item("PlanDateBasedOn") = 1 Then
            rbtnShipDt.Checked = True
        Else
            rbtnCustomDt.Checked = True
        End If

        rbtnForward.Checked = CriticalPathS.Tables("Header").Rows(0).Item("PlanDateIsForward")
        dtpBasedOnDate.Value = CriticalPathS.Tables("Header").Rows(0).Item("PlanBasedOnDate")
        dtpOrderDate.Value = CriticalPathS.Tables("Header").Rows(0).Item("OrderDate")
        dtpShipDate.Value = CriticalPathS.Tables("Header").Rows(0).Item("ShipDate")

        ' A company is filled in only when the header left the Company box blank. The global
        ' company name is shown, and its numeric id is stored in the Tag.
        If Trim(txtCompany.Text) = "" Then
            txtCompany.Text = Trim(gblCompDet.Company)
            txtCompany.Tag = Val(gblCompDet.CompanyId)
        End If

    End Sub

    ''' <summary>
    ''' Sets MaxRows to 0 and then to the Detail row count, which empties the grid before it is
    ''' refilled. Grid rows are 1-based, and column 1 shows the running count i rather than
    ''' SerialNo.
    ''' </summary>
    Public Sub ResetDetailBindings()

        Dim drwDetailU As DataRow()
        Dim drwTask As DataRow
        Dim i As Integer = 0

        grdDetails.MaxRows = 0
        grdDetails.MaxRows = CriticalPathS.Tables("Detail").Rows.Count

        For Each drwTask In CriticalPathS.Tables("Detail").Rows
            i = i + 1
            grdDetails.Row = i
            grdDetails.Col = 1
            grdDetails.Text = i
            grdDetails.Col = 2
            grdDetails.Text = drwTask("TaskName")
            grdDetails.Col = 3
            grdDetails.Text = CDate(drwTask("PlannedDate")).ToShortDateString
            grdDetails.Col = 4
            grdDetails.Text = drwTask("Days")
            grdDetails.Col = 5
            grdDetails.Text = drwTask("DependantTaskName")

            ' The filter is built from the task id as text; TaskID 7 gives " TaskID = 7".
            drwDetailU = CriticalPathS.Tables("UserDetail").Select(" TaskID = " & drwTask("TaskID").ToString)
            ' The joined names are written back into the Detail row, so the Users column is
            ' rebuilt from UserDetail on every call. For TaskID 7 with users A and B, the loop
            ' builds "A,B," and the next step trims it to "A,B".
            drwTask("Users") = ""
            For Each drwReview As DataRow In drwDetailU
                drwTask("Users") = drwTask("Users") + drwReview("UserName").ToString + ","
            Next
            ' This removes only the trailing comma; a task with no users keeps an empty string.
            If drwTask("Users").length > 0 Then drwTask("Users") = CStr(drwTask("Users")).Substring(0, drwTask("Users").length - 1)
            grdDetails.Col = 6
            ' Column 6 holds "1" for colour-wise tasks and "0" for all other tasks.
            If drwTask("IsTaskColorWise") = True Then
                grdDetails.Text = "1"
            Else
                grdDetails.Text = "0"
            End If
            grdDetails.Col = 7
            grdDetails.Text = drwTask("Users")
        Next

    End Sub

    ''' <summary>
    ''' Returns the WeekDays value for one company. If no company row matches the id, Rows(0)
    ''' throws.
    ''' </summary>
    Private Function GetWeekDay(ByVal CompanyID As Integer) As Integer

        Dim objWSTAD As New WovenService
        Dim SQL As New StringBuilder
        Dim xmlStr As String
        Dim xmlD As XmlDocument
        Dim ds As New DataSet

        SQL.Append(" select WeekDays from tblCompanyMst ")
        SQL.Append(" where CompanyID = " & CompanyID.ToString)

        xmlStr = (objWSTAD.FillDatasetFromQuery(SQL.ToString, Nothing)).OuterXml
        xmlD = New XmlDocument
        xmlD.LoadXml(xmlStr)
        ds = cnvtToDs(xmlD)

        Return Convert.ToInt32(ds.Tables(0).Rows(0).Item("WeekDays"))

    End Function

    ''' <summary>
    ''' The template filter comes from txtTemplate.Text, with single quotes doubled so that a name
    ''' like O'Neil stays inside the SQL string literal. Tasks are read in Slno order.
    ''' </summary>
    Private Sub LoadTemplate(ByVal TemplateName As String)

        Dim objWSTAD As New WovenService
        Dim xmlStr As String
        Dim xmlD As XmlDocument
        Dim dsTemp As New DataSet
        Dim drwTask As DataRow
        Dim sSQL As StringBuilder

        sSQL = New StringBuilder

        sSQL.Append(" select A.TrackID as TaskID,M.TrackName as TaskName,A.Slno as SerialNo,A.Days,A.DependID as DependantTaskID, ")
        ' The left outer join keeps tasks that have no dependency, and isnull turns their missing
        ' dependant name into an empty string.
        sSQL.Append(" isnull(D.TrackName,'') as DependantTaskName,A.TaskGroup,A.UserList ")
        sSQL.Append(" from tblTrackmst as M, ")
        sSQL.Append(" tblTrackAssign as A left outer join tblTrackmst as D on A.DependID = D.TrackID ")
        sSQL.Append(" where  M.TrackID = A.TrackID and A.Type = '" & txtTemplate.Text.Replace("'", "''") & "' order by A.Slno")
        xmlStr = (objWSTAD.FillDatasetFromQuery(sSQL.ToString, Nothing)).OuterXml
        xmlD = New XmlDocument
        xmlD.LoadXml(xmlStr)
        dsTemp = cnvtToDs(xmlD)

        ' Rows are appended to whatever Detail already holds; nothing here clears the table first.
        For Each drwBook As DataRow In dsTemp.Tables(0).Rows
            drwTask = CriticalPathS.Tables("Detail").NewRow
            drwTask("TaskID") = Convert.ToInt32(drwBook("TaskID"))
            drwTask("TaskName") = Convert.ToString(drwBook("TaskName"))
            drwTask("Days") = Convert.ToInt32(drwBook("Days"))
            drwTask("DependantTaskID") = Convert.ToInt32(drwBook("DependantTaskID"))
            drwTask("DependantTaskName") = Convert.ToString(drwBook("DependantTaskName"))
            drwTask("SerialNo") = Convert.ToInt32(drwBook("SerialNo"))
            ' A TaskGroup of "C" marks the task as colour-wise; any other value leaves it not
            ' colour-wise.
            If drwBook("TaskGroup") = "C" Then
                drwTask("IsTaskColorWise") = True
            Else
                drwTask("IsTaskColorWise") = False
            End If
            ' Only a non-empty UserList is passed on, together with its task id, and this happens
            ' before the Detail row is added.
            If Len(Convert.ToString(drwBook("UserList"))) > 0 Then
                RetUserList(Convert.ToString(drwBook("UserList")), Convert.ToInt32(drwBook("TaskID")))
            End If
            CriticalPathS.Tables("Detail").Rows.Add(drwTask)
        Next

        ' The grid is drawn once, so the loaded tasks appear even when ValidToCalculate rejects
        ' the calculation. When the calculation does run, the grid is redrawn to show the new
        ' planned dates.
        ResetDetailBindings()

        If ValidToCalculate() Then
            CalculatePlannedDate()
            ResetDetailBindings()
        End If

    End Sub

#End Region

End Class
