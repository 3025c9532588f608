' Filters costing records for approval and lists them in a spreadsheet grid. Each lookup box keeps
' the chosen name in Text and the record id in Tag; an empty or zero Tag means no filter, because
' every builder tests it through Val. The cmdWindows button runs CostStatus, which turns the Tags
' into an And-joined condition string and hands it to RetCostingApproval, and that in turn fills
' the grid through CostingApprovalGridLoad. Double-clicking a row opens FrmPreCosting for the
' CostNo held in that row's cell tag. The form also contains two builders for HTML reports, a
' style-wise cost table and an enquiry summary.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Data.SqlClient
Imports System.Xml

Public Class frmCostingStatusApp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field names and captions for the season lookup in SeasonHelpNew, which ReDims both to three
    ''' slots and fills only indices 0 and 1.
    ''' </summary>
    Dim StrFldName(2) As String
    Dim StrFldCap(2) As String
    ''' <summary>
    ''' Background colour painted on a lookup text box while it has focus; each matching LostFocus
    ''' handler puts White back.
    ''' </summary>
    Private intHlpColor As System.Drawing.Color = System.Drawing.Color.FromArgb(CType(247, Byte), CType(254, Byte), CType(214, Byte))
    Dim OptSampling As Boolean
    ''' <summary>
    ''' Shared lookup helper used by stylehelp and SeasonHelpNew; the other lookup routines create
    ''' their own clsGblSearch instance on each call.
    ''' </summary>
    Private ObjHelp As New clsGblSearch
    ''' <summary>
    ''' Set on the first Activated event so that the reset in that handler runs only once for each
    ''' instance of the form.
    ''' </summary>
    Private blnActivated As Boolean
    Dim strHeader() As String
    ''' <summary>
    ''' Grid columns are 1-based and in display order. The cost-number column shows CostSno as text
    ''' and keeps CostNo in its CellTag, which the double-click handler reads back.
    ''' </summary>
    Private Const colBuyer As Integer = 1
    Private Const colCostNo As Integer = 2
    Private Const colCostDt As Integer = 3
    Private Const colStyle As Integer = 4
    Private Const colSeason As Integer = 5
    Private Const colGarmentDesc As Integer = 6
    Private Const colFabricDetail As Integer = 7
    Private Const colFactoryPrice As Integer = 8
    Private Const colBuyerPrice As Integer = 9
    Private Const colAppStatus As Integer = 10
    ''' <summary>
    ''' Holds the last result of CompanyHelp, and it is stored whether or not the user picked a
    ''' company.
    ''' </summary>
    Private Company As clsGblSearch.CompanyType

    Private Sub frmSampleStatus_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Clear runs here and again on the first activation; both leave the grid empty.
        Clear()
    End Sub

    Private Sub CmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub CmdClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdClear.Click
        ' Resets filters and the grid but not blnActivated, so later activations still keep
        ' whatever the user enters next.
        Clear()
    End Sub
    '*****************************************************************************************
    'Function Name  :  Clear
    'Calling Form   :  Self
    'Purpose        :  To Clear all the TExt Boxes and Combo Boxes and Set Some Default
    '*****************************************************************************************
    Private Sub Clear()
        ' Tags are cleared to an empty string. Val("") is 0, so every Val(Tag) > 0 test in the
        ' filter builders then skips that filter.
        TxtCompany.Text = ""
        TxtCompany.Tag = ""
        TxtBuyer.Text = ""
        TxtBuyer.Tag = ""
        TxtGarment.Text = ""
        TxtGarment.Tag = ""
        txtUserCode.Text = ""
        txtUserCode.Tag = ""
        txtseason.Text = ""
        txtseason.Tag = ""
        txtcostno.Text = ""
        txtcostno.Tag = ""
        txtstyle.Text = ""
        txtstyle.Tag = ""
        txtBGroup.Text = ""
        txtBGroup.Tag = ""
        ' The date range applies only while ChkWithDate is checked, so the pickers are also
        ' disabled here to match the unchecked box.
        DtpFrom.Value = VB.DateAndTime.Today
        DtpTo.Value = VB.DateAndTime.Today
        DtpTo.Enabled = False
        DtpFrom.Enabled = False
        ChkWithDate.Checked = False
        txtDivision.Text = "" : txtDivision.Tag = ""
        ' Index 2 makes CostStatus add AppFlag = 'N'; index 1 adds AppFlag = 'Y', and any other
        ' index adds no status filter.
        ComboBoxStatus.SelectedIndex = 2
        ' Setting MaxRows to 0 drops every row, and the label is reset to the same zero count.
        GrdDetails.MaxRows = 0
        lblTotalRecords.Text = " Total Records : 0"
    End Sub
    ''' <summary>
    ''' This runs on the first activation only, so returning from FrmPreCosting or any other window
    ''' keeps the filters and the grid. It also shows the style, cost number and status controls
    ''' that the designer leaves hidden.
    ''' </summary>
    Private Sub frmSampleStatus_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If blnActivated Then Exit Sub
        blnActivated = True
        Clear()
        txtstyle.Visible = True
        txtcostno.Visible = True
        GroupBoxStatus.Visible = True
        ComboBoxStatus.Visible = True
        ComboBoxStatus.SelectedIndex = 2
    End Sub

    Private Sub TxtBuyer_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtBuyer.GotFocus
        TxtBuyer.BackColor = intHlpColor
    End Sub

    Private Sub TxtBuyer_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtBuyer.LostFocus
        TxtBuyer.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub TxtCompany_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtCompany.GotFocus
        TxtCompany.BackColor = intHlpColor
    End Sub

    Private Sub TxtCompany_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtCompany.LostFocus
        TxtCompany.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub TxtGarment_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtGarment.GotFocus
        TxtGarment.BackColor = intHlpColor
    End Sub

    Private Sub TxtGarment_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtGarment.LostFocus
        TxtGarment.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub txtseason_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        txtseason.BackColor = intHlpColor
    End Sub

    Private Sub txtseason_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        txtseason.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub txtUserCode_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtUserCode.GotFocus
        txtUserCode.BackColor = intHlpColor
    End Sub

    Private Sub txtUserCode_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtUserCode.LostFocus
        txtUserCode.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub cmdWindows_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdWindows.Click
        ' The main search: builds the condition from the filter boxes and reloads the grid.
        CostStatus()
    End Sub

    ''' <summary>
    ''' Builds a condition that uses the H-prefixed column names from season, style list, date range
    ''' and cost number. A From date later than the To date shows a message and leaves the Try
    ''' early, so no date clause is added.
    ''' </summary>
    Public Function CostStatusStyleWise()
        Try

            Dim strCriteria As String
            strCriteria = " 1=1"

            ' Val of an empty or non-numeric Tag is 0, so a season without a picked id adds
            ' nothing.
            If Val(txtseason.Tag) > 0 Then
                strCriteria = strCriteria & " and H.SeasonID=" & Val(txtseason.Tag).ToString
            End If

            If Trim(txtstyle.Text) <> "" Then
                ' The style Tag is used as it stands, so here the style list comes only from
                ' stylehelp and not from typed text.
                strCriteria = strCriteria & " and H.Style in(" & Trim(txtstyle.Tag) & ")"
            End If

            If ChkWithDate.Checked = True Then
                ' Example: From on the 10th and To on the 5th fails this check; From and To on the
                ' same day pass, and the between range includes both ends.
                If DtpFrom.Value > DtpTo.Value Then
                    MsgBox("From Date Should be Less than To Date", MsgBoxStyle.OkOnly, Nothing)
                    Exit Try
                Else
                    strCriteria = strCriteria & " and H.CostDt between '" & DtToYMD(DtpFrom.Value) & "' and  '" & DtToYMD(DtpTo.Value) & "' "
                End If
            End If
            If Val(txtcostno.Text) > 0 Then
                strCriteria = strCriteria & " and H.CostNo=" & Val(txtcostno.Tag).ToString
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

    End Function

    ''' <summary>
    ''' Renders a style-wise cost report as an HTML string from three tables: Tables(0) has one row
    ''' per costing with fabric and trim figures, Tables(1) lists process names that become extra
    ''' columns, and Tables(2) holds amounts keyed by Style, ProcessName and CostNo. On any error it
    ''' shows a message and returns an empty string instead of partial HTML.
    ''' </summary>
    Public Function CostStatusStyleWiseDS(ByVal ds As DataSet) As String

        Dim m_strhtml As String
        Dim intprocessrowcount As Integer
        Dim rowno As Integer
        Dim drprocess As DataRow
        Dim strAmount As String
        Dim drheader As DataRow
        Dim invalue As Double
        Dim dramount As DataRow()
        Dim drdetail As DataRow

        Try


            m_strhtml = ""
            m_strhtml = "<HTML><BODY>"
            ' The heading comes from the logged-in company in gblCompDet, not from the company
            ' filter box.
            m_strhtml = m_strhtml & "<h4 align = center>" & gblCompDet.Company.ToUpper & "</h4>"

            m_strhtml = m_strhtml & "<h5 align = center>STYLE WISE COST REPORT</h5>"
            m_strhtml = m_strhtml & "<table border=0>"

            ' Filter echo block: each line appears only under the same test the queries use, so
            ' the header lists exactly the filters that were applied.
            If Val(TxtCompany.Tag) > 0 Then
                m_strhtml = m_strhtml & "<TR>"
                m_strhtml = m_strhtml & "<TD align = Left><font face=verdana size=2><B>Company</B></Font></TD><TD align=left><font face=verdana size=2>: " & Trim(TxtCompany.Text) & "</Font></TD>"
                m_strhtml = m_strhtml & "<TR>"
            End If
            If Val(TxtBuyer.Tag) > 0 Then
                m_strhtml = m_strhtml & "<TR>"
                m_strhtml = m_strhtml & "<TD align = Left><font face=verdana size=2><B>Buyer</B></Font></TD><TD align=left><font face=verdana size=2>: " & Trim(TxtBuyer.Text) & "</Font></TD>"
                m_strhtml = m_strhtml & "<TR>"
            End If
            If Val(txtseason.Tag) > 0 Then
                m_strhtml = m_strhtml & "<TR>"
                m_strhtml = m_strhtml & "<TD align = Left><font face=verdana size=2><B>Season</B></Font></TD><TD align=left><font face=verdana size=2>: " & Trim(txtseason.Text) & "</Font></TD>"
                m_strhtml = m_strhtml & "<TR>"
            End If
            If Trim(txtstyle.Text) <> "" Then
                m_strhtml = m_strhtml & "<TR>"
                m_strhtml = m_strhtml & "<TD align = Left><font face=verdana size=2><B>Style</B></Font></TD><TD align=left><font face=verdana size=2>: " & Trim(txtstyle.Text) & "</Font></TD>"
                m_strhtml = m_strhtml & "<TR>"
            End If


            If Val(TxtGarment.Tag) > 0 Then
                m_strhtml = m_strhtml & "<TR>"
                m_strhtml = m_strhtml & "<TD align = Left><font face=verdana size=2><B>Garment</B></Font></TD><TD align=left><font face=verdana size=2>: " & Trim(TxtGarment.Text) & "</Font></TD>"
                m_strhtml = m_strhtml & "<TR>"
            End If
            If Val(txtUserCode.Tag) > 0 Then
                m_strhtml = m_strhtml & "<TR>"
                m_strhtml = m_strhtml & "<TD align = Left><font face=verdana size=2><B>User Code</B></Font></TD><TD align=left><font face=verdana size=2>: " & Trim(txtUserCode.Text) & "</Font></TD>"
                m_strhtml = m_strhtml & "<TR>"
            End If

            If Val(txtcostno.Text) > 0 Then
                m_strhtml = m_strhtml & "<TR>"
                m_strhtml = m_strhtml & "<TD align = Left><font face=verdana size=2><B>Cost No</B></Font></TD><TD align=left><font face=verdana size=2>: " & Trim(txtcostno.Text) & "</Font></TD>"
                m_strhtml = m_strhtml & "<TR>"
            End If

            m_strhtml = m_strhtml & "</Table>"

            intprocessrowcount = ds.Tables(1).Rows.Count

            m_strhtml = m_strhtml & "<Table  border = 1 bordercolorlight = gray bordercolordark = white cellspacing = 0>"
            m_strhtml = m_strhtml & "<TR>"

            m_strhtml = m_strhtml & "<TD align=center><font face=verdana size=2><B>Slno</B></font></TD>"
            m_strhtml = m_strhtml & "<TD align=center><font face=verdana size=2><B>Total Cost</B></font></TD>"
            m_strhtml = m_strhtml & "<TD align=center><font face=verdana size=2><B>Style #</B></font></TD>"
            m_strhtml = m_strhtml & "<TD align=center><font face=verdana size=2><B>Cost #</B></font></TD>"
            m_strhtml = m_strhtml & "<TD align=center colspan=3><font face=verdana size=2><B>Fabric</B></font></TD>"
            m_strhtml = m_strhtml & "<TD align=center colspan=3><font face=verdana size=2><B>Trims</B></font></TD>"

            ' The span equals the number of process rows so that this heading covers every
            ' per-process column added in the second header row; with no processes the span is 0.
            m_strhtml = m_strhtml & "<TD align=center colspan=" & ds.Tables(1).Rows.Count.ToString & "><font face=verdana size=2><B>Fabric</B></font></TD>"
            m_strhtml = m_strhtml & "</TR>"
            m_strhtml = m_strhtml & "<TR>"
            m_strhtml = m_strhtml & "<TD align=center><font face=verdana size=2><B>&nbsp;</B></font></TD>"
            m_strhtml = m_strhtml & "<TD align=center><font face=verdana size=2><B>&nbsp;</B></font></TD>"
            m_strhtml = m_strhtml & "<TD align=center><font face=verdana size=2><B>&nbsp;</B></font></TD>"
            m_strhtml = m_strhtml & "<TD align=center><font face=verdana size=2><B>&nbsp;</B></font></TD>"
            m_strhtml = m_strhtml & "<TD align=center><font face=verdana size=2><B>Buyer Source</B></font></TD>"
            m_strhtml = m_strhtml & "<TD align=center><font face=verdana size=2><B>India Fab</B></font></TD>"
            m_strhtml = m_strhtml & "<TD align=center><font face=verdana size=2><B>Imported Fab</B></font></TD>"
            m_strhtml = m_strhtml & "<TD align=center><font face=verdana size=2><B>Buyer Source</B></font></TD>"
            m_strhtml = m_strhtml & "<TD align=center><font face=verdana size=2><B>India Trim</B></font></TD>"
            m_strhtml = m_strhtml & "<TD align=center><font face=verdana size=2><B>Imported Trim</B></font></TD>"
            ' Process headings are emitted in Tables(1) order, and the detail loop below walks
            ' Tables(1) in the same order, which keeps each amount under its heading.
            For Each drprocess In ds.Tables(1).Rows
                m_strhtml = m_strhtml & "<TD align=center><font face=verdana size=2><B>" & Trim(drprocess.Item("ProcessName")) & "&nbsp;</B></font></TD>"
            Next

            m_strhtml = m_strhtml & "</TR>"
            rowno = 1
            ' One output row per costing in Tables(0); rowno gives the 1-based serial number.
            For Each drheader In ds.Tables(0).Rows

                ' The total and the buffered process cells are reset for each costing.
                invalue = 0
                strAmount = ""
                For Each drdetail In ds.Tables(1).Rows
                    ' Filter example: style ABC, process Dyeing and CostNo 12 give "Style='ABC'
                    ' and ProcessName='Dyeing' and CostNo=12". Only the first matching row is
                    ' read.
                    dramount = ds.Tables(2).Select("Style='" & Trim(drheader.Item("Style")) & "' and ProcessName='" & Trim(drdetail.Item("ProcessName")) & "' and CostNo=" & Val(drheader.Item("CostNo")).ToString)
                    ' A process with no amount row shows 0 and adds nothing to the total.
                    If dramount.Length > 0 Then
                        strAmount = strAmount & "<TD align=right><font face=verdana size=2>" & Format(Val(dramount(0).Item("Amount")), "#0.00") & "&nbsp;</font></TD>"
                        ' The total covers only the process amounts, not the fabric and trim
                        ' columns. Example: amounts 10.5 and 4 give a Total Cost of 14.50.
                        invalue = invalue + Val(dramount(0).Item("Amount"))
                    Else
                        strAmount = strAmount & "<TD align=right><font face=verdana size=2>" & "0" & "&nbsp;</font></TD>"
                    End If
                Next
                ' The process cells are buffered in strAmount first because the total they produce
                ' is written in the second column, before the style and cost cells.
                m_strhtml = m_strhtml & "<TR>"
                m_strhtml = m_strhtml & "<TD align=Left><font face=verdana size=2>" & rowno.ToString & "&nbsp;</font></TD>" 'SNo
                m_strhtml = m_strhtml & "<TD align=center><font face=verdana size=2>" & Format(invalue, "#0.00") & "</font></TD>" 'Totalvalue
                m_strhtml = m_strhtml & "<TD align=center><font face=verdana size=2>" & Trim(drheader.Item("Style")) & "&nbsp;</font></TD>" 'Style
                ' The serial cost number CostSNo is shown here rather than the internal CostNo
                ' used in the amount lookup.
                m_strhtml = m_strhtml & "<TD align=center><font face=verdana size=2>" & Trim(drheader.Item("CostSNo")) & "&nbsp;</font></TD>" 'Cost no
                m_strhtml = m_strhtml & "<TD align=right><font face=verdana size=2>" & Format(Val(drheader.Item("FOutSource")), "#0.00") & "</font></TD>"
                m_strhtml = m_strhtml & "<TD align=right><font face=verdana size=2>" & Format(Val(drheader.Item("IndiaFabric")), "#0.00") & "</TD>"
                m_strhtml = m_strhtml & "<TD align=right><font face=verdana size=2>" & Format(Val(drheader.Item("ImportedFabric")), "#0.00") & "</font></TD>"

                m_strhtml = m_strhtml & "<TD align=right><font face=verdana size=2>" & Format(Val(drheader.Item("TOutSource")), "#0.00") & "</font></TD>"
                m_strhtml = m_strhtml & "<TD align=right><font face=verdana size=2>" & Format(Val(drheader.Item("IndiaTrim")), "#0.00") & "</font></TD>"
                m_strhtml = m_strhtml & "<TD align=right><font face=verdana size=2>" & Format(Val(drheader.Item("ImportedTrim")), "#0.00") & "</font></TD>"

                m_strhtml = m_strhtml & strAmount
                m_strhtml = m_strhtml & "</TR>"
                rowno = rowno + 1

            Next
            m_strhtml = m_strhtml & "</Table>"

            ' The footer names the logged-in user from gblUserName.
            m_strhtml = m_strhtml & "<p align = Left><font face=verdana size=2><b>Prepared by:</b>" & gblUserName & "</font></h4></p>"
            m_strhtml = m_strhtml & "</BODY></HTML>"
            Return m_strhtml
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            ' Callers receive an empty string on failure and must treat it as no report.
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Writes an enquiry summary to Report.html under the common application data path and opens it
    ''' in a frmReports window. Columns are one per ShCode from the agent-linked count, then one per
    ''' ShCode from the count of buyers with AgentId 0 when that query returns a table. Rows are
    ''' Received, Confirmed (Status Y), Dropped (Status N) and Balance Active (Status P), each
    ''' ending with a row total. Cond is added only to the two agent-linked queries.
    ''' </summary>
    Private Sub HTMLEnquirySummary(ByVal Cond As String)
        Dim fs As FileStream
        Dim streamWriter As StreamWriter
        Dim Fld() As Integer
        Dim CntFld As Integer
        Dim strSQLQuery As String
        Dim dsWeb As DataSet
        Dim dsbroker As DataSet
        Dim dsStatus As DataSet
        Dim dsbuyerBroker As DataSet
        Dim dsCompInfo As DataSet
        Dim Fld1() As Integer
        Dim Fld2() As Integer
        Dim strRecords As String
        Dim frmReport As frmReports
        Dim strField As String
        Dim xmlstrWorkOrder As String
        Dim tbl As WovenServ.WovenService
        Dim sum As Integer
        Dim rowdrCompInfo() As DataRow
        Dim j1 As Integer
        Dim strbuyerType As Boolean
        Try
            dsWeb = New DataSet
            dsbroker = New DataSet
            dsStatus = New DataSet
            dsbuyerBroker = New DataSet
            dsCompInfo = New DataSet
            tbl = New WovenServ.WovenService
            strRecords = "<font face = verdana size =2>"
            ' Counts enquiries per ShCode of tblgenmst, joined where tblgenmst.AccId equals the
            ' buyer's AgentId; Cond narrows it, so it must begin with "and".
            strSQLQuery = " select  G.ShCode,count(G.ShCode) as Total " & _
            " from tblgenmst as G ,tblenqhdr as H ,tblBuyermst as B " & _
            "  where G.AccId = B.AgentId and B.BuyerId = H.BuyerId " & Cond & _
            " group by G.ShCode"
            xmlstrWorkOrder = tbl.ExecuteQuery(Trim(strSQLQuery)).OuterXml
            dsWeb = GetDataSet(xmlstrWorkOrder, "")

            ' A result with no tables is taken as no records, and nothing is written.
            If dsWeb.Tables.Count = 0 Then
                MsgBox("Records not Found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            ' Counts enquiries per buyer ShCode for buyers whose AgentId is 0; Cond is not applied
            ' to this query.
            strSQLQuery = " select  B.ShCode,count(buyer) as Total " & _
                         "from tblenqhdr as H ,tblBuyermst as B " & _
                         "            where(B.BuyerId = H.BuyerId " & _
                         "And B.AgentId = 0)" & _
                         "group by B.ShCode"
            xmlstrWorkOrder = tbl.ExecuteQuery(Trim(strSQLQuery)).OuterXml
            dsbroker = GetDataSet(xmlstrWorkOrder, "")
            ' The direct-buyer columns are added only when this second query produced a table.
            If dsbroker.Tables.Count > 0 Then
                strbuyerType = True
            End If
            ' Per-ShCode counts split by Status, ordered by Status; the Confirmed, Dropped and
            ' Balance rows pick their cells from here.
            strSQLQuery = " select G.ShCode,count(G.Shcode) as Cnt,Status " & _
                          " from tblgenmst as G ,tblenqhdr as H ,tblBuyermst as B " & _
                          " where G.AccId = B.AgentId and B.BuyerId = H.BuyerId  " & Cond & _
                          " group by G.ShCode,Status order by Status"

            xmlstrWorkOrder = tbl.ExecuteQuery(Trim(strSQLQuery)).OuterXml
            dsStatus = GetDataSet(xmlstrWorkOrder, "")
            If dsStatus.Tables.Count = 0 Then
                MsgBox("Records not Found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            ' The same status split for buyers with AgentId 0; it feeds the direct-buyer cells of
            ' the status rows.
            strSQLQuery = "select  B.ShCode,count(buyer) as Cnt,status" & _
                        " from tblenqhdr as H ,tblBuyermst as B " & _
                        "          where(B.BuyerId = H.BuyerId " & _
                        "And B.AgentId = 0)" & _
                        "group by B.ShCode,status"

            xmlstrWorkOrder = tbl.ExecuteQuery(Trim(strSQLQuery)).OuterXml
            dsbuyerBroker = GetDataSet(xmlstrWorkOrder, "")

            If strbuyerType Then
                ' Upper bound n-1+m gives n+m slots. Example: 3 agent ShCodes and 2 direct ones
                ' give bound 4, with indices 0 to 2 for agent columns and 3 to 4 for direct ones.
                ReDim Fld(dsWeb.Tables(0).Rows.Count - 1 + dsbroker.Tables(0).Rows.Count)
                ReDim Fld1(dsWeb.Tables(0).Rows.Count - 1 + dsbroker.Tables(0).Rows.Count)
                ReDim Fld2(dsWeb.Tables(0).Rows.Count - 1 + dsbroker.Tables(0).Rows.Count)
            Else
                ReDim Fld(dsWeb.Tables(0).Rows.Count - 1 + 0)
                ReDim Fld1(dsWeb.Tables(0).Rows.Count - 1 + 0)
                ReDim Fld2(dsWeb.Tables(0).Rows.Count - 1 + 0)
            End If

            ' A non-empty Dir result means an earlier report exists, and it is deleted before a
            ' new one is created.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) Then
                Kill(Application.CommonAppDataPath & "\Report.html")
            End If

            fs = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            streamWriter = New StreamWriter(fs)

            strField = "<html><body>"
            strField = strField & "<table width = 1000>"

            ' With a company picked, its name and address come from tblcompanymst by
            ' TxtCompany.Tag; otherwise they come from the preloaded gblCompanyDS for the
            ' logged-in company.
            If Val(TxtCompany.Tag) > 0 Then
                strSQLQuery = "select Company,Addr1,Addr2,Addr3,Area,City,Pincode from tblcompanymst where companyid = " & TxtCompany.Tag
                xmlstrWorkOrder = tbl.ExecuteQuery(Trim(strSQLQuery)).OuterXml
                dsCompInfo = GetDataSet(xmlstrWorkOrder, "")
                strField = strField & "<tr>"
                ' The date cell is the month name followed directly by the day number, a comma and
                ' the year.
                strField = strField & "<td align = left >" & strRecords & dsCompInfo.Tables(0).Rows(0).Item("Company") & "</td><td align = right>" & strRecords & MonthName(Month(Now)) & Now.Day.ToString & "," & Now.Year.ToString & "</td>"
                strField = strField & "</tr>"
                strField = strField & "<tr>"
                With dsCompInfo.Tables(0).Rows(0)
                    ' Address parts are joined only when non-empty, with commas, and the pincode
                    ' is joined with " - ". Example: Addr1 A, Addr2 empty, City C and Pincode 1
                    ' give "A,C - 1".
                    strField = strField & "<td align = left >" & strRecords & IIf(.Item("Addr1").Length > 0, .Item("Addr1"), "") & IIf(.Item("Addr2").Length > 0, "," & .Item("Addr2"), "") & IIf(.Item("Addr3").Length > 0, "," & .Item("Addr3"), "") & IIf(.Item("Area").Length > 0, "," & .Item("Area"), "") & IIf(.Item("City").Length > 0, "," & .Item("City"), "") & IIf(.Item("Pincode").Length > 0, " - " & .Item("Pincode"), "") & "</td>"
                End With
                strField = strField & "</td><td>&nbsp;</td>"
                strField = strField & "</td><td>&nbsp;</td>"
                ' The company table is closed here, so the title and summary table follow it
                ' outside that table.
                strField = strField & "</tr></table>"
            Else

                ' Finds the table whose first cell reads "Company" and renames the next table to
                ' "Company"; the search stops at the first such marker.
                If gblCompanyDS.Tables.Count <> 0 Then
                    Dim i As Integer
                    For i = 0 To gblCompanyDS.Tables.Count - 1
                        If gblCompanyDS.Tables(i).Rows(0).Item(0) = "Company" Then
                            gblCompanyDS.Tables(i + 1).TableName = "Company"
                            Exit For

                        End If
                    Next
                    If gblCompanyDS.Tables.Contains("Company") Then

                        ' The row is selected by the logged-in company id, compared as a quoted
                        ' string.
                        rowdrCompInfo = gblCompanyDS.Tables("Company").Select(" CompanyId = '" & gblCompDet.CompanyId.ToString & "'")

                        strField = strField & "<tr>"
                        strField = strField & "<td align = left >" & strRecords & rowdrCompInfo(0).Item("Company") & "</td><td align = right>" & strRecords & MonthName(Month(Now)) & Now.Day.ToString & "," & Now.Year.ToString & "</td>"
                        strField = strField & "</tr>"
                        strField = strField & "<tr>"


                        strField = strField & "<td align = left >" & strRecords & IIf(rowdrCompInfo(0).Item("Addr1").Length > 0, rowdrCompInfo(0).Item("Addr1"), "") & IIf(rowdrCompInfo(0).Item("Addr2").Length > 0, "," & rowdrCompInfo(0).Item("Addr2"), "") & IIf(rowdrCompInfo(0).Item("Addr3").Length > 0, "," & rowdrCompInfo(0).Item("Addr3"), "") & IIf(rowdrCompInfo(0).Item("Area").Length > 0, "," & rowdrCompInfo(0).Item("Area"), "") & IIf(rowdrCompInfo(0).Item("City").Length > 0, "," & rowdrCompInfo(0).Item("City"), "") & IIf(rowdrCompInfo(0).Item("Pincode").Length > 0, " - " & rowdrCompInfo(0).Item("Pincode"), "") & "</td>"
                        strField = strField & "</td><td>&nbsp;</td>"
                        strField = strField & "</tr></table>"
                    End If
                End If

            End If


            strField = strField & "<H4 Align=Center > <Font Face=Verdana>ENQUIRIES SUMMARY</Font></H4>"

            If ChkWithDate.Checked = True Then
                strField = strField & "<h6 align = center> <Font Face=Verdana> For the period : " & DtpFrom.Value.ToShortDateString & " - " & DtpTo.Value.ToShortDateString & "</h6>"
            End If
            If Val(txtseason.Tag) <> 0 Then
                strField = strField & "<h6 align = left> <Font Face=Verdana> Season : " & txtseason.Text & "</h6>"
            End If
            Dim wh As String

            ' Each ShCode column gets 800 divided by the column count less one. Example: 5 agent
            ' columns and no direct ones give 800/4 = 200; adding 2 direct columns gives 800/6.
            ' With a single agent column no width is set.
            If dsWeb.Tables(0).Rows.Count() > 1 Then
                If strbuyerType Then
                    wh = " width = " & (800 / (dsWeb.Tables(0).Rows.Count - 1 + dsbroker.Tables(0).Rows.Count)).ToString
                Else
                    wh = " width = " & (800 / (dsWeb.Tables(0).Rows.Count - 1)).ToString
                End If
            Else
                wh = " "
            End If
            strField = strField & "<TABLE border=1 cellspacing=0 width=1000 bordercolordark=white bordercolorlight=gray>"
            strField = strField & "<tr><TD>Tot Pcs</TD>"

            ' Header row: one cell per ShCode, agent columns first and then direct-buyer columns,
            ' in the same order as every following row.
            For CntFld = 0 To dsWeb.Tables(0).Rows.Count - 1
                strField = strField & "<TD align = center " & wh & "><b>" & strRecords & dsWeb.Tables(0).Rows(CntFld).Item(0) & "</TD>"
            Next
            If strbuyerType Then
                For j1 = 0 To dsbroker.Tables(0).Rows.Count - 1
                    strField = strField & "<TD align = center " & wh & "><b>" & strRecords & dsbroker.Tables(0).Rows(j1).Item(0) & "</TD>"
                Next
            End If
            strField = strField & "<td align = center ><b>" & strRecords & "Total Packages</td></tr>"

            '********************************Recieved **********************************
            strField = strField & "<tr><TD>" & strRecords & "Recieved</TD>"
            ' The Received row shows the total count per column, and sum collects the row total;
            ' it is reset after each row.
            For CntFld = 0 To dsWeb.Tables(0).Rows.Count - 1
                strField = strField & "<TD align = center>" & strRecords & dsWeb.Tables(0).Rows(CntFld).Item(1) & "</TD>"
                sum = sum + Val(dsWeb.Tables(0).Rows(CntFld).Item(1))
            Next
            If strbuyerType Then
                For j1 = 0 To dsbroker.Tables(0).Rows.Count - 1
                    strField = strField & "<TD align = center>" & strRecords & dsbroker.Tables(0).Rows(j1).Item(1) & "</TD>"
                    sum = sum + Val(dsbroker.Tables(0).Rows(j1).Item(1))
                Next
            End If
            strField = strField & "<td align = center>" & strRecords & sum.ToString & "&nbsp;</td></tr>"
            sum = 0
            If strbuyerType Then
                ' Spacer row spanning every column: the label and total cells plus one per ShCode
                ' column.
                strField = strField & "<tr><td colspan = " & dsWeb.Tables(0).Rows.Count + 2 + dsbroker.Tables(0).Rows.Count & "> &nbsp;</td></tr>"
            Else
                strField = strField & "<tr><td colspan = " & dsWeb.Tables(0).Rows.Count + 2 & "> &nbsp;</td></tr>"
            End If
            '********************************Confirmed*********************************
            strField = strField & "<tr><TD>" & strRecords & "Confirmed</TD>"
            For CntFld = 0 To dsWeb.Tables(0).Rows.Count - 1
                ' The first row for this ShCode with Status Y supplies the count; a missing row
                ' prints 0.
                rowdrCompInfo = dsStatus.Tables(0).Select(" ShCode = '" & dsWeb.Tables(0).Rows(CntFld).Item(0) & "' and Status = 'Y'")
                strField = strField & "<TD align = center>" & strRecords & "&nbsp;"
                If rowdrCompInfo.Length > 0 Then
                    strField = strField & rowdrCompInfo(0).Item(1)
                    Fld(CntFld) = Val(rowdrCompInfo(0).Item(1))
                    sum = sum + Fld(CntFld)
                Else
                    strField = strField & "0"
                End If
                strField = strField & "</td>"
            Next

            If strbuyerType Then
                For j1 = 0 To dsbroker.Tables(0).Rows.Count - 1
                    strField = strField & "<TD align = center>" & strRecords & "&nbsp;"
                    ' Without a status table for direct buyers, each of their cells prints 0.
                    If dsbuyerBroker.Tables.Count > 0 Then
                        rowdrCompInfo = dsbuyerBroker.Tables(0).Select(" ShCode = '" & dsbroker.Tables(0).Rows(j1).Item(0) & "' and Status = 'Y'")
                        If rowdrCompInfo.Length > 0 Then
                            strField = strField & rowdrCompInfo(0).Item(1)
                            ' Direct-buyer counts are stored after the agent columns, at offset
                            ' agent-count + j1.
                            Fld(dsWeb.Tables(0).Rows.Count + j1) = Val(rowdrCompInfo(0).Item(1))
                            sum = sum + Fld(dsWeb.Tables(0).Rows.Count + j1)
                        Else
                            strField = strField & "0"
                        End If
                    Else
                        strField = strField & "0"
                    End If
                    strField = strField & "</td>"

                Next
            End If


            strField = strField & "<td align = center>" & strRecords & sum.ToString & "</td>"

            sum = 0
            strField = strField & "</tr>"
            If strbuyerType Then
                strField = strField & "<tr><td colspan = " & dsWeb.Tables(0).Rows.Count + 2 + dsbroker.Tables(0).Rows.Count & "> &nbsp;</td></tr>"
            Else
                strField = strField & "<tr><td colspan = " & dsWeb.Tables(0).Rows.Count + 2 & "> &nbsp;</td></tr>"
            End If
            '********************************Dropped**********************************
            strField = strField & "<tr><TD>" & strRecords & "Dropped</TD>"
            For CntFld = 0 To dsWeb.Tables(0).Rows.Count - 1
                ' Same pattern as Confirmed, using Status N rows into Fld1.
                rowdrCompInfo = dsStatus.Tables(0).Select(" ShCode = '" & dsWeb.Tables(0).Rows(CntFld).Item(0) & "' and Status = 'N'")
                strField = strField & "<TD align = center>" & strRecords & "&nbsp;"
                If rowdrCompInfo.Length > 0 Then
                    strField = strField & rowdrCompInfo(0).Item(1)
                    Fld1(CntFld) = Val(rowdrCompInfo(0).Item(1))
                    sum = sum + Fld1(CntFld)
                Else
                    strField = strField & "0"
                End If
                strField = strField & "</td>"
            Next

            If strbuyerType Then
                For j1 = 0 To dsbroker.Tables(0).Rows.Count - 1
                    strField = strField & "<TD align = center>" & strRecords & "&nbsp;"
                    If dsbuyerBroker.Tables.Count > 0 Then
                        rowdrCompInfo = dsbuyerBroker.Tables(0).Select(" ShCode = '" & dsbroker.Tables(0).Rows(j1).Item(0) & "' and Status = 'N'")
                        If rowdrCompInfo.Length > 0 Then
                            strField = strField & rowdrCompInfo(0).Item(1)
                            Fld1(dsWeb.Tables(0).Rows.Count + j1) = Val(rowdrCompInfo(0).Item(1))
                            sum = sum + Fld1(dsWeb.Tables(0).Rows.Count + j1)
                        Else
                            strField = strField & "0"
                        End If
                    Else
                        strField = strField & "0"
                    End If
                    strField = strField & "</td>"

                Next
            End If

            strField = strField & "<td align = center>" & strRecords & sum.ToString & "</td>"
            sum = 0
            strField = strField & "</tr>"
            If strbuyerType Then
                strField = strField & "<tr><td colspan = " & dsWeb.Tables(0).Rows.Count + 2 + dsbroker.Tables(0).Rows.Count & "> &nbsp;</td></tr>"
            Else
                strField = strField & "<tr><td colspan = " & dsWeb.Tables(0).Rows.Count + 2 & "> &nbsp;</td></tr>"
            End If

            '********************************Balance**********************************
            strField = strField & "<tr><TD><b>" & strRecords & "Balance Active</b></TD>"
            For CntFld = 0 To dsWeb.Tables(0).Rows.Count - 1
                ' Same pattern, in bold, using Status P rows into Fld2.
                rowdrCompInfo = dsStatus.Tables(0).Select(" ShCode = '" & dsWeb.Tables(0).Rows(CntFld).Item(0) & "' and Status = 'P'")
                strField = strField & "<TD align = center><b>" & strRecords & "&nbsp;"
                If rowdrCompInfo.Length > 0 Then
                    strField = strField & rowdrCompInfo(0).Item(1)
                    Fld2(CntFld) = Val(rowdrCompInfo(0).Item(1))
                    sum = sum + Fld2(CntFld)
                Else
                    strField = strField & "0"
                End If
                strField = strField & "</b></td>"
            Next

            If strbuyerType Then
                For j1 = 0 To dsbroker.Tables(0).Rows.Count - 1
                    strField = strField & "<TD align = center><b>" & strRecords & "&nbsp;"
                    If dsbuyerBroker.Tables.Count > 0 Then
                        rowdrCompInfo = dsbuyerBroker.Tables(0).Select(" ShCode = '" & dsbroker.Tables(0).Rows(j1).Item(0) & "' and Status = 'P'")
                        If rowdrCompInfo.Length > 0 Then
                            strField = strField & rowdrCompInfo(0).Item(1)
                            Fld2(dsWeb.Tables(0).Rows.Count + j1) = Val(rowdrCompInfo(0).Item(1))
                            sum = sum + Fld2(dsWeb.Tables(0).Rows.Count + j1)
                        Else
                            strField = strField & "0"
                        End If
                    Else
                        strField = strField & "0"
                    End If
                    strField = strField & "</b></td>"

                Next
            End If

            strField = strField & "<td align = center><b>" & strRecords & sum.ToString & "</b></td>"

            sum = 0
            strField = strField & "</tr>"
            strField = strField & "</table></Body></html>"
            ' The file is written and closed before the viewer navigates to it, so the viewer
            ' reads complete content.
            streamWriter.Write(strField)
            streamWriter.Close()
            fs.Close()
            frmReport = New frmReports
            frmReport.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            frmReport.Show()
        Catch ex As Exception
            ' On failure the cursor is reset, the writer and stream are closed, and any partial
            ' report file is deleted.
            Me.Cursor = Cursors.Default

            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            If streamWriter IsNot Nothing Then
                streamWriter.Close()
            End If
            If fs IsNot Nothing Then
                fs.Close()
            End If
            If Len(Dir(Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) Then
                Kill(Application.CommonAppDataPath & "\Report.html")
            End If
        End Try

    End Sub

    Private Sub CmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdCancel.Click
        ' Cancel and OK both only hide the sampling group.
        GrpSampling.Visible = False
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        GrpSampling.Visible = False
    End Sub

    Private Sub TxtCompany_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TxtCompany.KeyDown
        ' F2 or Enter opens the lookup only while no company id is set; clearing the text (see
        ' KeyUp) empties the Tag and allows a new lookup.
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Or eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then
            If Val(TxtCompany.Tag) = 0 Then
                CompanyHelp()
            End If
        End If
    End Sub

    Private Sub CompanyHelp()
        Dim Company As New clsGblSearch.CompanyType
        Dim objSearch As New clsGblSearch
        ' The typed text is passed to the lookup; Text and Tag change only when Ret is True.
        Company = objSearch.CompanyHelp(Trim(TxtCompany.Text))
        Me.Company = Company
        If Company.Ret = True Then
            TxtCompany.Text = Trim(Company.Company)
            TxtCompany.Tag = Val(Company.CompanyId)
        End If
    End Sub

    Private Sub TxtBuyer_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Or eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then
            If Val(TxtBuyer.Tag) = 0 Then
                BuyerHelp()
            End If
        End If
    End Sub

    Private Sub BuyerHelp()
        Dim Buyer As clsGblSearch.BuyerType
        Dim objSearch As New clsGblSearch
        ' The buyer lookup is narrowed by the buyer group id from txtBGroup.Tag, which is 0 when
        ' no group is picked.
        Buyer = objSearch.BuyerHelp(Trim(TxtBuyer.Text), True, Val(txtBGroup.Tag))
        If Buyer.Ret = False Then
            Exit Sub
        Else
            TxtBuyer.Text = Buyer.Buyer
            TxtBuyer.Tag = Buyer.BuyerId
        End If
    End Sub

    Private Sub TxtGarment_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TxtGarment.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Or eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then
            If Val(TxtGarment.Tag) = 0 Then
                GarmentHelp()
            End If
        End If
    End Sub

    Private Sub GarmentHelp()
        Dim objclsGRNGeneral As New clsGblSearch
        Dim strCriteria As String
        Dim GarmDetails As New clsGblSearch.GarmentType
        ' Without a division, strCriteria stays Nothing and is passed to the garment lookup as it
        ' is.
        If Val(txtDivision.Tag) > 0 Then
            strCriteria = " and G.DivId=" & Val(txtDivision.Tag)
        End If
        GarmDetails = objclsGRNGeneral.GarmentMaster(Trim(TxtGarment.Text), False, "", strCriteria)
        If GarmDetails.Ret = True Then
            TxtGarment.Text = Trim(GarmDetails.Garment)
            TxtGarment.Tag = Val(GarmDetails.GarmentId)
        End If
    End Sub

    Private Sub txtUserCode_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtUserCode.TextChanged
        If txtUserCode.Text.Length = 0 Then
            ' An empty box resets the Tag to 0 so the user filter no longer applies.
            txtUserCode.Tag = 0
        End If
    End Sub

    Private Sub txtUserCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtUserCode.KeyDown
        ' With Me.Tag "E", F2 with no user picked opens the enquiry lookup. Otherwise F2 always
        ' opens the users lookup.
        If (eventArgs.KeyCode = System.Windows.Forms.Keys.F2 And Val(txtUserCode.Tag) = 0 And Me.Tag = "E") Then
            EnqHelp()
        ElseIf eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then
            UsersHelp()
        End If
    End Sub

    Function UsersHelp() As Boolean
        Dim objclsGRNGeneral As New clsGblSearch
        Dim GarmDetails As New clsGblSearch.UsersType
        ' On success the Tag gets the user id that CostStatus filters Merch_UserId by, and the
        ' Text gets the user name.
        GarmDetails = objclsGRNGeneral.UsersHelp(Trim(txtUserCode.Text), 1, "Y", "Users Help")
        If GarmDetails.Ret = True Then
            txtUserCode.Tag = Val(GarmDetails.userid)
            txtUserCode.Text = Trim(GarmDetails.UserName)
        End If
    End Function

    Private Sub txtseason_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If txtseason.Text.Length = 0 Then
            txtseason.Tag = 0
        End If
    End Sub

    ''' <summary>
    ''' Looks up a pattern using the filled company, buyer and garment ids plus the number typed in
    ''' txtseason, then fills all three boxes and txtseason from the chosen pattern.
    ''' </summary>
    Private Sub PatHelp()
        Dim objclsGRNGeneral As New clsGblSearch
        Dim strCriteria As String
        Dim PatternDetails As New clsGblSearch.PatType

        If Not Val(TxtCompany.Tag) = 0 Then
            strCriteria = strCriteria & " And P.CompID = " & Val(TxtCompany.Tag)
        End If
        If Not Val(TxtBuyer.Tag) = 0 Then
            strCriteria = strCriteria & " And P.BuyerID=" & Val(TxtBuyer.Tag)
        End If
        If Not Val(TxtGarment.Tag) = 0 Then
            strCriteria = strCriteria & " And P.GarmentId=" & Val(TxtGarment.Tag)
        End If
        If Not Val(txtseason.Text) = 0 Then
            strCriteria = strCriteria & " And P.PatternNo=" & Val(txtseason.Text)
        End If
        PatternDetails = objclsGRNGeneral.PatHelp(Trim(txtseason.Text), strCriteria)
        If PatternDetails.Ret = True Then
            txtseason.Text = PatternDetails.PatNo
            TxtCompany.Text = Trim(PatternDetails.Company)
            TxtCompany.Tag = Val(PatternDetails.CompanyID)
            TxtBuyer.Text = Trim(PatternDetails.Buyer)
            TxtBuyer.Tag = Val(PatternDetails.BuyerID)
            TxtGarment.Text = Trim(PatternDetails.Garment)
            TxtGarment.Tag = Val(PatternDetails.GarmentId)
        End If

        objclsGRNGeneral = Nothing
        PatternDetails = New clsGblSearch.PatType
    End Sub

    Private Sub ChkWithDate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkWithDate.Click
        ' The pickers follow the check box state, matching what Clear sets.
        If ChkWithDate.Checked = True Then
            DtpFrom.Enabled = True
            DtpTo.Enabled = True
        ElseIf ChkWithDate.Checked = False Then
            DtpFrom.Enabled = False
            DtpTo.Enabled = False
        Else
        End If
    End Sub

    Private Sub TxtBuyer_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyUp
        ' Emptying the box drops its id, so the filter is removed and the F2/Enter lookup is
        ' allowed again.
        If Trim(TxtBuyer.Text) = "" Then
            TxtBuyer.Tag = ""
        End If
    End Sub

    Private Sub TxtCompany_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TxtCompany.KeyUp
        If Trim(TxtCompany.Text) = "" Then
            TxtCompany.Tag = ""
        End If
    End Sub
    Private Sub TxtGarment_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TxtGarment.KeyUp
        If Trim(TxtGarment.Text) = "" Then
            TxtGarment.Tag = ""
        End If
    End Sub

    Private Sub txtUserCode_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtUserCode.KeyUp
        If Trim(txtUserCode.Text) = "" Then
            txtUserCode.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Builds the grid filter. The string starts with a space and every clause begins with And, so
    ''' it only reads as valid SQL when placed after another condition.
    ''' </summary>
    Private Sub CostStatus()
        Dim strCriteria As String
        strCriteria = " "
        ' Always restricted to the logged-in company in gblCompDet; the company box is not read
        ' here.
        strCriteria = strCriteria & " And CompanyId =" & Val(gblCompDet.CompanyId)
        If Val(TxtBuyer.Tag) > 0 Then
            strCriteria = strCriteria & " and  BuyerId = " & Val(TxtBuyer.Tag)
        End If
        If Val(txtBGroup.Tag) > 0 Then
            strCriteria = strCriteria & " and  GbuyerId = " & Val(txtBGroup.Tag)
        End If
        ' strBuyerIds follows "in" directly, so it must already be a parenthesised list.
        strCriteria = strCriteria & " and BuyerId in " & gblUserDet.strBuyerIds
        If Val(txtDivision.Tag) > 0 Then
            strCriteria = strCriteria & " and DivId=" & Val(txtDivision.Tag)
        End If
        If Val(TxtGarment.Tag) > 0 Then
            strCriteria = strCriteria & " and  GarmentId = " & Val(TxtGarment.Tag)
        End If
        If Val(txtUserCode.Tag) > 0 Then
            strCriteria = strCriteria & " and  Merch_UserId = " & Val(txtUserCode.Tag)
        End If

        If Len(txtstyle.Text) > 0 Then
            ' txtstyle.Tag holds the quoted, comma-separated list built by stylehelp, so it goes
            ' straight into the IN list. A style typed without the lookup leaves it empty, and
            ' the typed name is quoted in its place.
            strCriteria = strCriteria & " and  Style in(" & IIf(Trim(txtstyle.Tag) = "", "'" & Replace(Trim(txtstyle.Text), "'", "''") & "'", Trim(txtstyle.Tag)) & ")"
        End If

        strCriteria = strCriteria & " and BuyerId in " & gblUserDet.strBuyerIds
        If Val(txtseason.Tag) > 0 Then
            strCriteria = strCriteria & " and  SeasonId = " & Val(txtseason.Tag)
        End If
        If Val(txtcostno.Text) > 0 Then
            ' The Tag holds the CostNo of a costing picked through CostingHelp; a number typed in
            ' without it is the CostSno that the box shows.
            strCriteria = strCriteria & " and  " & IIf(Val(txtcostno.Tag) > 0, "CostNo = " & Val(txtcostno.Tag), "CostSno = " & Val(txtcostno.Text))
        End If

        If ChkWithDate.Checked = True Then
            ' Both ends are inclusive; the dates are rendered through DtToYMD and quoted.
            strCriteria = strCriteria & " and CostDt Between '" & DtToYMD(DtpFrom.Value) & "' and '" & DtToYMD(DtpTo.Value) & "'"
        End If
        ' Example: index 1 adds AppFlag = 'Y', index 2 adds AppFlag = 'N', and any other index
        ' leaves approval status unfiltered.
        If ComboBoxStatus.SelectedIndex = 1 Then
            strCriteria = strCriteria & " And AppFlag = 'Y' "
        ElseIf ComboBoxStatus.SelectedIndex = 2 Then
            strCriteria = strCriteria & " And AppFlag = 'N' "
        End If
        RetCostingApproval(strCriteria)
    End Sub
    Private Sub RetCostingApproval(ByVal StrCond As String)
        Dim ds As New DataSet
        Dim pobjWoven As New WovenServ.WovenService

        Dim pobjSqlPara As WovenServ.SqlParameter
        Dim pobjSqlParaType As WovenServ.SqlParameter
        Dim pArrSqlPara() As WovenServ.SqlParameter
        Dim xmlDoc As XmlDataDocument

        pobjSqlPara = New WovenServ.SqlParameter
        pobjSqlParaType = New WovenServ.SqlParameter
        xmlDoc = New XmlDataDocument

        pobjSqlPara.ParameterName = "@StrCond"
        pobjSqlPara.DbType = WovenServ.DbType.String
        If StrCond Is Nothing Then
            pobjSqlPara.Value = ""
        Else
            pobjSqlPara.Value = StrCond
        End If
        ReDim pArrSqlPara(0)
        pArrSqlPara(0) = pobjSqlPara
        ds = pobjWoven.ReturnDatasetFromProcedure("USP_GridLoadCostingApproval", pArrSqlPara)
        ' No tables means the grid is left as it was. When there is a table with no rows, the grid
        ' is reloaded first, which empties it, and then the same message is shown.
        If ds.Tables.Count = 0 Then
            MessageBox.Show("Records Not Found", "Costing Approval", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else
            Call CostingApprovalGridLoad(ds)
            If ds.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("Records Not Found", "Costing Approval", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the grid from Tables(0). The spreadsheet control works by setting Row and Col first,
    ''' then writing Text and the other cell properties to that cell. Any exception ends the fill
    ''' without a message, keeping the rows written so far.
    ''' </summary>
    Private Sub CostingApprovalGridLoad(ByVal Ds As DataSet)
        Try
            lblTotalRecords.Text = " Total Records : 0"
            lblTotalRecords.Text = " Total Records : " & Val(Ds.Tables(0).Rows.Count)
            ' Sizing the grid to the row count first means the loop never needs to add rows; grid
            ' rows are 1-based, hence intRowCnt + 1.
            GrdDetails.MaxRows = Ds.Tables(0).Rows.Count()
            For intRowCnt As Long = 0 To Ds.Tables(0).Rows.Count - 1
                With Ds.Tables(0).Rows(intRowCnt)
                    GrdDetails.Row = intRowCnt + 1
                    GrdDetails.Col = colBuyer
                    GrdDetails.Text = Trim(.Item("Buyer"))
                    GrdDetails.TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignLeft

                    GrdDetails.Col = colCostNo
                    ' CostSno is what the user sees, and CostNo is kept in CellTag for the
                    ' double-click handler.
                    GrdDetails.Text = Val(.Item("CostSno"))
                    GrdDetails.CellTag = Val(.Item("CostNo"))
                    GrdDetails.TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                    GrdDetails.TextTip = FPUSpreadADO.TextTipConstants.TextTipFixed
                    GrdDetails.CellNote = " Click the Row to Approve "

                    GrdDetails.Col = colCostDt
                    GrdDetails.Text = Trim(.Item("CostDate"))
                    GrdDetails.TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter

                    GrdDetails.Col = colStyle
                    GrdDetails.Text = Trim(.Item("Style"))
                    GrdDetails.TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter

                    GrdDetails.Col = colSeason
                    GrdDetails.Text = Trim(.Item("Season"))
                    GrdDetails.TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignLeft

                    GrdDetails.Col = colGarmentDesc
                    GrdDetails.Text = Trim(.Item("Garment"))
                    GrdDetails.TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                    GrdDetails.Col = colFabricDetail
                    GrdDetails.Text = Trim(.Item("Fabric"))
                    GrdDetails.TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter

                    GrdDetails.Col = colFactoryPrice
                    ' Both prices show two decimals; a non-numeric value reads as 0 through Val
                    ' and shows 0.00.
                    GrdDetails.Text = Format(Val(.Item("ArrivedPrice_Factory")), "#0.00")
                    GrdDetails.TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                    GrdDetails.Col = colBuyerPrice
                    GrdDetails.Text = Format(Val(.Item("ArrivedPrice_Buyer")), "#0.00")
                    GrdDetails.TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight


                    GrdDetails.Col = colAppStatus
                    GrdDetails.Text = Trim(.Item("Approval"))
                    GrdDetails.TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignLeft

                End With
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enquiry lookup searched by the text in txtUserCode and narrowed by the picked company, buyer
    ''' and garment, plus the date range when Me.Tag is "E". The chosen enquiry fills buyer, company
    ''' and garment, and puts its serial number in txtUserCode.Text and its enquiry number in the
    ''' Tag.
    ''' </summary>
    Private Sub EnqHelp()

        Dim objclsGRNGeneral As New clsGblSearch
        Dim strCriteria As String
        Dim Enquiry As New clsGblSearch.EnqType
        If Not Val(TxtCompany.Tag) = 0 Then
            strCriteria = strCriteria & " And E.CompanyID = " & Val(TxtCompany.Tag)
        End If
        If Not Val(TxtBuyer.Tag) = 0 Then
            strCriteria = strCriteria & " And E.BuyerID=" & Val(TxtBuyer.Tag)
        End If
        If Not Val(TxtGarment.Tag) = 0 Then
            strCriteria = strCriteria & " And E.GarmentID=" & Val(TxtGarment.Tag)
        End If
        If Me.Tag = "E" Then
            If ChkWithDate.Checked = True Then
                ' Dates are passed as DtpFrom and DtpTo values converted to text, and SQL Server
                ' parses them with style 103.
                strCriteria = strCriteria & " and E.EnqDt Between Convert(datetime,'" & DtpFrom.Value & "', 103) and Convert(datetime, '" & DtpTo.Value & "',103)"
            End If
        End If

        Enquiry = objclsGRNGeneral.EnqHelp(Trim(txtUserCode.Text), strCriteria, True)
        If Enquiry.Ret = True Then
            TxtBuyer.Text = Trim(Enquiry.Buyer)
            TxtBuyer.Tag = Val(Enquiry.BuyerID)
            TxtCompany.Text = Trim(Enquiry.Company)
            TxtCompany.Tag = Val(Enquiry.CompanyID)
            TxtGarment.Text = Trim(Enquiry.Garment)
            TxtGarment.Tag = Trim(Enquiry.GarmentId)
            txtUserCode.Text = Trim(Enquiry.EnqsNo)
            txtUserCode.Tag = Trim(Enquiry.EnqNo)
        End If
        objclsGRNGeneral = Nothing
        Enquiry = New clsGblSearch.EnqType

    End Sub

    Private Sub llblcCompany_LinkClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If Val(TxtCompany.Tag) = 0 Then
            Call CompanyHelp()
        End If
    End Sub

    Private Sub LlblBuyer_LinkClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If Val(TxtBuyer.Tag) = 0 Then
            Call BuyerHelp()
        End If
    End Sub

    Private Sub LlblGArment_LinkClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If Val(TxtGarment.Tag) = 0 Then
            Call GarmentHelp()
        End If
    End Sub

    Private Sub LlblUserCode_LinkClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If Val(txtUserCode.Tag) = 0 Then
            Call UsersHelp()
        End If
    End Sub

    Private Sub LlblSampleNo_LinkClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If Val(txtseason.Text) = 0 Then
            Call EnqHelp()
        End If
    End Sub
    Private Sub SeasonHelp()
        Dim season As clsGblSearch.SeasonType
        ' Declared as Object, so SeasonMaster is resolved at run time under Option Strict Off.
        Dim objSearch As Object = New clsGblSearch()
        season = objSearch.SeasonMaster(Trim(txtseason.Text))
        If season.Ret = False Then
            Exit Sub
        Else
            txtseason.Text = Trim(season.Season)
            txtseason.Tag = Val(season.SeasonId)
        End If
    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

        If Val(txtseason.Tag) = 0 Then
            Call SeasonHelp()
        End If
    End Sub
    Private Sub ChkSummary_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    Private Sub txtseason_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        If Len(txtseason.Text) = 0 Then
            txtseason.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Multi-select style lookup over tblPrecosthdr, narrowed by the picked company, buyer and
    ''' season. Text gets the plain comma list, and Tag gets each style quoted with inner quotes
    ''' doubled. Example: picking O'Neil and B1 gives Text "O'Neil,B1" and Tag "'O''Neil','B1'",
    ''' which CostStatus and CostingHelp place inside IN().
    ''' </summary>
    Function stylehelp()
        Dim strCondition As String
        Dim StyleDetail As New clsGblSearch.GeneralDistinctHlpMulti
        strCondition = " 1=1 "

        If Val(TxtCompany.Tag) > 0 Then
            strCondition = strCondition & "and CompanyId=" & Val(TxtCompany.Tag)
        End If
        If Val(TxtBuyer.Tag) > 0 Then

            strCondition = strCondition & " and BuyerId=" & Val(TxtBuyer.Tag)
        End If
        If Val(txtseason.Tag) > 0 Then

            strCondition = strCondition & " and SeasonId=" & Val(txtseason.Tag)
        End If

        ' The current text is passed as the starting search value for the lookup.
        StyleDetail = ObjHelp.GeneralDistinctHelpMulti("Style", "Style", "tblPrecosthdr", strCondition, txtstyle.Text)
        Dim k, n As Integer
        If StyleDetail.Ret = True Then
            txtstyle.Text = StyleDetail.RetVal(0)
            txtstyle.Tag = "'" & Replace(StyleDetail.RetVal(0), "'", "''") & "'"
            For k = 1 To UBound(StyleDetail.RetVal)
                txtstyle.Text = txtstyle.Text & "," & StyleDetail.RetVal(k)
                txtstyle.Tag = txtstyle.Tag & ",'" & Replace(StyleDetail.RetVal(k), "'", "''") & "'"
            Next

        End If

        ' Resets the result so the next call starts from an empty one.
        StyleDetail = New clsGblSearch.GeneralDistinctHlpMulti
    End Function

    ''' <summary>
    ''' Distinct non-empty seasons from PreCostHdr, narrowed by buyer when one is picked; the chosen
    ''' season name goes to Text and its id to Tag.
    ''' </summary>
    Function SeasonHelpNew()
        Dim strCondition As String
        Dim StyleDetail As New clsGblSearch.GeneralDistinctHlp
        ReDim StrFldName(2)
        ReDim StrFldCap(2)
        StrFldName(0) = "Season"
        StrFldName(1) = "SeasonId"
        StrFldCap(0) = "Season"
        StrFldCap(1) = "Seasonid"
        strCondition = "len(Season)>0"
        If Val(TxtBuyer.Tag) > 0 Then
            strCondition = strCondition & " and BuyerId=" & Val(TxtBuyer.Tag)
        End If
        StyleDetail = ObjHelp.GeneralDistinctHelpID("Season", "Season,SeasonId", StrFldName, StrFldCap, "PreCostHdr", strCondition, Trim(txtseason.Text))
        If StyleDetail.Ret = True Then

            txtseason.Text = StyleDetail.RetVal
            txtseason.Tag = StyleDetail.RetValID

        End If
        StyleDetail = New clsGblSearch.GeneralDistinctHlp
    End Function

    Private Sub llblseason_LinkClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        SeasonHelpNew()
    End Sub


    Private Sub txtseason_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtseason.KeyDown
        ' F2 always reopens the lookup; Enter opens it only when no season id is set.
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then
            SeasonHelpNew()
        ElseIf eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then
            If Val(txtseason.Tag) = 0 Then
                SeasonHelpNew()
            End If
        ElseIf eventArgs.KeyCode = System.Windows.Forms.Keys.Back Then
            ' Backspace keeps the text but drops the id, so a half-deleted season name no longer
            ' filters by the old id.
            txtseason.Tag = 0
        End If
    End Sub

    Private Sub txtstyle_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtstyle.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then
            stylehelp()
        ElseIf eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then
            If Trim(txtstyle.Text) = "" Then
                stylehelp()
            End If
        ElseIf eventArgs.KeyCode = System.Windows.Forms.Keys.Back Then
            txtstyle.Tag = ""
            txtstyle.Text = ""
        End If
    End Sub

    Private Sub lblstyle_LinkClicked_1(ByVal sender As System.Object, _
                    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        stylehelp()
    End Sub
    ''' <summary>
    ''' Cost-number lookup narrowed like CostStatus, by logged-in company, buyer (or the user's
    ''' allowed buyers when none is picked), season, styles, division, garment, user and the
    ''' company's FinYear parameter. The result's serial number goes to Text and its CostNo to Tag,
    ''' and CostStatus then filters on CostNo.
    ''' </summary>
    Private Sub CostingHelp()
        Dim strCriteria As String
        Dim objSearch As New clsGblSearch
        Dim Company As New clsGblSearch.Costtype

        strCriteria = strCriteria & " And CompanyID=" & gblCompDet.CompanyId
        If Not Val(TxtBuyer.Tag) = 0 Then
            strCriteria = strCriteria & " And BuyerID=" & Val(TxtBuyer.Tag)
        Else
            ' Without a picked buyer the lookup still lists only the user's buyers, in the same
            ' form CostStatus uses.
            strCriteria = strCriteria & " And BuyerID in " & gblUserDet.strBuyerIds
        End If
        If Val(txtseason.Tag) > 0 Then
            strCriteria = strCriteria & " and SeasonId=" & Val(txtseason.Tag)
        End If

        If Len(txtstyle.Text) > 0 Then
            strCriteria = strCriteria & " and Style in(" & IIf(Trim(txtstyle.Tag) = "", "'" & Replace(Trim(txtstyle.Text), "'", "''") & "'", Trim(txtstyle.Tag)) & ")"
        End If
        If Val(txtDivision.Tag) > 0 Then
            strCriteria = strCriteria & " and DivId=" & Val(txtDivision.Tag)
        End If
        If Val(TxtGarment.Tag) > 0 Then
            strCriteria = strCriteria & " and GarmentId=" & Val(TxtGarment.Tag)
        End If
        If Val(txtUserCode.Tag) > 0 Then
            strCriteria = strCriteria & " and Merch_UserId=" & Val(txtUserCode.Tag)
        End If

        Try
            ' The parameter lookup sits inside the Try so that a failure here shows a message
            ' instead of opening the lookup.
            strCriteria = strCriteria & " And FinYear='" & gblParameterValue("FinYear", gblCompDet.CompanyId) & "'"
            Company = objSearch.preCostingHelp(Trim(txtcostno.Text), strCriteria, True)

            If Company.Ret = True Then
                txtcostno.Text = Val(Company.CostsNo)
                txtcostno.Tag = Val(Company.CostNo)

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub txtcostno_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtcostno.KeyDown
        ' The cost lookup keys work only when the form's Tag is "C"; in other modes the box simply
        ' takes a typed number, and CostStatus then matches it as CostSno.
        If Me.Tag = "C" Then
            If eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then
                Call CostingHelp()
            ElseIf eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then
                If Trim(txtcostno.Text) = "" Then
                    CostingHelp()
                End If
            ElseIf eventArgs.KeyCode = System.Windows.Forms.Keys.Back Then
                ' Clearing both parts together keeps a stale CostNo from overriding a newly typed
                ' number.
                txtcostno.Text = "" : txtcostno.Tag = ""
            End If
        End If
    End Sub

    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        ' Label clicks pass a synthetic F2 key to the box's KeyDown handler, so the same rules
        ' apply; for example, clicking the company label does nothing while a company id is set.
        Dim keycode As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TxtCompany_KeyDown(sender, keycode)
    End Sub

    Private Sub lblBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        Dim keycode As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TxtBuyer_KeyDown(sender, keycode)
    End Sub

    Private Sub lblSeason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSeason.Click
        Dim keycode As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        txtseason_KeyDown(sender, keycode)
    End Sub

    Private Sub lblStyles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStyles.Click
        Dim keycode As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        txtstyle_KeyDown(sender, keycode)
    End Sub

    Private Sub lblGarment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGarment.Click
        Dim keycode As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TxtGarment_KeyDown(sender, keycode)
    End Sub

    Private Sub lblMerchant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMerchant.Click
        Dim keycode As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        txtUserCode_KeyDown(sender, keycode)
    End Sub

    Private Sub lblCostNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCostNo.Click
        Dim keycode As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        ' Because of the Tag check in txtcostno_KeyDown, this label opens the lookup only when the
        ' form's Tag is "C".
        txtcostno_KeyDown(sender, keycode)
    End Sub

    Public Sub DivisionMstHelp()
        Dim objClsDiv As New clsGblSearch
        Dim DivDetail As New clsGblSearch.DivisionType
        ' The typed text seeds the division lookup, and the returned division and id are written
        ' into the box.
        DivDetail = objClsDiv.DivisionMaster(Trim(txtDivision.Text))
        txtDivision.Text = Trim(DivDetail.Division)
        txtDivision.Tag = Val(DivDetail.DivId)
        DivDetail = New clsGblSearch.DivisionType
    End Sub

    Private Sub txtDivision_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtDivision.KeyDown
        ' Unlike the company and buyer boxes, F2 and Enter here reopen the lookup even when a
        ' division is already set.
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Or eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then
            DivisionMstHelp()
        ElseIf eventArgs.KeyCode = System.Windows.Forms.Keys.Back Then
            txtDivision.Tag = 0
            txtDivision.Text = ""
        End If
    End Sub

    Private Sub txtDivision_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtDivision.KeyUp
        If Len(Trim(txtDivision.Text)) = 0 Then
            txtDivision.Tag = ""
        End If
    End Sub

    Private Sub lblDivision_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDivision.Click
        Dim keycode As New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F2)
        txtDivision_KeyDown(sender, keycode)
    End Sub

    Private Sub lblBuyerGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyerGroup.Click
        Dim keycode As New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F2)
        txtBGroup_KeyDown(sender, keycode)
    End Sub

    Private Sub txtBGroup_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtBGroup.KeyDown


        ' The buyer group is picked with the buyer lookup called with False and 0. Its id feeds
        ' BuyerHelp and the GbuyerId filter, and focus then moves to the buyer box.
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Or eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then

            Dim Buyer As clsGblSearch.BuyerType
            Dim objClsBuyer As New clsGblSearch
            Buyer = objClsBuyer.BuyerHelp(Trim(txtBGroup.Text), False, 0)
            If Buyer.Ret = False Then
                Exit Sub
            Else
                txtBGroup.Text = Buyer.Buyer
                txtBGroup.Tag = Buyer.BuyerId
                TxtBuyer.Focus()
            End If

        End If
    End Sub
    Private Sub txtBGroup_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtBGroup.KeyUp
        If Trim(txtBGroup.Text) = "" Then
            txtBGroup.Tag = 0
        End If
    End Sub


    Private Sub GrdDetails_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As AxFPUSpreadADO._DSpreadEvents_DblClickEvent) Handles GrdDetails.DblClick
        Dim CostNo As Integer
        Dim FrmPreCosting As New FrmPreCosting
        With GrdDetails
            ' Reads CostNo from the cell tag of the active row's cost column; a row without a tag
            ' gives 0.
            .Row = .ActiveRow
            .Col = colCostNo
            CostNo = Val(.CellTag)
            ' A new FrmPreCosting opens on each double-click, tagged "CostingApproval" and given
            ' the CostNo; because this form resets only on its first activation, the filters and
            ' grid remain when the user comes back.
            FrmPreCosting.Tag = "CostingApproval"
            FrmPreCosting.AppCostNo = CInt(Val(CostNo))
            FrmPreCosting.Show()
        End With
    End Sub

    Private Sub GrdDetails_MouseMoveEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxFPUSpreadADO._DSpreadEvents_MouseMoveEvent) Handles GrdDetails.MouseMoveEvent
        ' Sets the hand cursor while the pointer is left of x 86 and above y 425 in the event's
        ' coordinates; this handler only sets the cursor and never restores it.
        If eventArgs.x < 86 And eventArgs.y < 425 Then
            Me.Cursor = Cursors.Hand
        End If
    End Sub

End Class
