Imports FPUSpreadADO
Imports AxFPUSpreadADO
Public Class frmFactoryCostingStatusApp
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Names the field columns for the season lookup in SeasonHelpNew, which re-dimensions this
    ''' array and fills slots 0 and 1. The array has three slots, 0 to 2.
    ''' </summary>
    Private StrFldName(2) As String
    ''' <summary>
    ''' Holds the captions for the matching StrFldName slots. SeasonHelpNew re-dimensions and fills
    ''' it in step with StrFldName, so both arrays pass through the lookup with the same length.
    ''' </summary>
    Private StrFldCap(2) As String
    ''' <summary>
    ''' Holds the pale background shown while a lookup box has focus. Each GotFocus handler applies
    ''' it and the matching LostFocus handler sets the box back to white.
    ''' </summary>
    Private intHlpColor As Color = Color.FromArgb(247, 254, 214)
    Private OptSampling As Boolean
    ''' <summary>
    ''' Form-level search helper used by stylehelp and SeasonHelpNew. CompanyHelp, BuyerHelp and
    ''' txtBGroup_KeyDown each declare a local ObjHelp that hides this field inside those methods.
    ''' </summary>
    Private ObjHelp As New clsGblSearch
    ''' <summary>
    ''' Set on the first Activated event so the one-time setup in frmSampleStatus_Activated runs
    ''' only once per form instance.
    ''' </summary>
    Private blnActivated As Boolean
    Dim strHeader() As String

    Public WithEvents imgIcon As System.Windows.Forms.ImageList
    ''' <summary>
    ''' Grid column numbers for GrdDetails. CostingApprovalGridLoad writes columns 1 to 9 by literal
    ''' number and uses only colAppStatus by name, so these constants and those literals must be
    ''' kept in step when columns move.
    ''' </summary>
    Const colBuyer As Integer = 1
    Const colCostNo As Integer = 2
    Const colCostDt As Integer = 3
    Const colStyle As Integer = 4
    Const colSeason As Integer = 5
    Const colGarmentDesc As Integer = 6
    Const colFabricDetail As Integer = 7
    Const colFactoryPrice As Integer = 8
    Const colBuyerPrice As Integer = 9
    Const colAppStatus As Integer = 10


    ''' <summary>
    ''' Keeps the last value returned by CompanyHelp. It is stored whether or not the user picked a
    ''' company, because the Ret check comes after the assignment.
    ''' </summary>
    Dim Company As New clsGblSearch.CompanyType

    ''' <summary>
    ''' Clear runs both here and on the first activation, so the filters start empty whichever event
    ''' the form sees first.
    ''' </summary>
    Private Sub frmSampleStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Clear()
    End Sub
    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub CmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClear.Click
        Clear()
    End Sub
    ''' <summary>
    ''' Resets every filter to "no filter". Each lookup box keeps its display value in Text and the
    ''' chosen database id in Tag, and the query builders test Val(Tag) &gt; 0. Val("") is 0, so a
    ''' blank Tag drops that clause. The date pickers are disabled until ChkWithDate is ticked.
    ''' Status index 2 makes CostStatus add Approved = 'N', so the default listing shows only
    ''' unapproved costings. MaxRows = 0 empties the grid.
    ''' </summary>
    Private Sub Clear()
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
        DtpFrom.Value = System.DateTime.Today
        DtpTo.Value = System.DateTime.Today
        ' The dates are kept disabled here because ChkWithDate_Click only re-enables them when the
        ' box is ticked, and CostStatus ignores them while the box is unticked.
        DtpTo.Enabled = False
        DtpFrom.Enabled = False
        ChkWithDate.Checked = False
        txtDivision.Text = ""
        txtDivision.Tag = ""
        ComboBoxStatus.SelectedIndex = 2
        GrdDetails.MaxRows = 0
        lblTotalRecords.Text = " Total Records : 0"


    End Sub

    ''' <summary>
    ''' Activated fires every time the form regains focus, for example after a lookup dialog or a
    ''' FrmPreCosting window closes. Without the flag, each return would call Clear and wipe the
    ''' filters and grid the user had set up.
    ''' </summary>
    Private Sub frmSampleStatus_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If blnActivated Then Exit Sub
        blnActivated = True
        Clear()
        ' Makes the style, cost number and status controls visible at run time, then sets the
        ' status back to index 2 (unapproved) after Clear.
        txtstyle.Visible = True
        txtcostno.Visible = True
        GroupBoxStatus.Visible = True
        ComboBoxStatus.Visible = True
        ComboBoxStatus.SelectedIndex = 2
    End Sub
    ''' <summary>
    ''' Each GotFocus/LostFocus pair tints its box while it is focused. This marks the boxes where
    ''' F2 or Enter opens a lookup.
    ''' </summary>
    Private Sub TxtBuyer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBuyer.GotFocus
        TxtBuyer.BackColor = intHlpColor
    End Sub

    Private Sub TxtBuyer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBuyer.LostFocus
        TxtBuyer.BackColor = Color.White
    End Sub

    Private Sub TxtCompany_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCompany.GotFocus
        TxtCompany.BackColor = intHlpColor
    End Sub

    Private Sub TxtCompany_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCompany.LostFocus
        TxtCompany.BackColor = Color.White
    End Sub

    Private Sub TxtGarment_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtGarment.GotFocus
        TxtGarment.BackColor = intHlpColor
    End Sub

    Private Sub TxtGarment_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtGarment.LostFocus
        TxtGarment.BackColor = Color.White
    End Sub
    Private Sub txtseason_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        txtseason.BackColor = intHlpColor
    End Sub

    Private Sub txtseason_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        txtseason.BackColor = Color.White
    End Sub
    Private Sub txtUserCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserCode.GotFocus
        txtUserCode.BackColor = intHlpColor
    End Sub

    Private Sub txtUserCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserCode.LostFocus
        txtUserCode.BackColor = Color.White
    End Sub


    ''' <summary>
    ''' Builds the filter from the current boxes and fills GrdDetails through CostStatus,
    ''' RetCostingApproval and CostingApprovalGridLoad.
    ''' </summary>
    Private Sub cmdWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWindows.Click
        CostStatus()
    End Sub


    ''' <summary>
    ''' Assembles a WHERE fragment for a style-wise cost query. It starts from " 1=1" so each
    ''' optional clause can begin with " and". For example, season Tag 4 and style Tag "'A','B'"
    ''' give " 1=1 and H.SeasonID=4 and H.Style in('A','B')". A From date later than the To date
    ''' shows a message and leaves before the date clause is added.
    ''' </summary>
    Public Function CostStatusStyleWise()
        Dim StrFilter As String

        Try
            StrFilter = " 1=1"
            If Val(txtseason.Tag) > 0 Then
                StrFilter = StrFilter & " and H.SeasonID=" & Val(txtseason.Tag).ToString()
            End If
            If Not Trim(txtstyle.Text) = "" Then
                ' The style clause takes the Tag, which stylehelp fills with a quoted,
                ' comma-separated list ready for in(...). A style typed by hand without a lookup
                ' leaves the Tag empty.
                StrFilter = StrFilter & " and H.Style in(" & Trim(txtstyle.Tag) & ")"
            End If
            If ChkWithDate.Checked Then
                If DtpFrom.Value > DtpTo.Value Then
                    MsgBox("From Date Should be Less than To Date")
                    Exit Function
                Else
                    ' DtToYMD turns each picker value into the text placed between the quotes.
                    ' Both ends are inclusive because the clause uses between.
                    StrFilter = StrFilter & " and H.CostDt between '" & DtToYMD(DtpFrom.Value) & "' and  '" & DtToYMD(DtpTo.Value) & "' "
                End If
            End If
            If Val(txtcostno.Text) > 0 Then
                StrFilter = StrFilter & " and H.CostNo=" & Val(txtcostno.Tag).ToString()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Function

    ''' <summary>
    ''' Turns a three-table DataSet into an HTML report and returns it as a string, or "" after
    ''' showing the error. Table 0 has one row per style and costing, with the fabric and trim
    ''' figures. Table 1 lists the process names that become the extra columns. Table 2 holds one
    ''' Amount per Style, ProcessName and CostNo. The filter summary at the top repeats only the
    ''' boxes that hold a value.
    ''' </summary>
    Public Function CostStatusStyleWiseDS(ByVal ds As DataSet) As String
        Dim StrHTML As String
        Dim intRowCnt As Integer
        Dim Rowds0 As DataRow
        Dim dblTotAmount As Double
        Dim strvalue As String
        Dim IntSNo As Integer
        Dim RowFrom As DataRow
        Dim Rowds1 As DataRow
        Dim Rowds2() As DataRow

        Try
            StrHTML = ""
            StrHTML = "<HTML><BODY>"
            ' gblCompDet.Company is upper-cased as the report heading, so the heading does not
            ' depend on the company box.
            StrHTML = StrHTML & "<h4 align = center>" & gblCompDet.Company.ToUpper & "</h4>"
            StrHTML = StrHTML & "<h5 align = center>STYLE WISE COST REPORT</h5>"
            StrHTML = StrHTML & "<table border=0>"
            ' Each caption row appears only when its filter is set, tested the same way the query
            ' builders test it: Val(Tag) > 0, or non-blank text for style and cost number.
            If Val(TxtCompany.Tag) > 0 Then
                StrHTML = StrHTML & "<TR>"
                StrHTML = StrHTML & "<TD align = Left><font face=verdana size=2><B>Company</B></Font></TD>" & "<TD align=left>" & "<font face=verdana size=2>" & ": " & Trim(TxtCompany.Text) & "</Font></TD>"
                StrHTML = StrHTML & "<TR>"
            End If
            If Val(TxtBuyer.Tag) > 0 Then
                StrHTML = StrHTML & "<TR>"
                StrHTML = StrHTML & "<TD align = Left><font face=verdana size=2><B>Buyer</B></Font></TD>" & "<TD align=left>" & "<font face=verdana size=2>" & ": " & Trim(TxtBuyer.Text) & "</Font></TD>"
                StrHTML = StrHTML & "<TR>"
            End If
            If Val(txtseason.Tag) > 0 Then
                StrHTML = StrHTML & "<TR>"
                StrHTML = StrHTML & "<TD align = Left><font face=verdana size=2><B>Season</B></Font></TD>" & "<TD align=left>" & "<font face=verdana size=2>" & ": " & Trim(txtseason.Text) & "</Font></TD>"
                StrHTML = StrHTML & "<TR>"
            End If
            If Not Trim(txtstyle.Text) = "" Then
                StrHTML = StrHTML & "<TR>"
                StrHTML = StrHTML & "<TD align = Left><font face=verdana size=2><B>Style</B></Font></TD>" & "<TD align=left>" & "<font face=verdana size=2>" & ": " & Trim(txtstyle.Text) & "</Font></TD>"
                StrHTML = StrHTML & "<TR>"
            End If
            If Val(TxtGarment.Tag) > 0 Then
                StrHTML = StrHTML & "<TR>"
                StrHTML = StrHTML & "<TD align = Left><font face=verdana size=2><B>Garment</B></Font></TD>" & "<TD align=left>" & "<font face=verdana size=2>" & ": " & Trim(TxtGarment.Text) & "</Font></TD>"
                StrHTML = StrHTML & "<TR>"
            End If
            If Val(txtUserCode.Tag) > 0 Then
                StrHTML = StrHTML & "<TR>"
                StrHTML = StrHTML & "<TD align = Left><font face=verdana size=2><B>User Code</B></Font></TD>" & "<TD align=left>" & "<font face=verdana size=2>" & ": " & Trim(txtUserCode.Text) & "</Font></TD>"
                StrHTML = StrHTML & "<TR>"
            End If
            If Val(txtcostno.Text) > 0 Then
                StrHTML = StrHTML & "<TR>"
                StrHTML = StrHTML & "<TD align = Left><font face=verdana size=2><B>Cost No</B></Font></TD>" & "<TD align=left>" & "<font face=verdana size=2>" & ": " & Trim(txtcostno.Text) & "</Font></TD>"
                StrHTML = StrHTML & "<TR>"
            End If
            StrHTML = StrHTML & "</Table>"
            ' intRowCnt is the number of processes, which is also the number of dynamic columns to
            ' the right of the fixed ten.
            intRowCnt = ds.Tables(1).Rows.Count
            StrHTML = StrHTML & "<Table  border = 1 bordercolorlight = gray bordercolordark = white cellspacing = 0>"
            StrHTML = StrHTML & "<TR>"
            StrHTML = StrHTML & "<TD align=center><font face=verdana size=2><B>Slno</B></font></TD>"
            StrHTML = StrHTML & "<TD align=center><font face=verdana size=2><B>Total Cost</B></font></TD>"
            StrHTML = StrHTML & "<TD align=center><font face=verdana size=2><B>Style #</B></font></TD>"
            StrHTML = StrHTML & "<TD align=center><font face=verdana size=2><B>Cost #</B></font></TD>"
            StrHTML = StrHTML & "<TD align=center colspan=3><font face=verdana size=2><B>Fabric</B></font></TD>"

            StrHTML = StrHTML & "<TD align=center colspan=3><font face=verdana size=2><B>Trims</B></font></TD>"

            ' The last header cell spans one column per process row in table 1, so the second
            ' header row and every body row must emit exactly that many cells.
            StrHTML = StrHTML & "<TD align=center colspan=" & ds.Tables(1).Rows.Count & "><font face=verdana size=2><B>Fabric</B></font></TD>"
            StrHTML = StrHTML & "</TR>"
            StrHTML = StrHTML & "<TR>"
            ' The second header row starts with four blank cells under Slno, Total Cost, Style #
            ' and Cost #. The sub-headings that follow sit under the two three-column groups.
            StrHTML = StrHTML & "<TD align=center><font face=verdana size=2><B>&nbsp;</B></font></TD>"
            StrHTML = StrHTML & "<TD align=center><font face=verdana size=2><B>&nbsp;</B></font></TD>"
            StrHTML = StrHTML & "<TD align=center><font face=verdana size=2><B>&nbsp;</B></font></TD>"
            StrHTML = StrHTML & "<TD align=center><font face=verdana size=2><B>&nbsp;</B></font></TD>"
            StrHTML = StrHTML & "<TD align=center><font face=verdana size=2><B>Buyer Source</B></font></TD>"
            StrHTML = StrHTML & "<TD align=center><font face=verdana size=2><B>India Fab</B></font></TD>"
            StrHTML = StrHTML & "<TD align=center><font face=verdana size=2><B>Imported Fab</B></font></TD>"
            StrHTML = StrHTML & "<TD align=center><font face=verdana size=2><B>Buyer Source</B></font></TD>"
            StrHTML = StrHTML & "<TD align=center><font face=verdana size=2><B>India Trim</B></font></TD>"
            StrHTML = StrHTML & "<TD align=center><font face=verdana size=2><B>Imported Trim</B></font></TD>"


            ' Process headings are written in table 1's row order. The body loop at Rowds1 walks
            ' the same order, so each amount lands under its own heading.
            For Each RowFrom In ds.Tables(1).Rows
                StrHTML = StrHTML & "<TD align=center><font face=verdana size=2><B>" & Trim(RowFrom("ProcessName")) & "&nbsp;</B></font></TD>"
            Next
            StrHTML = StrHTML & "</TR>"
            IntSNo = 1
            For Each Rowds0 In ds.Tables(0).Rows
                ' dblTotAmount and strvalue are reset for each costing row. Otherwise the totals
                ' and cells of the previous row would carry over.
                dblTotAmount = 0
                strvalue = ""
                For Each Rowds1 In ds.Tables(1).Rows
                    ' Finds the amount for this style, process and costing. Only the first match
                    ' is used. When nothing matches, a "0" cell keeps the column count intact and
                    ' the total is unchanged. For example, with processes Cutting and Washing, an
                    ' amount of 12.5 for Cutting and none for Washing, the cells are "12.50" and
                    ' "0", and Total Cost is 12.50.
                    Rowds2 = ds.Tables(2).Select("Style='" & Trim(Rowds0("Style")) & "' and ProcessName='" & Trim(Rowds1("ProcessName")) & "' and CostNo=" & Val(Rowds0("CostNo")).ToString)
                    If Rowds2.Length > 0 Then
                        strvalue = strvalue & "<TD align=right><font face=verdana size=2>" & Format(Val(Rowds2(0)("Amount")), "#0.00") & "&nbsp;</font></TD>"
                        dblTotAmount = dblTotAmount + Val(Rowds2(0)("Amount"))
                    Else
                        strvalue = strvalue & "<TD align=right><font face=verdana size=2>" & "0" & "&nbsp;</font></TD>"
                    End If
                Next
                StrHTML = StrHTML & "<TR>"
                StrHTML = StrHTML & "<TD align=Left><font face=verdana size=2>" & IntSNo.ToString & "&nbsp;</font></TD>"
                ' Total Cost is the sum of the per-process amounts only. The fabric and trim
                ' columns written after it are not added in.
                StrHTML = StrHTML & "<TD align=center><font face=verdana size=2>" & Format(dblTotAmount, "#0.00") & "</font></TD>"
                StrHTML = StrHTML & "<TD align=center><font face=verdana size=2>" & Trim(Rowds0("Style")) & "&nbsp;</font></TD>"
                ' The Cost # column shows CostSNo, the serial number the user sees, not the CostNo
                ' used in the table-2 match above.
                StrHTML = StrHTML & "<TD align=center><font face=verdana size=2>" & Trim(Rowds0("CostSNo")) & "&nbsp;</font></TD>"
                ' Format with "#0.00" always prints two decimals and at least one whole digit. For
                ' example, 5 becomes "5.00" and 0.456 becomes "0.46".
                StrHTML = StrHTML & "<TD align=right><font face=verdana size=2>" & Format(Val(Rowds0("FOutSource")), "#0.00") & "</font></TD>"
                StrHTML = StrHTML & "<TD align=right><font face=verdana size=2>" & Format(Val(Rowds0("IndiaFabric")), "#0.00") & "</TD>"
                StrHTML = StrHTML & "<TD align=right><font face=verdana size=2>" & Format(Val(Rowds0("ImportedFabric")), "#0.00") & "</font></TD>"
                StrHTML = StrHTML & "<TD align=right><font face=verdana size=2>" & Format(Val(Rowds0("TOutSource")), "#0.00") & "</font></TD>"
                StrHTML = StrHTML & "<TD align=right><font face=verdana size=2>" & Format(Val(Rowds0("IndiaTrim")), "#0.00") & "</font></TD>"
                StrHTML = StrHTML & "<TD align=right><font face=verdana size=2>" & Format(Val(Rowds0("ImportedTrim")), "#0.00") & "</font></TD>"
                StrHTML = StrHTML & strvalue
                StrHTML = StrHTML & "</TR>"
                IntSNo = IntSNo + 1
            Next
            StrHTML = StrHTML & "</Table>"
            ' The footer names gblUserName as the preparer.
            StrHTML = StrHTML & "<p align = Left><font face=verdana size=2><b>Prepared by:</b>" & gblUserName & "</font></h4></p>"
            StrHTML = StrHTML & "</BODY></HTML>"
            CostStatusStyleWiseDS = StrHTML
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            CostStatusStyleWiseDS = ""
        End Try

    End Function

    'Fuction For HTML Page Generator
    Private Sub HTMLEnquirySummary(ByVal Cond As String)
        ' Writes an enquiry summary as Report.html under Application.CommonAppDataPath and opens
        ' it in frmReports. Columns are agent short codes from tblgenmst, followed, when any
        ' exist, by short codes of buyers with AgentId = 0. Rows are Received, Confirmed (Status
        ' 'Y'), Dropped ('N') and Balance Active ('P'). Each row ends with its own total. Cond is
        ' SQL text appended after the join conditions of the agent queries, so it must start with
        ' " and".
        Dim Fsm As System.IO.FileStream
        Dim Fw As System.IO.StreamWriter
        Dim tds As DataSet
        Dim dsBuyer As DataSet
        Dim blnMultiCompany As Boolean
        Dim TotalValue() As Integer
        Dim TotalPcs() As Integer
        Dim ColWidth As String
        Dim RowsHelp() As DataRow
        Dim TotalOrd() As Integer
        Dim I As Integer
        Dim RowCount As Integer
        Dim ds As DataSet
        Dim dsnew As DataSet
        Dim StrHTML As String
        Dim StrTitle As String
        Dim dsHeader As DataSet
        Dim StrQuery As String
        Dim ObjReport As frmReports
        Dim ws As Target.WovenServ.WovenService
        Try
            tds = New DataSet
            ds = New DataSet
            dsBuyer = New DataSet
            dsnew = New DataSet
            dsHeader = New DataSet

            ' A single WovenService instance runs all queries here. GetDataSet rebuilds a DataSet
            ' from the XML that ExecuteQuery returns.
            ws = New Target.WovenServ.WovenService
            StrTitle = "<font face = verdana size =2>"

            ' Counts enquiries per agent short code. Its row order fixes the order of the agent
            ' columns used by every later row.
            StrQuery = " select  G.ShCode,count(G.ShCode) as Total " & " from tblgenmst as G ,tblenqhdr as H ,tblBuyermst as B " &
                        "  where G.AccId = B.AgentId and B.BuyerId = H.BuyerId " & Cond & " group by G.ShCode"

            tds = GetDataSet(ws.ExecuteQuery(Trim(StrQuery)).OuterXml, "")
            ' An empty result stops the report before any file is created, so no stale Report.html
            ' is produced for an empty filter.
            If tds.Tables.Count = 0 Then
                MsgBox("Records not Found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            ' Counts enquiries per short code for buyers that have no agent (AgentId = 0). These
            ' become the extra columns after the agent columns.
            StrQuery = " select  B.ShCode,count(buyer) as Total from tblenqhdr as H ,tblBuyermst as B " & _
                    "            where(B.BuyerId = H.BuyerId And B.AgentId = 0)group by B.ShCode"
            dsBuyer = GetDataSet(ws.ExecuteQuery(Trim(StrQuery)).OuterXml, "")
            ' Any table returned, even one with no rows, turns on the extra buyer columns for the
            ' whole report.
            If dsBuyer.Tables.Count > 0 Then
                blnMultiCompany = True
            End If
            ' Per agent code and status. The Confirmed, Dropped and Balance Active rows look up
            ' the count for each column here by ShCode and Status.
            StrQuery = " select G.ShCode,count(G.Shcode) as Cnt,Status " & " from tblgenmst as G ,tblenqhdr as H ,tblBuyermst as B " & _
                        " where G.AccId = B.AgentId and B.BuyerId = H.BuyerId  " & Cond & " group by G.ShCode,Status order by Status"
            ds = GetDataSet(ws.ExecuteQuery(Trim(StrQuery)).OuterXml, "")
            If ds.Tables.Count = 0 Then
                MsgBox("Records not Found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            ' The same per-status count for agentless buyers, used only when blnMultiCompany is
            ' set.
            StrQuery = "select  B.ShCode,count(buyer) as Cnt,status from tblenqhdr as H ,tblBuyermst as B " & _
                        "          where(B.BuyerId = H.BuyerId And B.AgentId = 0)group by B.ShCode,status"
            dsnew = GetDataSet(ws.ExecuteQuery(Trim(StrQuery)).OuterXml, "")
            If blnMultiCompany Then
                ' One slot per column. Agent i is stored at index i, and agentless buyer i at
                ' index agentCount + i. For example, 3 agents and 2 buyers give an upper bound of
                ' 3-1+2 = 4, so slots 0 to 4, and the buyers go to 3 and 4.
                ReDim TotalValue(tds.Tables(0).Rows.Count - 1 + dsBuyer.Tables(0).Rows.Count)
                ReDim TotalPcs(tds.Tables(0).Rows.Count - 1 + dsBuyer.Tables(0).Rows.Count)
                ReDim TotalOrd(tds.Tables(0).Rows.Count - 1 + dsBuyer.Tables(0).Rows.Count)
            Else
                ReDim TotalValue(tds.Tables(0).Rows.Count - 1)
                ReDim TotalPcs(tds.Tables(0).Rows.Count - 1)
                ReDim TotalOrd(tds.Tables(0).Rows.Count - 1)
            End If
            ' Deletes any earlier report first. The catch block deletes a partly written file the
            ' same way.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then Kill(Application.CommonAppDataPath & "\Report.html")
            Fsm = New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)
            Fw = New IO.StreamWriter(Fsm)
            StrHTML = "<html><body>"
            StrHTML = StrHTML & "<table width = 1000>"
            ' With a company chosen, the heading comes from tblcompanymst. Otherwise it comes from
            ' gblCompanyDS for the logged-in company. If neither can be found, the GoTo skips the
            ' heading, including the closing tags of its table.
            If Val(TxtCompany.Tag) > 0 Then
                StrQuery = "select Company,Addr1,Addr2,Addr3,Area,City,Pincode from tblcompanymst where companyid = " & TxtCompany.Tag
                dsHeader = GetDataSet(ws.ExecuteQuery(Trim(StrQuery)).OuterXml, "")
                StrHTML = StrHTML & "<tr>"
                ' The right-hand cell shows today's month name, day and year, built from Now.
                StrHTML = StrHTML & "<td align = left >" & StrTitle & dsHeader.Tables(0).Rows(0)("Company") & "</td><td align = right>" & StrTitle & MonthName(Month(Now)) & Now.Day.ToString & "," & Now.Year.ToString & "</td>"
                StrHTML = StrHTML & "</tr>"
                StrHTML = StrHTML & "<tr>"
                With dsHeader.Tables(0).Rows(0)
                    ' Address parts are joined with commas, with " - " before the pincode, and
                    ' empty parts are left out. For example, Addr1 "A", Addr2 "", City "C" and
                    ' Pincode "P" give "A,C - P". IIf evaluates both branches before choosing, so
                    ' every part is read whether or not it is used.
                    StrHTML = StrHTML & "<td align = left >" & StrTitle & IIf(.Item("Addr1").Length > 0, .Item("Addr1"), "") & IIf(.Item("Addr2").Length > 0, "," & .Item("Addr2"), "") & IIf(.Item("Addr3").Length > 0, "," & .Item("Addr3"), "") & IIf(.Item("Area").Length > 0, "," & .Item("Area"), "") & IIf(.Item("City").Length > 0, "," & .Item("City"), "") & IIf(.Item("Pincode").Length > 0, " - " & .Item("Pincode"), "")
                End With
                StrHTML = StrHTML & "</td><td>&nbsp;</td>"
                StrHTML = StrHTML & "</td><td>&nbsp;</td>"
            Else
                'Capturing the datatable from the global dataset created for the main form company dataset.
                If gblCompanyDS.Tables.Count = 0 Then
                    GoTo L1
                End If
                ' gblCompanyDS holds a marker table whose first cell reads "Company", directly
                ' followed by the company data table. The loop names the table after the marker
                ' "Company" so the Contains and Select below can find it by name.
                For I = 0 To gblCompanyDS.Tables.Count - 1
                    If gblCompanyDS.Tables(I).Rows(0).Item(0) = "Company" Then
                        gblCompanyDS.Tables(I + 1).TableName = "Company"
                        Exit For
                    End If
                Next
                If gblCompanyDS.Tables.Contains("Company") Then
                    ' Only the first row matching gblCompDet.CompanyId is used for the heading.
                    RowsHelp = gblCompanyDS.Tables("Company").Select(" CompanyId = '" & gblCompDet.CompanyId.ToString & "'")
                    StrHTML = StrHTML & "<tr>"
                    StrHTML = StrHTML & "<td align = left >" & StrTitle & RowsHelp(0).Item("Company") & "</td><td align = right>" & StrTitle & MonthName(Month(Now)) & Now.Day.ToString & "," & Now.Year.ToString & "</td>"
                    StrHTML = StrHTML & "</tr>"
                    StrHTML = StrHTML & "<tr>"
                    StrHTML = StrHTML & "<td align = left >" & StrTitle & IIf(RowsHelp(0).Item("Addr1").Length > 0, RowsHelp(0).Item("Addr1"), "") & IIf(RowsHelp(0).Item("Addr2").Length > 0, "," & RowsHelp(0).Item("Addr2"), "") & IIf(RowsHelp(0).Item("Addr3").Length > 0, "," & RowsHelp(0).Item("Addr3"), "") & IIf(RowsHelp(0).Item("Area").Length > 0, "," & RowsHelp(0).Item("Area"), "") & IIf(RowsHelp(0).Item("City").Length > 0, "," & RowsHelp(0).Item("City"), "") & IIf(RowsHelp(0).Item("Pincode").Length > 0, " - " & RowsHelp(0).Item("Pincode"), "")
                    StrHTML = StrHTML & "</td><td>&nbsp;</td>"
                Else
                    GoTo L1
                End If
            End If
            StrHTML = StrHTML & "</tr></table>"
L1:
            ' L1 is reached both after a normal heading and from the GoTo jumps, so the title and
            ' the figures appear even when no company heading was found.
            StrHTML = StrHTML & "<H4 Align=Center > <Font Face=Verdana>ENQUIRIES SUMMARY</Font></H4>"
            If ChkWithDate.Checked Then
                StrHTML = StrHTML & "<h6 align = center> <Font Face=Verdana> For the period : " & DtpFrom.Value.ToShortDateString & " - " & DtpTo.Value.ToShortDateString & "</h6>"
            End If
            If Val(txtseason.Tag) <> 0 Then
                StrHTML = StrHTML & "<h6 align = left> <Font Face=Verdana> Season : " & txtseason.Text & "</h6>"
            End If

            ' Shares 800 units of width across the code columns. With 5 agent rows and 2 buyer
            ' rows this gives 800/(5-1+2), about 133.33, per cell. With a single agent row
            ' ColWidth is a space and the cells get no width attribute.
            If tds.Tables(0).Rows.Count > 1 Then
                If blnMultiCompany = True Then
                    ColWidth = " width = " & (800 / (tds.Tables(0).Rows.Count - 1 + dsBuyer.Tables(0).Rows.Count)).ToString
                Else
                    ColWidth = " width = " & (800 / (tds.Tables(0).Rows.Count - 1)).ToString
                End If
            Else
                ColWidth = " "
            End If
            StrHTML = StrHTML & "<TABLE border=1 cellspacing=0 width=1000 bordercolordark=white bordercolorlight=gray>"
            ' Header row: a label cell, one cell per agent code, then one per agentless buyer
            ' code, then the total column. The later rows fill cells in the same order.
            StrHTML = StrHTML & "<tr><TD>Tot Pcs</TD>"
            For I = 0 To tds.Tables(0).Rows.Count - 1
                StrHTML = StrHTML & "<TD align = center " & ColWidth & "><b>" & StrTitle & tds.Tables(0).Rows(I).Item(0) & "</TD>"
            Next
            If blnMultiCompany = True Then
                For I = 0 To dsBuyer.Tables(0).Rows.Count - 1
                    StrHTML = StrHTML & "<TD align = center " & ColWidth & "><b>" & StrTitle & dsBuyer.Tables(0).Rows(I).Item(0) & "</TD>"
                Next
            End If
            StrHTML = StrHTML & "<td align = center ><b>" & StrTitle & "Total Packages</td></tr>"

            ' Received uses the counts already in tds and dsBuyer. RowCount sums them for the last
            ' cell and is reset to 0 before the next row.
            StrHTML = StrHTML & "<tr><TD>" & StrTitle & "Recieved</TD>"
            For I = 0 To tds.Tables(0).Rows.Count - 1
                StrHTML = StrHTML & "<TD align = center>" & StrTitle & tds.Tables(0).Rows(I).Item(1) & "</TD>"
                RowCount = RowCount + Val(tds.Tables(0).Rows(I).Item(1))
            Next
            If blnMultiCompany = True Then
                For I = 0 To dsBuyer.Tables(0).Rows.Count - 1
                    StrHTML = StrHTML & "<TD align = center>" & StrTitle & dsBuyer.Tables(0).Rows(I).Item(1) & "</TD>"
                    RowCount = RowCount + Val(dsBuyer.Tables(0).Rows(I).Item(1))
                Next
            End If
            StrHTML = StrHTML & "<td align = center>" & StrTitle & RowCount.ToString & "&nbsp;</td></tr>"
            RowCount = 0
            If blnMultiCompany = True Then
                ' The spacer cell spans every column: codes plus the label and total cells. For
                ' example, 3 agents and 2 buyers give colspan 7.
                StrHTML = StrHTML & "<tr><td colspan = " & tds.Tables(0).Rows.Count + 2 + dsBuyer.Tables(0).Rows.Count & "> &nbsp;</td></tr>"
            Else
                StrHTML = StrHTML & "<tr><td colspan = " & tds.Tables(0).Rows.Count + 2 & "> &nbsp;</td></tr>"
            End If

            StrHTML = StrHTML & "<tr><TD>" & StrTitle & "Confirmed</TD>"

            For I = 0 To tds.Tables(0).Rows.Count - 1
                ' Looks up this agent's count for Status 'Y'. The grouping gives at most one row
                ' per code and status, and a missing row shows "0".
                RowsHelp = ds.Tables(0).Select(" ShCode = '" & tds.Tables(0).Rows(I).Item(0) & "' and Status = 'Y'")
                StrHTML = StrHTML & "<TD align = center>" & StrTitle & "&nbsp;"
                If RowsHelp.Length > 0 Then
                    StrHTML = StrHTML & RowsHelp(0).Item(1)
                    TotalValue(I) = Val(RowsHelp(0).Item(1))
                    RowCount = RowCount + TotalValue(I)
                Else
                    StrHTML = StrHTML & "0"
                End If
                StrHTML = StrHTML & "</td>"
            Next
            If blnMultiCompany = True Then
                For I = 0 To dsBuyer.Tables(0).Rows.Count - 1
                    StrHTML = StrHTML & "<TD align = center>" & StrTitle & "&nbsp;"
                    ' The agentless per-status query can return no table, so its cells fall back
                    ' to "0" instead of reading dsnew.Tables(0).
                    If dsnew.Tables.Count > 0 Then
                        RowsHelp = dsnew.Tables(0).Select(" ShCode = '" & dsBuyer.Tables(0).Rows(I).Item(0) & "' and Status = 'Y'")
                        If RowsHelp.Length > 0 Then
                            StrHTML = StrHTML & RowsHelp(0).Item(1)
                            TotalValue(tds.Tables(0).Rows.Count + I) = Val(RowsHelp(0).Item(1))
                            RowCount = RowCount + TotalValue(tds.Tables(0).Rows.Count + I)
                        Else
                            StrHTML = StrHTML & "0"
                        End If
                    Else
                        StrHTML = StrHTML & "0"
                    End If
                    StrHTML = StrHTML & "</td>"
                Next
            End If

            StrHTML = StrHTML & "<td align = center>" & StrTitle & RowCount.ToString & "</td>"
            RowCount = 0
            StrHTML = StrHTML & "</tr>"
            If blnMultiCompany = True Then
                StrHTML = StrHTML & "<tr><td colspan = " & tds.Tables(0).Rows.Count + 2 + dsBuyer.Tables(0).Rows.Count & "> &nbsp;</td></tr>"
            Else
                StrHTML = StrHTML & "<tr><td colspan = " & tds.Tables(0).Rows.Count + 2 & "> &nbsp;</td></tr>"
            End If

            StrHTML = StrHTML & "<tr><TD>" & StrTitle & "Dropped</TD>"
            For I = 0 To tds.Tables(0).Rows.Count - 1
                ' Dropped follows the same pattern as Confirmed with Status 'N', storing into
                ' TotalOrd with the same index layout.
                RowsHelp = ds.Tables(0).Select(" ShCode = '" & tds.Tables(0).Rows(I).Item(0) & "' and Status = 'N'")
                StrHTML = StrHTML & "<TD align = center>" & StrTitle & "&nbsp;"
                If RowsHelp.Length > 0 Then
                    StrHTML = StrHTML & RowsHelp(0).Item(1)
                    TotalOrd(I) = Val(RowsHelp(0).Item(1))
                    RowCount = RowCount + TotalOrd(I)
                Else
                    StrHTML = StrHTML & "0"
                End If
                StrHTML = StrHTML & "</td>"
            Next
            If blnMultiCompany = True Then
                For I = 0 To dsBuyer.Tables(0).Rows.Count - 1
                    StrHTML = StrHTML & "<TD align = center>" & StrTitle & "&nbsp;"
                    If dsnew.Tables.Count > 0 Then
                        RowsHelp = dsnew.Tables(0).Select(" ShCode = '" & dsBuyer.Tables(0).Rows(I).Item(0) & "' and Status = 'N'")
                        If RowsHelp.Length > 0 Then
                            StrHTML = StrHTML & RowsHelp(0).Item(1)
                            TotalOrd(tds.Tables(0).Rows.Count + I) = Val(RowsHelp(0).Item(1))
                            RowCount = RowCount + TotalOrd(tds.Tables(0).Rows.Count + I)
                        Else
                            StrHTML = StrHTML & "0"
                        End If
                    Else
                        StrHTML = StrHTML & "0"
                    End If
                    StrHTML = StrHTML & "</td>"
                Next
            End If

            StrHTML = StrHTML & "<td align = center>" & StrTitle & RowCount.ToString & "</td>"
            RowCount = 0
            StrHTML = StrHTML & "</tr>"
            If blnMultiCompany = True Then
                StrHTML = StrHTML & "<tr><td colspan = " & tds.Tables(0).Rows.Count + 2 + dsBuyer.Tables(0).Rows.Count & "> &nbsp;</td></tr>"
            Else
                StrHTML = StrHTML & "<tr><td colspan = " & tds.Tables(0).Rows.Count + 2 & "> &nbsp;</td></tr>"
            End If
            StrHTML = StrHTML & "<tr><TD><b>" & StrTitle & "Balance Active</b></TD>"
            For I = 0 To tds.Tables(0).Rows.Count - 1
                ' Balance Active uses Status 'P', is drawn in bold and stores into TotalPcs.
                RowsHelp = ds.Tables(0).Select(" ShCode = '" & tds.Tables(0).Rows(I).Item(0) & "' and Status = 'P'")
                StrHTML = StrHTML & "<TD align = center><b>" & StrTitle & "&nbsp;"
                If RowsHelp.Length > 0 Then
                    StrHTML = StrHTML & RowsHelp(0).Item(1)
                    TotalPcs(I) = Val(RowsHelp(0).Item(1))
                    RowCount = RowCount + TotalPcs(I)

                Else
                    StrHTML = StrHTML & "0"
                End If
                StrHTML = StrHTML & "</b></td>"
            Next
            If blnMultiCompany = True Then
                For I = 0 To dsBuyer.Tables(0).Rows.Count - 1
                    StrHTML = StrHTML & "<TD align = center><b>" & StrTitle & "&nbsp;"
                    If dsnew.Tables.Count > 0 Then
                        RowsHelp = dsnew.Tables(0).Select(" ShCode = '" & dsBuyer.Tables(0).Rows(I).Item(0) & "' and Status = 'P'")
                        If RowsHelp.Length > 0 Then
                            StrHTML = StrHTML & RowsHelp(0).Item(1)
                            TotalPcs(tds.Tables(0).Rows.Count + I) = Val(RowsHelp(0).Item(1))
                            RowCount = RowCount + TotalPcs(tds.Tables(0).Rows.Count + I)
                        Else
                            StrHTML = StrHTML & "0"
                        End If
                    Else
                        StrHTML = StrHTML & "0"
                    End If
                    StrHTML = StrHTML & "</b></td>"
                Next
            End If

            StrHTML = StrHTML & "<td align = center><b>" & StrTitle & RowCount.ToString & "</b></td>"
            RowCount = 0
            StrHTML = StrHTML & "</tr>"
            StrHTML = StrHTML & "</table></Body></html>"
            ' The writer is closed before its stream so buffered text is flushed to disk before
            ' frmReports opens the file.
            Fw.Write(StrHTML)
            Fw.Close()
            Fsm.Close()
            ObjReport = New frmReports
            ObjReport.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            ObjReport.Show()
        Catch ex As Exception
            ' On any failure the cursor is restored, any open writer and stream are closed, and a
            ' partly written Report.html is deleted so the viewer never opens half a report.
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            If Fw IsNot Nothing Then Fw.Close()
            If Fsm IsNot Nothing Then Fsm.Close()
            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then Kill(Application.CommonAppDataPath & "\Report.html")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Cancel and Ok both just hide the GrpSampling panel.
    ''' </summary>
    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        GrpSampling.Visible = False
    End Sub

    Private Sub CmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOk.Click
        GrpSampling.Visible = False
    End Sub

    ''' <summary>
    ''' F2 or Enter opens the company lookup only while no company is chosen (Val of a blank or 0
    ''' Tag is 0). To change the company the user blanks the box, and TxtCompany_KeyUp then clears
    ''' the Tag.
    ''' </summary>
    Private Sub TxtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            If Val(TxtCompany.Tag) = 0 Then
                CompanyHelp()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies the chosen company into the box only when the lookup reports Ret. The text typed so
    ''' far is passed in as the starting search text.
    ''' </summary>
    Private Sub CompanyHelp()
        Dim ObjHelp As New clsGblSearch
        Dim Company As New clsGblSearch.CompanyType
        Company = ObjHelp.CompanyHelp(Trim(TxtCompany.Text))
        Me.Company = Company
        If Company.Ret Then
            TxtCompany.Text = Trim(Company.Company)
            TxtCompany.Tag = Val(Company.CompanyId)
        End If
    End Sub
    Private Sub TxtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            If (Val(TxtBuyer.Tag) = 0) Then
                BuyerHelp()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The buyer-group id from txtBGroup.Tag narrows the buyer lookup, so a group chosen first
    ''' restricts which buyers are offered. Nothing changes when the user leaves the lookup without
    ''' choosing.
    ''' </summary>
    Private Sub BuyerHelp()
        Dim ObjHelp As New clsGblSearch
        Dim Buyer As clsGblSearch.BuyerType
        Buyer = ObjHelp.BuyerHelp(Trim(TxtBuyer.Text), True, Val(txtBGroup.Tag))
        If Not Buyer.Ret Then Exit Sub
        TxtBuyer.Text = Buyer.Buyer
        TxtBuyer.Tag = Buyer.BuyerId
    End Sub
    Private Sub TxtGarment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtGarment.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            If (Val(TxtGarment.Tag) = 0) Then
                GarmentHelp()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Restricts garments to the chosen division when one is set. Otherwise strCond stays Nothing
    ''' and is passed on as is.
    ''' </summary>
    Private Sub GarmentHelp()
        Dim objGblSearch As New clsGblSearch
        Dim strCond As String
        Dim Garment As clsGblSearch.GarmentType
        Garment = New clsGblSearch.GarmentType
        If Val(txtDivision.Tag) > 0 Then
            strCond = " and G.DivId=" & Val(txtDivision.Tag)
        End If
        Garment = objGblSearch.GarmentMaster(Trim(TxtGarment.Text), False, "", strCond)

        If Garment.Ret Then
            TxtGarment.Text = Trim(Garment.Garment)
            TxtGarment.Tag = Val(Garment.GarmentId)

        End If

    End Sub
    ''' <summary>
    ''' Emptying the box resets its Tag, so the user filter is dropped in CostStatus and F2 offers a
    ''' fresh lookup.
    ''' </summary>
    Private Sub txtUserCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserCode.TextChanged
        If txtUserCode.Text.Length = 0 Then
            txtUserCode.Tag = 0
        End If

    End Sub
    ''' <summary>
    ''' When the form's Tag is "E" and no enquiry has been chosen, F2 opens the enquiry lookup. In
    ''' every other case F2 opens the user lookup.
    ''' </summary>
    Private Sub txtUserCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserCode.KeyDown
        If (e.KeyCode = Keys.F2 And Val(Me.txtUserCode.Tag) = 0) And Me.Tag = "E" Then
            EnqHelp()
        ElseIf e.KeyCode = Keys.F2 Then
            UsersHelp()
        End If
    End Sub
    ''' <summary>
    ''' On a choice the box shows the user name and the Tag keeps the user id that CostStatus
    ''' filters on as Merch_UserId.
    ''' </summary>
    Function UsersHelp() As Boolean
        Dim ObjGblSearch As New clsGblSearch
        Dim Users As New clsGblSearch.UsersType
        Users = ObjGblSearch.UsersHelp(Trim(Me.txtUserCode.Text), 1, "Y", "Users Help")
        If Users.Ret Then
            txtUserCode.Tag = Val(Users.userid)
            txtUserCode.Text = Trim(Users.UserName)

        End If
    End Function
    Private Sub txtseason_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If txtseason.Text.Length = 0 Then
            txtseason.Tag = 0
        End If

    End Sub
    ''' <summary>
    ''' Builds the pattern lookup filter from whichever company, buyer and garment are set. Each
    ''' clause starts with " And", and appending to a Nothing string yields just the clause. A
    ''' chosen pattern fills company, buyer and garment, and shows the pattern number in txtseason.
    ''' </summary>
    Private Sub PatHelp()
        Dim ObjGblSearch As New clsGblSearch
        Dim strCond As String
        Dim PatType As New clsGblSearch.PatType
        If (Val(TxtCompany.Tag) <> 0) Then 'comp only
            strCond = strCond & " And P.CompID = " & Val(TxtCompany.Tag)
        End If
        If (Val(TxtBuyer.Tag) <> 0) Then 'buyer also
            strCond = strCond & " And P.BuyerID=" & Val(TxtBuyer.Tag)
        End If
        If (Val(TxtGarment.Tag) <> 0) Then
            strCond = strCond & " And P.GarmentId=" & Val(TxtGarment.Tag)
        End If
        If (Val(txtseason.Text) <> 0) Then
            strCond = strCond & " And P.PatternNo=" & Val(txtseason.Text)
        End If

        PatType = ObjGblSearch.PatHelp(Trim(txtseason.Text), strCond)
        If PatType.Ret Then
            txtseason.Text = PatType.PatNo
            TxtCompany.Text = Trim(PatType.Company)
            TxtCompany.Tag = Val(PatType.CompanyID)
            TxtBuyer.Text = Trim(PatType.Buyer)
            TxtBuyer.Tag = Val(PatType.BuyerID)
            TxtGarment.Text = Trim(PatType.Garment)
            TxtGarment.Tag = Val(PatType.GarmentId)
        End If
        ObjGblSearch = Nothing
        PatType = New clsGblSearch.PatType
    End Sub
    ''' <summary>
    ''' Keeps the pickers' enabled state matched to the check box. CostStatus reads the pickers only
    ''' while it is ticked.
    ''' </summary>
    Private Sub ChkWithDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkWithDate.Click
        If ChkWithDate.Checked = True Then
            Me.DtpFrom.Enabled = True
            Me.DtpTo.Enabled = True
        ElseIf ChkWithDate.Checked = False Then
            Me.DtpFrom.Enabled = False
            Me.DtpTo.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Blanking a lookup box clears its Tag. Without this the hidden id would keep filtering, and
    ''' the KeyDown guards would refuse to reopen the lookup.
    ''' </summary>
    Private Sub TxtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyUp
        If Trim(TxtBuyer.Text) = "" Then
            TxtBuyer.Tag = ""
        End If
    End Sub
    Private Sub TxtCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCompany.KeyUp
        If Trim(TxtCompany.Text) = "" Then
            TxtCompany.Tag = ""
        End If
    End Sub
    Private Sub TxtGarment_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtGarment.KeyUp
        If Trim(TxtGarment.Text) = "" Then
            TxtGarment.Tag = ""
        End If
    End Sub

    Private Sub txtUserCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserCode.KeyUp
        If Trim(txtUserCode.Text) = "" Then
            txtUserCode.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Builds the condition passed to USP_GridLoadFactoryCostingApproval. It starts with a space,
    ''' and every clause begins with "and", so it can follow an existing WHERE. For example, buyer 7
    ''' with status index 2 gives " And CompanyId =&lt;company&gt; and  BuyerId = 7 and BuyerId in
    ''' &lt;list&gt; ... And Approved = 'N' ".
    ''' </summary>
    Private Sub CostStatus()
        Dim StrFilter As String

        StrFilter = " "
        StrFilter = StrFilter & " And CompanyId =" & Val(gblCompDet.CompanyId)

        If Val(TxtBuyer.Tag) > 0 Then
            StrFilter = StrFilter & " and  BuyerId = " & Val(TxtBuyer.Tag)
        End If
        If Val(txtBGroup.Tag) > 0 Then
            StrFilter = StrFilter & " and  GbuyerId = " & Val(txtBGroup.Tag)
        End If
        ' gblUserDet.strBuyerIds is appended right after "in", so it must already be a
        ' parenthesised list. This limits results to buyers the logged-in user may see, even when
        ' no buyer is chosen.
        StrFilter = StrFilter & " and BuyerId in " & gblUserDet.strBuyerIds
        If Val(txtDivision.Tag) > 0 Then
            StrFilter = StrFilter & " and DivId=" & Val(txtDivision.Tag)
        End If
        If Val(TxtGarment.Tag) > 0 Then
            StrFilter = StrFilter & " and  GarmentId = " & Val(TxtGarment.Tag)
        End If
        If Val(txtUserCode.Tag) > 0 Then
            StrFilter = StrFilter & " and  Merch_UserId = " & Val(txtUserCode.Tag)
        End If
        ' A Tag from stylehelp is already a quoted list, used as is. Text typed without a lookup
        ' is matched exactly, with quotes doubled. For example, O'Neil becomes Style='O''Neil'.
        If Len(txtstyle.Text) > 0 Then
            If Len(Trim(txtstyle.Tag)) > 0 Then
                StrFilter = StrFilter & " and  Style in(" & Trim(txtstyle.Tag) & ")"
            Else
                StrFilter = StrFilter & " and  Style='" & Replace(Trim(txtstyle.Text), "'", "''") & "'"
            End If
        End If
        StrFilter = StrFilter & " and BuyerId in " & gblUserDet.strBuyerIds
        If Val(txtseason.Tag) > 0 Then
            StrFilter = StrFilter & " and  SeasonId = " & Val(txtseason.Tag)
        End If
        If Val(txtcostno.Text) > 0 Then
            ' The Tag holds the CostNo of a costing picked through CostingHelp; a number typed in
            ' without it is the CostSno that the box shows.
            StrFilter = StrFilter & " and  " & IIf(Val(txtcostno.Tag) > 0, "CostNo = " & Val(txtcostno.Tag), "CostSno = " & Val(txtcostno.Text))
        End If

        If ChkWithDate.Checked Then
            StrFilter = StrFilter & " and CostDt Between '" & DtToYMD(DtpFrom.Value) & "' and '" & DtToYMD(DtpTo.Value) & "'"

        End If
        ' Index 1 keeps approved costings and index 2 unapproved ones. Any other index adds no
        ' approval clause, so both kinds are listed.
        If ComboBoxStatus.SelectedIndex = 1 Then
            StrFilter = StrFilter & " And Approved = 'Y' "
        ElseIf ComboBoxStatus.SelectedIndex = 2 Then
            StrFilter = StrFilter & " And Approved = 'N' "
        End If

        RetCostingApproval(StrFilter)

    End Sub

    Private Sub RetCostingApproval(ByVal StrCond As String)
        'Function for retrieve Costing for Approval
        Dim Ds As New DataSet
        Dim ws As New Target.WovenServ.WovenService
        Dim Sqlparam As New WovenServ.SqlParameter
        Dim Sqlparam1 As New WovenServ.SqlParameter
        Dim Sqlparam2 As WovenServ.SqlParameter()
        Dim xmldoc As New Xml.XmlDataDocument

        Sqlparam.ParameterName = "@StrCond"
        Sqlparam.DbType = WovenServ.DbType.String
        If (StrCond Is Nothing) = True Then
            Sqlparam.Value = ""
        Else
            Sqlparam.Value = StrCond
        End If
        ReDim Sqlparam2(0)
        Sqlparam2(0) = Sqlparam

        Ds = ws.ReturnDatasetFromProcedure("USP_GridLoadFactoryCostingApproval", Sqlparam2)
        ' With no table returned, the message shows and the grid keeps whatever it showed before.
        If Ds.Tables.Count = 0 Then
            System.Windows.Forms.MessageBox.Show("Records Not Found", "Factory Costing Approval", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else
            ' The grid is filled before the row check, so an empty table first clears the grid
            ' (MaxRows 0) and then shows the message.
            CostingApprovalGridLoad(Ds)
        End If
        If Ds.Tables(0).Rows.Count = 0 Then
            System.Windows.Forms.MessageBox.Show("Records Not Found", "Factory Costing Approval", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Sizes the grid to the row count, then writes each data row into grid row n+1, because the
    ''' spread's rows start at 1. Column 2 shows CostSno but carries CostNo in its CellTag, which
    ''' GrdDetails_DblClick reads back. An exception stops the loop and leaves the rows written so
    ''' far.
    ''' </summary>
    Private Sub CostingApprovalGridLoad(ByVal Ds As DataSet)
        Dim drDetail As DataRow
        Dim lngRow As Int64
        Try

            lblTotalRecords.Text = " Total Records : 0"
            ' The label shows the number of rows returned, which is also the number of grid rows.
            lblTotalRecords.Text = " Total Records : " & Val(Ds.Tables(0).Rows.Count)

            GrdDetails.MaxRows = Ds.Tables(0).Rows.Count


            For lngRow = 0 To Ds.Tables(0).Rows.Count - 1
                drDetail = Ds.Tables(0).Rows(lngRow)

                With GrdDetails

                    .Row = lngRow + 1

                    .Col = 1
                    .Text = Trim(drDetail.Item("Buyer"))
                    .TypeHAlign = TypeHAlignConstants.TypeHAlignLeft

                    .Col = 2
                    .Text = Val(drDetail.Item("CostSno"))
                    ' The CellTag keeps the internal CostNo hidden behind the visible serial
                    ' number. This is the value the double-click passes on.
                    .CellTag = Val(drDetail.Item("CostNo"))
                    .TypeHAlign = TypeHAlignConstants.TypeHAlignCenter
                    .TextTip = TextTipConstants.TextTipFixed
                    .CellNote = " Click the Row to Approve "

                    .Col = 3
                    .Text = Trim(drDetail.Item("CostDate"))
                    .TypeHAlign = TypeHAlignConstants.TypeHAlignCenter

                    .Col = 4
                    .Text = Trim(drDetail.Item("Style"))
                    .TypeHAlign = TypeHAlignConstants.TypeHAlignCenter

                    .Col = 5
                    .Text = Trim(drDetail.Item("Season"))
                    .TypeHAlign = TypeHAlignConstants.TypeHAlignLeft

                    .Col = 6
                    .Text = Trim(drDetail.Item("Garment"))
                    .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                    .Col = 7
                    .Text = Trim(drDetail.Item("Fabric"))
                    .TypeHAlign = TypeHAlignConstants.TypeHAlignCenter


                    .Col = 8
                    ' Prices are formatted to two decimals. A null or non-numeric price becomes 0
                    ' through Val, so it shows as "0.00".
                    .Text = Format(Val(drDetail.Item("ArrivedPrice_Factory")), "#0.00")
                    .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                    .Col = 9
                    .Text = Format(Val(drDetail.Item("ArrivedPrice_Buyer")), "#0.00")
                    .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                    .Col = colAppStatus
                    .Text = Trim(drDetail.Item("Approval"))
                    .TypeHAlign = TypeHAlignConstants.TypeHAlignLeft

                End With

            Next lngRow

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try



    End Sub
    ''' <summary>
    ''' Builds the enquiry lookup filter from the chosen company, buyer and garment, plus the date
    ''' range only in "E" mode with the box ticked. Style 103 in Convert reads the date text as
    ''' day/month/year. A chosen enquiry fills company, buyer and garment, and puts its number in
    ''' txtUserCode.
    ''' </summary>
    Private Sub EnqHelp()
        Dim ObjGblSearch As New clsGblSearch
        Dim strCond As String
        Dim Enq As New clsGblSearch.EnqType
        If Val(TxtCompany.Tag) <> 0 Then 'comp only
            strCond = strCond & " And E.CompanyID = " & Val(TxtCompany.Tag)
        End If
        If Val(TxtBuyer.Tag) <> 0 Then 'buyer also
            strCond = strCond & " And E.BuyerID=" & Val(TxtBuyer.Tag)
        End If
        If Val(TxtGarment.Tag) <> 0 Then
            strCond = strCond & " And E.GarmentID=" & Val(TxtGarment.Tag)
        End If
        If Me.Tag = "E" Then
            If ChkWithDate.Checked Then
                strCond = strCond & " and E.EnqDt Between Convert(datetime,'" & DtpFrom.Value & "', 103) and Convert(datetime, '" & DtpTo.Value & "',103)"
            End If
        End If
        Enq = ObjGblSearch.EnqHelp(Trim(txtUserCode.Text), strCond, True)

        If Enq.Ret Then
            TxtBuyer.Text = Trim(Enq.Buyer)
            TxtBuyer.Tag = Val(Enq.BuyerID)
            TxtCompany.Text = Trim(Enq.Company)
            TxtCompany.Tag = Val(Enq.CompanyID)
            TxtGarment.Text = Trim(Enq.Garment)
            TxtGarment.Tag = Trim(Enq.GarmentId)
            ' txtUserCode shows the enquiry serial EnqsNo, while its Tag keeps EnqNo.
            txtUserCode.Text = Trim(Enq.EnqsNo)
            txtUserCode.Tag = Trim(Enq.EnqNo)
        End If
        ObjGblSearch = Nothing
        Enq = New clsGblSearch.EnqType

    End Sub
    ''' <summary>
    ''' Each link label opens its lookup only while nothing is chosen, the same as the F2 guards.
    ''' </summary>
    Private Sub llblcCompany_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If Val(TxtCompany.Tag) = 0 Then
            CompanyHelp()
        End If
    End Sub

    Private Sub LlblBuyer_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If (Val(TxtBuyer.Tag) = 0) Then
            BuyerHelp()
        End If
    End Sub

    Private Sub LlblGArment_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If (Val(TxtGarment.Tag) = 0) Then
            GarmentHelp()
        End If
    End Sub

    Private Sub LlblUserCode_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If (Val(txtUserCode.Tag) = 0) Then
            UsersHelp()
        End If
    End Sub

    ''' <summary>
    ''' This link tests txtseason.Text but opens the enquiry lookup, which fills txtUserCode and the
    ''' company, buyer and garment boxes.
    ''' </summary>
    Private Sub LlblSampleNo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If (Val(txtseason.Text) = 0) Then
            EnqHelp()
        End If
    End Sub

    ''' <summary>
    ''' Calls SeasonMaster late-bound through an Object variable. A chosen season fills the text and
    ''' the id in the Tag.
    ''' </summary>
    Private Sub SeasonHelp()
        Dim SeasonMaster As clsGblSearch.SeasonType
        Dim ObjSearch As Object = New clsGblSearch
        SeasonMaster = ObjSearch.SeasonMaster(Trim(txtseason.Text))
        If (SeasonMaster.Ret) = False Then Exit Sub
        txtseason.Text = (Trim(SeasonMaster.Season))
        txtseason.Tag = (Val(SeasonMaster.SeasonId))
    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If (Val(txtseason.Tag) = 0) Then
            SeasonHelp()
        End If
    End Sub
    Private Sub ChkSummary_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Blanking the season box clears its Tag, dropping the season clause from the filters.
    ''' </summary>
    Private Sub txtseason_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If Len(txtseason.Text) = 0 Then
            txtseason.Tag = ""
        End If
    End Sub


    ''' <summary>
    ''' Offers a multi-select list of distinct styles from tblPrecosthdr, narrowed by the chosen
    ''' company, buyer and season. The box shows the choices joined by commas. The Tag keeps them
    ''' quoted, with inner quotes doubled, for use inside in(...). For example, picking A and O'B
    ''' gives Text "A,O'B" and Tag "'A','O''B'".
    ''' </summary>
    Public Function stylehelp()
        Dim StrCond As String
        Dim MultiHelp As clsGblSearch.GeneralDistinctHlpMulti
        StrCond = " 1=1 "
        MultiHelp = New clsGblSearch.GeneralDistinctHlpMulti
        Dim i As Integer

        ' StrCond ends with a space after "1=1", so the company clause still gets a separator even
        ' though it starts with "and" and not " and".
        If Val(TxtCompany.Tag) > 0 Then StrCond = StrCond & "and CompanyId=" & Val(TxtCompany.Tag)
        If Val(TxtBuyer.Tag) > 0 Then StrCond = StrCond & " and BuyerId=" & Val(TxtBuyer.Tag)
        If Val(txtseason.Tag) > 0 Then StrCond = StrCond & " and SeasonId=" & Val(txtseason.Tag)
        MultiHelp = ObjHelp.GeneralDistinctHelpMulti("Style", "Style", "tblPrecosthdr", StrCond, txtstyle.Text)
        If MultiHelp.Ret Then
            txtstyle.Text = MultiHelp.RetVal(0)
            txtstyle.Tag = "'" & Replace(MultiHelp.RetVal(0), "'", "''") & "'"
            For i = 1 To UBound(MultiHelp.RetVal)
                txtstyle.Text = txtstyle.Text & "," & MultiHelp.RetVal(i)
                txtstyle.Tag = txtstyle.Tag & ",'" & Replace(MultiHelp.RetVal(i), "'", "''") & "'"
            Next
        End If
        MultiHelp = New clsGblSearch.GeneralDistinctHlpMulti
    End Function

    ''' <summary>
    ''' Runs a distinct lookup of non-empty seasons from PreCostHdr, limited to the chosen buyer
    ''' when there is one. The choice fills the text (RetVal) and the season id (RetValID) in the
    ''' Tag.
    ''' </summary>
    Public Function SeasonHelpNew()
        ReDim StrFldName(2)
        ReDim StrFldCap(2)
        Dim SeasonHlp As clsGblSearch.GeneralDistinctHlp
        SeasonHlp = New clsGblSearch.GeneralDistinctHlp
        StrFldName(0) = "Season"
        StrFldName(1) = "SeasonId"
        StrFldCap(0) = "Season"
        StrFldCap(1) = "Seasonid"
        Dim strCond As String
        strCond = "len(Season)>0"
        If Val(TxtBuyer.Tag) > 0 Then strCond = strCond & " and BuyerId=" & Val(TxtBuyer.Tag)
        SeasonHlp = ObjHelp.GeneralDistinctHelpID("Season", "Season,SeasonId", StrFldName, StrFldCap, "PreCostHdr", strCond, Trim(txtseason.Text))
        If SeasonHlp.Ret Then
            txtseason.Text = SeasonHlp.RetVal
            txtseason.Tag = SeasonHlp.RetValID
        End If
        SeasonHlp = New clsGblSearch.GeneralDistinctHlp
    End Function

    Private Sub llblseason_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        SeasonHelpNew()
    End Sub

    ''' <summary>
    ''' F2 always reopens the season lookup, while Enter opens it only when no season is chosen.
    ''' Backspace zeroes the Tag but keeps the text, so the box stops filtering while the text
    ''' remains.
    ''' </summary>
    Private Sub txtseason_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtseason.KeyDown
        If (e.KeyCode = Keys.F2) Then
            SeasonHelpNew()
        ElseIf e.KeyCode = Keys.Enter Then
            If Val(txtseason.Tag) = 0 Then
                SeasonHelpNew()
            End If
        ElseIf e.KeyCode = Keys.Back Then
            txtseason.Tag = 0
        End If
    End Sub

    ''' <summary>
    ''' F2 always opens the style lookup, while Enter opens it only on an empty box. One Backspace
    ''' wipes the whole style list, text and Tag, because the list cannot be edited piece by piece.
    ''' </summary>
    Private Sub txtstyle_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtstyle.KeyDown
        If (e.KeyCode = Keys.F2) Then
            stylehelp()
        ElseIf e.KeyCode = Keys.Enter Then
            If Trim(txtstyle.Text) = "" Then
                stylehelp()
            End If
        ElseIf e.KeyCode = Keys.Back Then
            txtstyle.Tag = ""
            txtstyle.Text = ""
        End If
    End Sub

    Private Sub lblstyle_LinkClicked_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        stylehelp()
    End Sub

    ''' <summary>
    ''' Builds the factory costing lookup filter. It always uses the logged-in company and the
    ''' current FinYear from gblParameterValue. It uses the chosen buyer, or else the user's
    ''' permitted buyer list. Style, division, garment and merchandiser are added when set. A choice
    ''' shows CostsNo in the box and keeps CostNo in the Tag, which the cost-number clause in
    ''' CostStatus prefers.
    ''' </summary>
    Private Sub CostingHelp()
        Dim ObjGblSearch As New clsGblSearch
        Dim StrCond As String
        Dim Costtype As New clsGblSearch.Costtype
        StrCond = StrCond & " And CompanyID=" & gblCompDet.CompanyId
        If Val(TxtBuyer.Tag) <> 0 Then StrCond = StrCond & " And BuyerID=" & Val(TxtBuyer.Tag) Else StrCond = StrCond & " And BuyerID in " & gblUserDet.strBuyerIds
        If Val(txtseason.Tag) > 0 Then
            StrCond = StrCond & " and SeasonId=" & Val(txtseason.Tag)
        End If
        ' The style clause uses the quoted Tag list when there is one. Otherwise it quotes the
        ' typed text with inner quotes doubled.
        If Len(txtstyle.Text) > 0 Then StrCond = StrCond & " and Style in(" & IIf(Trim(txtstyle.Tag) = "", "'" & Replace(Trim(txtstyle.Text), "'", "''") & "'", Trim(txtstyle.Tag)) & ")"
        If Val(txtDivision.Tag) > 0 Then StrCond = StrCond & " and DivId=" & Val(txtDivision.Tag)
        If Val(TxtGarment.Tag) > 0 Then
            StrCond = StrCond & " and GarmentId=" & Val(TxtGarment.Tag)
        End If
        If Val(txtUserCode.Tag) > 0 Then
            StrCond = StrCond & " and Merch_UserId=" & Val(txtUserCode.Tag)
        End If
        Try
            StrCond = StrCond & " And FinYear='" & gblParameterValue("FinYear", gblCompDet.CompanyId) & "'"
            Costtype = ObjGblSearch.FactoryCostingHelp(Trim(txtcostno.Text), StrCond, True)
            If Costtype.Ret Then
                txtcostno.Text = Val(Costtype.CostsNo)
                txtcostno.Tag = Val(Costtype.CostNo)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The cost-number keys act only when the form's Tag is "FC". In any other mode F2, Enter and
    ''' Backspace do nothing in this box.
    ''' </summary>
    Private Sub txtcostno_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcostno.KeyDown
        'if we click Factory costing 
        If Me.Tag = "FC" Then
            If (e.KeyCode = Keys.F2) Then
                CostingHelp()
            ElseIf e.KeyCode = Keys.Enter Then
                If Trim(txtcostno.Text) = "" Then
                    CostingHelp()
                End If
            ElseIf e.KeyCode = Keys.Back Then
                txtcostno.Text = "" : txtcostno.Tag = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' Clicking a caption label sends a synthetic F2 through the box's KeyDown handler, so the
    ''' click obeys the same guards as the key. For example, the company lookup still opens only
    ''' when no company is chosen.
    ''' </summary>
    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        Dim E1 As New KeyEventArgs(Keys.F2)
        TxtCompany_KeyDown(sender, E1)
    End Sub

    Private Sub lblBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        Dim E1 As New KeyEventArgs(Keys.F2)
        TxtBuyer_KeyDown(sender, E1)
    End Sub

    Private Sub lblSeason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSeason.Click
        Dim E1 As New KeyEventArgs(Keys.F2)
        txtseason_KeyDown(sender, E1)

    End Sub

    Private Sub lblStyles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStyles.Click
        Dim E1 As New KeyEventArgs(Keys.F2)
        txtstyle_KeyDown(sender, E1)
    End Sub

    Private Sub lblGarment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGarment.Click
        Dim E1 As New KeyEventArgs(Keys.F2)
        TxtGarment_KeyDown(sender, E1)

    End Sub

    Private Sub lblMerchant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMerchant.Click
        Dim E1 As New KeyEventArgs(Keys.F2)
        txtUserCode_KeyDown(sender, E1)
    End Sub

    Private Sub lblCostNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCostNo.Click
        Dim E1 As New KeyEventArgs(Keys.F2)
        txtcostno_KeyDown(sender, E1)
    End Sub


    ''' <summary>
    ''' Opens the division lookup and writes the returned Division and DivId into the box.
    ''' GarmentHelp, CostStatus and CostingHelp then filter by that DivId.
    ''' </summary>
    Sub DivisionMstHelp()
        Dim ObjGblSearch As New clsGblSearch
        Dim Divisiontype As New clsGblSearch.DivisionType

        Divisiontype = ObjGblSearch.DivisionMaster(Trim(txtDivision.Text))
        txtDivision.Text = Trim(Divisiontype.Division)
        txtDivision.Tag = Val(Divisiontype.DivId)
        Divisiontype = New clsGblSearch.DivisionType
    End Sub

    ''' <summary>
    ''' F2 or Enter always opens the division lookup, with no check on an existing choice. Backspace
    ''' clears both the text and the id.
    ''' </summary>
    Private Sub txtDivision_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDivision.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            DivisionMstHelp()
        ElseIf e.KeyCode = Keys.Back Then
            txtDivision.Tag = 0
            txtDivision.Text = ""
        End If

    End Sub

    Private Sub txtDivision_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDivision.KeyUp
        If Len(Trim(txtDivision.Text)) = 0 Then
            txtDivision.Tag = ""
        End If
    End Sub

    Private Sub lblDivision_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDivision.Click
        Dim E1 As New KeyEventArgs(Keys.F2)
        txtDivision_KeyDown(sender, E1)
    End Sub

    Private Sub lblBuyerGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyerGroup.Click
        Dim E1 As New KeyEventArgs(Keys.F2)
        txtBGroup_KeyDown(sender, E1)
    End Sub

    ''' <summary>
    ''' The buyer-group lookup uses BuyerHelp with False and a group of 0. The chosen id is stored
    ''' in txtBGroup.Tag, where BuyerHelp and CostStatus pick it up. Focus then moves to the buyer
    ''' box for the next choice.
    ''' </summary>
    Private Sub txtBGroup_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBGroup.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Dim ObjHelp As New clsGblSearch
            Dim Buyer As clsGblSearch.BuyerType
            Buyer = ObjHelp.BuyerHelp(Trim(txtBGroup.Text), False, 0)
            If Not Buyer.Ret Then Exit Sub
            txtBGroup.Text = Buyer.Buyer
            txtBGroup.Tag = Buyer.BuyerId
            TxtBuyer.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Blanking the group box resets its Tag to 0, removing the group clause and the group
    ''' restriction on later buyer lookups.
    ''' </summary>
    Private Sub txtBGroup_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBGroup.KeyUp
        If Trim(txtBGroup.Text) = "" Then
            txtBGroup.Tag = 0
        End If
    End Sub

    ''' <summary>
    ''' Reads the CostNo that CostingApprovalGridLoad stored in column 2's CellTag for the active
    ''' row, and opens FrmPreCosting with it. Tag and AppCostNo are set before Show so they are in
    ''' place when that form loads.
    ''' </summary>
    Private Sub GrdDetails_DblClick(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_DblClickEvent) Handles GrdDetails.DblClick

        Dim CstNo As Integer
        Dim frmcosting As New FrmPreCosting
        Dim Grid As AxFPUSpreadADO.AxfpSpread

        Grid = GrdDetails

        ' Row and Col must be set before CellTag is read, because the spread returns the tag of
        ' its current cell.
        Grid.Row = Grid.ActiveRow
        Grid.Col = 2

        CstNo = Val(Grid.CellTag)
        With frmcosting
            .Tag = "FCostingApproval"
            .AppCostNo = Val(CstNo)
            .Show()
        End With


    End Sub

    ''' <summary>
    ''' Switches to a hand cursor while the pointer's x is below 86 and its y is below 425.
    ''' </summary>
    Private Sub GrdDetails_MouseMoveEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_MouseMoveEvent) Handles GrdDetails.MouseMoveEvent

        If e.x < 86 And e.y < 425 Then
            Me.Cursor = Windows.Forms.Cursors.Hand
        End If
    End Sub
End Class
