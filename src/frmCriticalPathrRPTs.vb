Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class frmCriticalPathrRPTs
    Inherits System.Windows.Forms.Form

#Region "Form Level Variable"
    ''' <summary>
    ''' Three-slot arrays that SeasonHelpNew re-creates on each call and passes to the search helper
    ''' as field names and captions; it fills only the first two slots.
    ''' </summary>
    Dim StrFldName(2), StrFldCap(2) As String
#End Region

    ''' <summary>
    ''' Pale background for the buyer box while it has focus, so the box that answers to F2 stands
    ''' out.
    ''' </summary>
    Private intHlpColor As Color = Color.FromArgb(247, 254, 214)
    Dim OptSampling As Boolean
    ''' <summary>
    ''' Shared search helper used by stylehelp and SeasonHelpNew; the other lookup routines create
    ''' their own clsGblSearch each time they run.
    ''' </summary>
    Dim ObjHelp As New clsGblSearch


    ''' <summary>
    ''' Runs every time the form is activated, not only when it is first shown, so the heading and
    ''' the focus on the buyer box are set again whenever the user comes back to this window. Only
    ''' the TRACKSTATUS mode changes the heading; other modes keep the designer text.
    ''' </summary>
    Private Sub frmCriticalPathrRPTs_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Select Case Me.Tag
            Case "TRACKSTATUS" : LblHeading.Text = "Critical Path Status"
        End Select
        TxtBuyer.Focus()
    End Sub

    ''' <summary>
    ''' The caller sets the form's Tag before showing it, and that Tag picks the report mode: G,
    ''' FOB, RECANCEL, SHIPSTATUS or TRACKSTATUS. Load fills the division list, changes the layout
    ''' for the mode and then resets every filter. DivisionLoad must run before Clear, because Clear
    ''' selects index 0 of cmbdivision, which fails on an empty list.
    ''' </summary>
    Private Sub frmstylewiseandotherRPTs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtCompany.Text = Trim(gblCompDet.Company)
        txtCompany.Tag = Val(gblCompDet.CompanyId)
        DivisionLoad()
        ' RECANCEL keeps the designer items of cmbclassify; Report maps indexes 0 to 3 to the
        ' @Type values OrderNo, Style, Category and Season.
        If Me.Tag = "RECANCEL" Then
            Panel4.Visible = False
            cmbclassify.Visible = True
            lblclassify.Visible = True
            cmbclassify.SelectedIndex = 0
        ElseIf Me.Tag = "SHIPSTATUS" Then
            Panel4.Visible = False
            cmbclassify.Items.Clear()
            cmbclassify.Visible = True
            lblclassify.Visible = True
            cmbclassify.Items.Add("StyleWise")
            cmbclassify.Items.Add("OrderWise")
            cmbclassify.SelectedIndex = 0
            SetValueMember(cboCutProcess)
            lblCutProc.Visible = True
            cboCutProcess.Visible = True
        ElseIf Me.Tag = "TRACKSTATUS" Then
            cmbdate.Items.Clear()
            lblclassify.Visible = False
            Label1.Visible = False
            Label2.Visible = False
            cmbclassify.Visible = False
            cmbclosed.Visible = False
            cmbcancelled.Visible = False
            cmbdate.Items.Add("ShipDate")
            cmbdate.Items.Add("PlanDate")
            cmbdate.Items.Add("None")
            Panel4.Location = New Point(2, 133)
            Panel5.Location = New Point(1, 208)
            SetValueMember(cboCutProcess)
            lblCutProc.Visible = True
            cboCutProcess.Visible = True
        End If
        ' Clear runs after the layout so that the combo indexes it sets refer to the final item
        ' lists. Clear selects index 2 of cmbdate in every mode, so the designer list also needs
        ' at least three items.
        Clear()
        TxtBuyer.Focus()
    End Sub

    ''' <summary>
    ''' Binds the given combo to the cut-process master rows of Type 'C', sorted by name.
    ''' SelectedValue then gives ProdProcessId, which Report sends for SHIPSTATUS. Nothing is
    ''' returned. On an empty result the combo is left as it was, and any error is only shown in a
    ''' message box.
    ''' </summary>
    Public Function SetValueMember(ByRef objGender As ComboBox)
        Dim SqlStr As String
        Try
            Dim ds As DataSet = New DataSet
            SqlStr = "Select ProdProcessId,ProdName from tblProdProcessMst Where Type='C' Order by ProdName"
            ds = ExecuateQuery(SqlStr)
            ' No table came back, so the combo keeps whatever binding it had.
            If ds.Tables.Count = 0 Then Exit Function
            objGender.DataSource = ds.Tables(0)
            objGender.ValueMember = "ProdProcessId"
            objGender.DisplayMember = "ProdName"
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub CmdClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClear.Click
        Clear()
    End Sub

    ''' <summary>
    ''' Puts every filter back to its "no filter" state: empty text and Tag pairs, the logged-in
    ''' company, the widest date range and "All" in each combo. Report reads the ids and SQL-ready
    ''' lists from the Tags, so each Tag must be cleared together with its Text; a leftover Tag
    ''' would keep filtering after the text is gone.
    ''' </summary>
    Private Sub Clear()
        LabelTrackChanges.Tag = ""
        TxtBuyer.Text = ""
        TxtBuyer.Tag = ""
        txtseason.Text = ""
        txtseason.Tag = ""
        txtstyle.Text = ""
        txtipono.Text = ""
        txtipono.Tag = ""
        ' The company is restored from the global company details rather than emptied, so the
        ' required company check in Report passes after a clear.
        txtCompany.Text = Trim(gblCompDet.Company)
        txtCompany.Tag = Val(gblCompDet.CompanyId)
        ' Both day and month are 1, so the parse gives the same date under day-first and
        ' month-first cultures.
        DtpFrom.Value = Date.Parse("1/1/1900")
        DtpTo.Value = Today
        ' Index 2 is "None" in the TRACKSTATUS list; if this changes the index,
        ' cmbdate_SelectedIndexChanged disables the date pickers.
        cmbdate.SelectedIndex = 2
        cmbdivision.SelectedIndex = 0
        cmbcancelled.SelectedIndex = 0
        cmbclosed.SelectedIndex = 0
        cmbclassify.SelectedIndex = 0
        TxtQtyUnit.Text = ""
        TxtQtyUnit.Tag = ""
        tbUser.Text = ""
        tbUser.Tag = ""
        txttrackNo.Text = ""
        txttrackNo.Tag = ""
        txtTaskName.Text = ""
        TxtTATemplate.Text = ""
        txtTaskName.Tag = ""
        ' RdoAll adds no status clause in Report; only the Completed and Pending options filter on
        ' TU.Status.
        RdoAll.Checked = True
    End Sub

    Private Sub TxtBuyer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBuyer.GotFocus
        TxtBuyer.BackColor = intHlpColor
    End Sub

    Private Sub TxtBuyer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBuyer.LostFocus
        TxtBuyer.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' HistorySave runs after Report returns, on every exit path of Report, including validation
    ''' failures.
    ''' </summary>
    Private Sub cmdWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWindows.Click
        Report()
        HistorySave()
    End Sub

    ''' <summary>
    ''' Builds SQL condition fragments from the filters, fetches data for the current mode and shows
    ''' the result. StrCond holds clauses on the order and header tables. TrackIDCondStr and
    ''' TrackCondStr hold task and user clauses used only for TRACKSTATUS, and CPOrderCondStr is
    ''' passed only to GetTA. G, FOB and RECANCEL become HTML pages shown in frmReports. SHIPSTATUS
    ''' and TRACKSTATUS pass the DataSet to a new form through its Tag. Any exception ends in a
    ''' critical message box.
    ''' </summary>
    Public Function Report()
        Try
            ' Each fragment begins with " and", so the server side can append it straight after
            ' its own WHERE clause; "1=1" keeps StrCond a valid tail even when no filter is
            ' chosen.
            Dim StrCond As String = " and 1=1"
            Dim TrackIDCondStr As String = " "
            Dim TrackCondStr As String = " "
            Dim CPOrderCondStr1 As String = " "
            Dim CPOrderCondStr As String = ""
            Dim RptStr As String
            ' A company is required in every mode: the Tag must hold a non-zero id and the text
            ' must not be blank.
            If Val(txtCompany.Tag) = 0 Or Trim(txtCompany.Text) = String.Empty Then
                MsgBox("Please Select Company", MsgBoxStyle.Information, Me.Text)
                txtCompany.Focus()
                Exit Function
            End If
            ' Item data 0 belongs to the "All" entry added by DivisionLoad, so only a real
            ' division adds a clause; for example, Divid 4 gives " and G.DivID=4".
            If VB6.GetItemData(cmbdivision, cmbdivision.SelectedIndex) > 0 Then
                StrCond = StrCond & " and G.DivID=" & VB6.GetItemData(cmbdivision, cmbdivision.SelectedIndex).ToString
            End If
            ' The Tag can hold a comma list from TAOrderIdHelp, such as "101,102". Val stops at
            ' the comma and returns 101, so the test passes, and the whole list goes into the IN
            ' clause.
            If Val(txtipono.Tag) > 0 Then
                StrCond = StrCond & " and H.IpoNo in(" & Trim(txtipono.Tag) & ")"
            End If
            ' Without a chosen buyer, the rows are limited to the current user's buyer list. That
            ' string is placed directly after "in", so it must carry its own parentheses.
            If Val(TxtBuyer.Tag) > 0 Then
                StrCond = StrCond & " and H.Buyerid =" & Val(TxtBuyer.Tag).ToString
            Else
                StrCond = StrCond & " and H.Buyerid in " & gblUserDet.strBuyerIds
            End If
            If Val(txtseason.Tag) > 0 Then
                StrCond = StrCond & " and HH.SeasonID=" & Val(txtseason.Tag).ToString
            End If
            ' Single quotes are doubled so the text stays one SQL literal. The group filter goes
            ' into both StrCond and CPOrderCondStr, while the template uses different columns in
            ' each: Template_Type in one and TD.Type in the other.
            If Len(txtTAGroup.Text) > 0 Then
                StrCond = StrCond & " and TemplateGroup='" & Trim(txtTAGroup.Text).Replace("'", "''") & "'"
                CPOrderCondStr = CPOrderCondStr & " and TemplateGroup='" & Trim(txtTAGroup.Text).Replace("'", "''") & "'"
            End If
            If Len(TxtTATemplate.Text) > 0 Then
                StrCond = StrCond & " and Template_Type='" & Trim(TxtTATemplate.Text).Replace("'", "''") & "'"
                CPOrderCondStr = CPOrderCondStr & " and TD.Type='" & Trim(TxtTATemplate.Text).Replace("'", "''") & "'"
            End If
            ' Both branches build the same clause. The style Tag holds a quoted list from a
            ' lookup, such as "'A1','B2'". When the Tag is empty, the typed text is quoted as one
            ' literal, so "AB'1" becomes " and O.Style in('AB''1')".
            If Me.Tag = "TRACKSTATUS" Then
                If Not Trim(txtstyle.Text) = "" Then
                    StrCond = StrCond & " and O.Style in(" & IIf(Trim(txtstyle.Tag) = "", "'" & Replace(Trim(txtstyle.Text), "'", "''") & "'", Trim(txtstyle.Tag)) & ")"
                End If
            Else
                If Not Trim(txtstyle.Text) = "" Then
                    StrCond = StrCond & " and O.Style in(" & IIf(Trim(txtstyle.Tag) = "", "'" & Replace(Trim(txtstyle.Text), "'", "''") & "'", Trim(txtstyle.Tag)) & ")"
                End If
            End If
            ' The test looks at the unit text, but the IN list comes from the Tag, which UnitHelp
            ' fills with quoted values.
            If Trim(TxtQtyUnit.Text).Length > 0 Then
                StrCond = StrCond & " And O.Unit in (" & Trim(TxtQtyUnit.Tag) & ")"
            End If
            ' Task, user, track-number and status filters apply only to the track-status report
            ' and go into the separate track strings rather than StrCond.
            If Me.Tag = "TRACKSTATUS" Then
                If Val(txtTaskName.Tag) > 0 Then
                    TrackIDCondStr = TrackIDCondStr & " and TD.TrackID in (" & Trim(txtTaskName.Tag).ToString & ")"
                End If
                If Val(tbUser.Tag) > 0 Then
                    TrackCondStr = TrackCondStr & " and TU.UserID=" & Val(tbUser.Tag).ToString
                End If
                ' The track number is read from the text with Val, so "12abc" filters on 12, and
                ' text with no leading digits adds no clause.
                If Val(txttrackNo.Text) > 0 Then
                    TrackCondStr = TrackCondStr & " and T.TANo=" & Val(txttrackNo.Text).ToString
                End If
                If RdoCompleted.Checked Then
                    TrackCondStr = TrackCondStr & " and TU.Status='Y'"
                ElseIf RdoPending.Checked Then
                    TrackCondStr = TrackCondStr & " and TU.Status='N'"
                End If
            End If
            ' For track status, index 0 filters on ship date, index 1 on planned date and index 2
            ' ("None") adds nothing. Dates are sent as yyyy-MM-dd, and BETWEEN includes both ends.
            If Me.Tag = "TRACKSTATUS" Then
                Select Case cmbdate.SelectedIndex
                    Case 0 : StrCond = StrCond & " and O.ShipDt between '" & Format(DtpFrom.Value, "yyyy-MM-dd") & "' and '" & Format(DtpTo.Value, "yyyy-MM-dd") & "' "
                    Case 1 : StrCond = StrCond & " and TD.PlannedDt between '" & Format(DtpFrom.Value, "yyyy-MM-dd") & "' and '" & Format(DtpTo.Value, "yyyy-MM-dd") & "' "

                End Select
            Else
                ' In the other modes, index 1 filters on O.FacDelDt when the first classification
                ' is selected and on C.DelDt otherwise; any index other than 0 and 1 adds no date
                ' clause.
                Select Case cmbdate.SelectedIndex
                    Case 0 : StrCond = StrCond & " and O.ShipDt between '" & Format(DtpFrom.Value, "yyyy-MM-dd") & "' and '" & Format(DtpTo.Value, "yyyy-MM-dd") & "' "
                    Case 1
                        If cmbclassify.SelectedIndex = 0 Then
                            StrCond = StrCond & " and O.FacDelDt between '" & Format(DtpFrom.Value, "yyyy-MM-dd") & "' and '" & Format(DtpTo.Value, "yyyy-MM-dd") & "' "
                        Else : StrCond = StrCond & " and C.DelDt between '" & Format(DtpFrom.Value, "yyyy-MM-dd") & "' and '" & Format(DtpTo.Value, "yyyy-MM-dd") & "' "
                        End If

                End Select
            End If
            ' Index 0 means all, 1 keeps only 'Y' and 2 keeps only 'N'. In TRACKSTATUS these
            ' combos are hidden, and Clear leaves them at 0, so they add nothing.
            Select Case cmbclosed.SelectedIndex
                Case 1
                    StrCond = StrCond & " and O.Closed='Y'"
                Case 2
                    StrCond = StrCond & " and O.Closed='N'"
            End Select
            Select Case cmbcancelled.SelectedIndex
                Case 1
                    StrCond = StrCond & " and O.Cancelled='Y'"
                Case 2
                    StrCond = StrCond & " and O.Cancelled='N'"
            End Select
            Dim objTandA As New frmTandATracking
            Dim ds As New DataSet
            Dim obj As New Target.WovenServ.WovenService
            Dim xmlstr As String = ""
            Dim xmldoc As New Xml.XmlDocument
            ' The service returns an XML node whose OuterXml is loaded into xmldoc; the DataSet is
            ' filled from it after the mode branches. The G mode sends only @StrCond to
            ' bGarmenStyleRpt.
            If Me.Tag = "G" Then
                'Garment Description Report
                Dim str4 As New Target.WovenServ.SqlParameter
                str4.ParameterName = "@StrCond"
                str4.DbType = Target.WovenServ.DbType.String
                str4.Value = StrCond
                Dim parm4(0) As Target.WovenServ.SqlParameter
                parm4(0) = str4
                Dim arrparm4() As Target.WovenServ.SqlParameter = parm4
                xmlstr = obj.FillDatasetFromProcedure("bGarmenStyleRpt", arrparm4).OuterXml
                xmldoc.LoadXml(xmlstr)
            ElseIf Me.Tag = "FOB" Then
                Dim str3 As New Target.WovenServ.SqlParameter
                str3.ParameterName = "@StrCond"
                str3.DbType = Target.WovenServ.DbType.String
                str3.Value = StrCond
                Dim parm3(0) As Target.WovenServ.SqlParameter
                parm3(0) = str3
                Dim arrparm3() As Target.WovenServ.SqlParameter = parm3
                xmlstr = obj.FillDatasetFromProcedure("bFobStyleRpt", arrparm3).OuterXml
                xmldoc.LoadXml(xmlstr)

            ElseIf Me.Tag = "RECANCEL" Then
                Dim str As New Target.WovenServ.SqlParameter
                str.ParameterName = "@StrCond"
                str.DbType = Target.WovenServ.DbType.String
                str.Value = StrCond

                Dim str1 As New Target.WovenServ.SqlParameter
                str1.ParameterName = "@Type"
                str1.DbType = Target.WovenServ.DbType.String
                ' The classify index chooses the grouping sent as @Type; an index outside 0 to 3
                ' leaves the value unset.
                Select Case cmbclassify.SelectedIndex
                    Case 0 : str1.Value = "OrderNo"
                    Case 1 : str1.Value = "Style"
                    Case 2 : str1.Value = "Category"
                    Case 3 : str1.Value = "Season"
                End Select

                Dim parm2(1) As Target.WovenServ.SqlParameter
                parm2(0) = str
                parm2(1) = str1
                Dim arrparm2() As Target.WovenServ.SqlParameter = parm2
                xmlstr = obj.FillDatasetFromProcedure("bReconStatement", arrparm2).OuterXml
                xmldoc.LoadXml(xmlstr)
            ElseIf Me.Tag = "SHIPSTATUS" Then
                Dim str As New Target.WovenServ.SqlParameter
                str.ParameterName = "@StrCond"
                str.DbType = Target.WovenServ.DbType.String
                str.Value = StrCond
                Dim str1 As New Target.WovenServ.SqlParameter
                str1.ParameterName = "@ProdProcessId"
                str1.DbType = Target.WovenServ.DbType.Int64
                str1.Value = Val(cboCutProcess.SelectedValue)
                Dim parm2(1) As Target.WovenServ.SqlParameter
                parm2(0) = str
                parm2(1) = str1
                Dim arrparm2() As Target.WovenServ.SqlParameter = parm2

                If cmbclassify.SelectedIndex = 0 Then
                    xmlstr = obj.FillDatasetFromProcedure("bShipStatus", arrparm2).OuterXml
                Else : xmlstr = obj.FillDatasetFromProcedure("Bshipstatusorderwise", arrparm2).OuterXml
                End If
                xmldoc.LoadXml(xmlstr)
            ElseIf Me.Tag = "TRACKSTATUS" Then
                If txtCompany.Text <> String.Empty Then
                    StrCond = "and T.CompanyId=" & Trim(Convert.ToInt32(txtCompany.Tag)) & "" & StrCond
                End If
            End If
            ' For TRACKSTATUS nothing was fetched yet, so xmlstr is still empty and this step is
            ' skipped; GetTA supplies the DataSet below.
            If xmlstr <> "" Then ds.ReadXml(New Xml.XmlNodeReader(xmldoc))
            If Me.Tag = "TRACKSTATUS" Then
                Dim str1 As New Target.WovenServ.SqlParameter
                str1.ParameterName = "@StrCond"
                str1.DbType = Target.WovenServ.DbType.String
                str1.Value = StrCond

                ' Checks the company id again and picks the prompt by the other inputs: with no
                ' template and no IPO it asks for a company, and with IPO text but no template it
                ' asks for a template.
                If Val(txtCompany.Tag) = 0 And TxtTATemplate.Text = String.Empty And txtipono.Text = String.Empty Then
                    MsgBox("Select Company TO View Record", MsgBoxStyle.Information, Me.Text)
                    txtCompany.Focus()
                    Exit Function
                ElseIf Val(txtCompany.Tag) = 0 And TxtTATemplate.Text = String.Empty And txtipono.Text <> String.Empty Then
                    MsgBox("Select Template TO View Record", MsgBoxStyle.Information, Me.Text)
                    TxtTATemplate.Focus()
                    Exit Function
                End If
                Dim str2 As New Target.WovenServ.SqlParameter
                Dim str3 As New Target.WovenServ.SqlParameter
                Dim str4 As New Target.WovenServ.SqlParameter
                str2.ParameterName = "@TrackIdCond"
                str2.DbType = Target.WovenServ.DbType.String
                str2.Value = TrackIDCondStr
                str3.ParameterName = "@TrackCond"
                str3.DbType = Target.WovenServ.DbType.String
                str3.Value = TrackCondStr
                str4.ParameterName = "@CompanyId"
                str4.DbType = Target.WovenServ.DbType.String
                ' The company id is converted to Int32 and then implicitly to a string; a Tag of
                ' 5.0 from Val becomes "5".
                Dim str5 As String = Convert.ToInt32(txtCompany.Tag)
                str4.Value = str5
                Dim parm(3) As Target.WovenServ.SqlParameter
                parm(0) = str1
                parm(1) = str2
                parm(2) = str3
                parm(3) = str4
                Dim arrparm() As Target.WovenServ.SqlParameter = parm
                ' GetTA receives the strings in this order: task ids, track clauses, order filter,
                ' critical-path order filter and company id.
                ds = obj.GetTA(TrackIDCondStr, TrackCondStr, StrCond, CPOrderCondStr, str5)
            End If

            ' The service call can yield Nothing, which means there is no data to show.
            If ds Is Nothing Then
                MsgBox("Records not found.", MsgBoxStyle.Information, Me.Text)
                Exit Function
            End If
            ' Each mode has its own least set of result tables. RECANCEL needs one table.
            ' SHIPSTATUS needs six, each with rows. TRACKSTATUS checks its first tables for rows.
            ' G and FOB need two, because the second table supplies the IPO numbers for each row.
            If Me.Tag = "RECANCEL" Then
                If ds.Tables.Count < 1 Then
                    MsgBox("Records not found.", MsgBoxStyle.Information, Me.Text)
                    Exit Function
                End If
            ElseIf Me.Tag = "SHIPSTATUS" Then
                If ds.Tables.Count < 6 Then
                    MsgBox("Records not found.", MsgBoxStyle.Information, Me.Text)
                    Exit Function
                End If
                If ds.Tables(0).Rows.Count < 1 Then
                    MsgBox("Records not found.", MsgBoxStyle.Information, Me.Text)
                    Exit Function
                End If
                If ds.Tables(1).Rows.Count < 1 Then
                    MsgBox("Records not found.", MsgBoxStyle.Information, Me.Text)
                    Exit Function
                End If
                If ds.Tables(2).Rows.Count < 1 Then
                    MsgBox("Records not found.", MsgBoxStyle.Information, Me.Text)
                    Exit Function
                End If
                If ds.Tables(3).Rows.Count < 1 Then
                    MsgBox("Records not found.", MsgBoxStyle.Information, Me.Text)
                    Exit Function
                End If
                If ds.Tables(4).Rows.Count < 1 Then
                    MsgBox("Records not found.", MsgBoxStyle.Information, Me.Text)
                    Exit Function
                End If
                If ds.Tables(5).Rows.Count < 1 Then
                    MsgBox("Records not found.", MsgBoxStyle.Information, Me.Text)
                    Exit Function
                End If
            ElseIf Me.Tag = "TRACKSTATUS" Then
                If ds.Tables.Count < 3 Then
                    MsgBox("Records not found.", MsgBoxStyle.Information, Me.Text)
                    Exit Function
                End If
                If ds.Tables(0).Rows.Count < 1 Then
                    MsgBox("Records not found.", MsgBoxStyle.Information, Me.Text)
                    Exit Function
                End If
                If ds.Tables(1).Rows.Count < 1 Then
                    MsgBox("Records not found.", MsgBoxStyle.Information, Me.Text)
                    Exit Function
                End If
                If ds.Tables(2).Rows.Count < 1 Then
                    MsgBox("Records not found.", MsgBoxStyle.Information, Me.Text)
                    Exit Function
                End If
                If ds.Tables(3).Rows.Count < 1 Then
                    MsgBox("Records not found.", MsgBoxStyle.Information, Me.Text)
                    Exit Function
                End If
            Else
                If ds.Tables.Count < 2 Then
                    MsgBox("Records not found.", MsgBoxStyle.Information, Me.Text)
                    Exit Function
                End If
            End If
            ' The first table carries the main rows in every mode, so an empty one stops the
            ' report.
            If ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records not found.", MsgBoxStyle.Information, Me.Text)
                Exit Function
            End If
            If Me.Tag = "G" Then
                RptStr = GarmentReport(ds)
            ElseIf Me.Tag = "FOB" Then
                RptStr = FOBReport(ds)
            ElseIf Me.Tag = "RECANCEL" Then
                RptStr = RECANCELReport(ds)
            ElseIf Me.Tag = "SHIPSTATUS" Then
                ' The ship-status DataSet is named "SW" or "OW" after the classification, and
                ' AcceptChanges marks its rows unchanged before the whole set is handed over
                ' through the new form's Tag.
                Dim ss As New frmshipstatus
                If cmbclassify.SelectedIndex = 0 Then
                    If ds.Tables(0).Rows.Count < 1 Then
                        MsgBox("Record Not Found")
                        Exit Function
                    End If
                    ds.DataSetName = "SW"
                    ds.AcceptChanges()
                    ss.Tag = ds
                Else
                    If ds.Tables(0).Rows.Count < 1 Then
                        MsgBox("Record Not Found")
                        Exit Function
                    End If
                    ds.DataSetName = "OW"
                    ds.AcceptChanges()
                    ss.Tag = ds
                End If
                ' The header details object ovs is rebuilt with the filter texts for the status
                ' form. The from and to dates are stored only when a date basis other than "None"
                ' (index 2) is chosen.
                ovs = New OverallStatusHeaderDetails
                With ovs
                    .Buyer = Trim(TxtBuyer.Text)
                    .season = Trim(txtseason.Text)
                    .style = Trim(txtstyle.Text)
                    .division = cmbdivision.Text
                    .ipono = Trim(txtipono.Text)
                    .basedon = Trim(cmbdate.Text)
                    If Not cmbdate.SelectedIndex = 2 Then
                        .fromdt = Trim(DtpFrom.Text)
                        .todt = Trim(DtpTo.Text)
                    End If
                    .closed = Trim(cmbclosed.Text)
                    .cancelled = Trim(cmbcancelled.Text)
                    .reportclassify = Trim(cmbclassify.Text)
                End With
                ' The group caption on the status form is the chosen cut-process name followed by
                ' " Details ".
                ss.group1.Text = Trim(cboCutProcess.Text) & " Details "
                ss.Text = "Overall Status"
                ss.WindowState = FormWindowState.Maximized
                ss.Show()
            ElseIf Me.Tag = "TRACKSTATUS" Then
                ' The track-status DataSet is named "Track", accepted and handed over through the
                ' Tag of a new tracking form, with its own set of header details.
                Dim TrackStatus As New frmTandATracking
                If ds.Tables(0).Rows.Count < 1 Then
                    MsgBox("Record Not Found")
                    Exit Function
                End If
                ds.DataSetName = "Track"
                ds.AcceptChanges()
                TrackStatus.Tag = ds
                ovs = New OverallStatusHeaderDetails
                With ovs
                    .Buyer = Trim(TxtBuyer.Text)
                    .season = Trim(txtseason.Text)
                    .style = Trim(txtstyle.Text)
                    .division = cmbdivision.Text
                    .CPGroup = Trim(txtTAGroup.Text)
                    .ipono = Trim(txtipono.Text)
                    .User = Trim(tbUser.Text)
                    .TrackName = Trim(txtTaskName.Text)
                    .TrackNo = Trim(txttrackNo.Text)
                    .basedon = Trim(cmbdate.Text)
                    If Not cmbdate.SelectedIndex = 2 Then
                        .fromdt = Trim(DtpFrom.Text)
                        .todt = Trim(DtpTo.Text)
                    End If
                End With
                TrackStatus.Text = "Critical Path Status"
                TrackStatus.WindowState = FormWindowState.Maximized
                TrackStatus.Show()
                ' DoEvents lets the new maximized form paint before Report returns.
                System.Windows.Forms.Application.DoEvents()
            End If
            ' RptStr is assigned only for G, FOB and RECANCEL. In the two form-based modes it
            ' stays Nothing, and VB's "=" treats Nothing as equal to "", so the function ends
            ' here. An HTML builder that caught an error also returns "" and stops here.
            If RptStr = "" Then Exit Function
            ' Every run overwrites the same Report.html under the common application data folder;
            ' frmReports then navigates to that file.
            IO.File.WriteAllText(Application.CommonAppDataPath & "\Report.html", RptStr)
            Dim RepFrm As New frmReports
            RepFrm.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            RepFrm.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Function

    ''' <summary>
    ''' Builds the style-wise garment description page. Table 0 gives one row per style and garment
    ''' description, and table 1 supplies the IPO numbers matched on both. The style cell is left
    ''' blank when it equals the previous row's style, so a style shows once only when its rows
    ''' arrive next to each other.
    ''' </summary>
    Function GarmentReport(ByVal ds As DataSet) As String
        Try
            Dim retstr As String = ""

            retstr = ""
            retstr = "<HTML><BODY>"
            retstr = retstr & "<h4 align = center>" & gblCompDet.Company.ToUpper & "</h4>"
            retstr = retstr & "<h5 align = center>" & "Stylewise-Garment Description".ToUpper & "</h5>"
            retstr = retstr & headings()
            Dim AllRowCount As Integer = ds.Tables(1).Rows.Count
            retstr = retstr & "<Table  border = 1 bordercolorlight = gray bordercolordark = white cellspacing = 0>"
            retstr = retstr & "<TR bordercolordark=White  bordercolorlight=Gray>"
            retstr = retstr & "<TD align=center><font face=verdana size=2><B>Slno</B></font></TD>"
            retstr = retstr & "<TD align=center><font face=verdana size=2><B>Style #</B></font></TD>"
            retstr = retstr & "<TD align=center><font face=verdana size=2><B>Garment Desc</B></font></TD>"
            retstr = retstr & "<TD align=center><font face=verdana size=2><B>IPO's</B></font></TD>"
            retstr = retstr & "</TR>"
            Dim i As Integer = 1
            Dim style As String = ""
            For Each dw As DataRow In ds.Tables(0).Rows
                Dim xrate As Double = 0.0
                retstr = retstr & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray>"
                retstr = retstr & "<TD align=Left><font face=verdana size=2>" & i.ToString & "&nbsp;</font></TD>"
                ' The last shown style is kept in "style" to decide whether this row opens a new
                ' style group.
                If style <> Trim(dw("Style")) Then
                    retstr = retstr & "<TD align=Left><font face=verdana size=2>" & Trim(dw("Style")) & "&nbsp;</font></TD>"
                    style = Trim(dw("Style"))
                Else
                    retstr = retstr & "<TD align=Left><font face=verdana size=2>" & "&nbsp;</font></TD>"
                End If
                retstr = retstr & "<TD align=Left><font face=verdana size=2>" & Trim(dw("GarmentDesc")) & "&nbsp;</font></TD>"

                ' Quotes are doubled because DataTable.Select parses the filter as an expression
                ' with quoted string literals.
                Dim rows As DataRow() = ds.Tables(1).Select("Style='" & Trim(dw("Style")).Replace("'", "''") & "' and GarmentDesc='" & Trim(dw("GarmentDesc")).Replace("'", "''") & "'")
                Dim ipo As String = ""
                ' Collects the IPO numbers of the matching detail rows into one comma-separated
                ' cell. A number is skipped when it is already found in the list, and both sides
                ' are wrapped in ", " so the whole number is compared. The last row is added
                ' without a trailing separator.
                For r As Integer = 0 To rows.Length - 1
                    If r = 0 Then
                        ipo = rows(r)("IPono").ToString
                    End If
                    If r = rows.Length - 1 Then
                        If InStr(", " & ipo & ", ", ", " & rows(r)("IPono").ToString & ", ") <= 0 Then
                            ipo = ipo & rows(r)("IPono").ToString
                        End If
                    Else
                        If InStr(", " & ipo & ", ", ", " & rows(r)("IPono").ToString & ", ") <= 0 Then
                            ipo = ipo & rows(r)("IPono").ToString & ", "
                        End If
                    End If
                Next

                retstr = retstr & "<TD align=Left><font face=verdana size=2>" & ipo & "&nbsp;</font></TD>"

                retstr = retstr & "</TR>"
                i = i + 1
            Next
            retstr = retstr & "</Table>"
            ' The footer names the logged-in user from gblUserName.
            retstr = retstr & "<p align = Left><font face=verdana size=2><b>Prepared by:</b>" & gblUserName & "</font></h4></p>"
            retstr = retstr & "</BODY></HTML>"
            Return retstr
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Builds the filter summary table shown above each HTML report. Buyer and season lines appear
    ''' only when an id is chosen, and the style line only when there is style text. Division always
    ''' appears, as "All" when the item data is 0. The date line always appears, with the current
    ''' basis text and the picker values, even when the basis is "None". Closed and cancelled appear
    ''' as All, Yes or No by index.
    ''' </summary>
    Function headings() As String
        Dim strs As String = ""
        strs = strs & "<table border=0>"
        If Val(TxtBuyer.Tag) > 0 Then
            strs = strs & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray>"
            strs = strs & "<TD align = Left><font face=verdana size=2><B>Buyer</B></Font></TD><TD align=left><font face=verdana size=2>: " & Trim(TxtBuyer.Text) & "</Font></TD>"
            strs = strs & "</TR>"
        End If
        If Val(txtseason.Tag) > 0 Then
            strs = strs & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strs = strs & "<TD align = Left><font face=verdana size=2><B>Season</B></Font></TD><TD align=left><font face=verdana size=2>: " & Trim(txtseason.Text) & "</Font></TD>"
            strs = strs & "</TR>"
        End If
        If Not Trim(txtstyle.Text) = "" Then
            strs = strs & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strs = strs & "<TD align = Left><font face=verdana size=2><B>Style</B></Font></TD><TD align=left><font face=verdana size=2>: " & Trim(txtstyle.Text) & "</Font></TD>"
            strs = strs & "</TR>"
        End If
        If VB6.GetItemData(cmbdivision, cmbdivision.SelectedIndex) > 0 Then
            strs = strs & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strs = strs & "<TD align = Left><font face=verdana size=2><B>Division</B></Font></TD><TD align=left><font face=verdana size=2>: " & Trim(cmbdivision.Text) & "</Font></TD>"
            strs = strs & "</TR>"
        Else
            strs = strs & "<TR bordercolordark=White  bordercolorlight=Gray>"
            strs = strs & "<TD align = Left><font face=verdana size=2><B>Division</B></Font></TD><TD align=left><font face=verdana size=2>: All </Font></TD>"
            strs = strs & "</TR>"
        End If
        strs = strs & "<TR bordercolordark=White  bordercolorlight=Gray>"
        strs = strs & "<TD align = Left><font face=verdana size=2><B>" & cmbdate.Text & "</B></Font></TD><TD align=left><font face=verdana size=2>: " & Trim(DtpFrom.Text) & " To " & Trim(DtpTo.Text) & "</Font></TD>"
        strs = strs & "</TR>"
        Select Case cmbclosed.SelectedIndex
            Case 0
                strs = strs & "<TR bordercolordark=White  bordercolorlight=Gray>"
                strs = strs & "<TD align = Left><font face=verdana size=2><B>Closed</B></Font></TD><TD align=left><font face=verdana size=2>:All</Font></TD>"
                strs = strs & "</TR>"
            Case 1
                strs = strs & "<TR bordercolordark=White  bordercolorlight=Gray>"
                strs = strs & "<TD align = Left><font face=verdana size=2><B>Closed</B></Font></TD><TD align=left><font face=verdana size=2>:Yes</Font></TD>"
                strs = strs & "</TR>"
            Case 2
                strs = strs & "<TR bordercolordark=White  bordercolorlight=Gray>"
                strs = strs & "<TD align = Left><font face=verdana size=2><B>Closed</B></Font></TD><TD align=left><font face=verdana size=2>:No</Font></TD>"
                strs = strs & "</TR>"
        End Select
        Select Case cmbcancelled.SelectedIndex
            Case 0
                strs = strs & "<TR bordercolordark=White  bordercolorlight=Gray>"
                strs = strs & "<TD align = Left><font face=verdana size=2><B>Cancelled</B></Font></TD><TD align=left><font face=verdana size=2>:All</Font></TD>"
                strs = strs & "</TR>"
            Case 1
                strs = strs & "<TR bordercolordark=White  bordercolorlight=Gray>"
                strs = strs & "<TD align = Left><font face=verdana size=2><B>Cancelled</B></Font></TD><TD align=left><font face=verdana size=2>:Yes</Font></TD>"
                strs = strs & "</TR>"
            Case 2
                strs = strs & "<TR bordercolordark=White  bordercolorlight=Gray>"
                strs = strs & "<TD align = Left><font face=verdana size=2><B>Cancelled</B></Font></TD><TD align=left><font face=verdana size=2>:No</Font></TD>"
                strs = strs & "</TR>"
        End Select

        strs = strs & "</Table>"
        Return strs
    End Function

    ''' <summary>
    ''' Builds the style-wise FOB page: one row per style and rate from table 0, with the IPO
    ''' numbers from table 1 rows that have the same style and rate. Rate is compared as text in the
    ''' Select filter.
    ''' </summary>
    Function FOBReport(ByVal ds As DataSet) As String
        Try
            Dim retstr As String = ""
            retstr = ""
            retstr = "<HTML><BODY>"
            retstr = retstr & "<h4 align = center>" & gblCompDet.Company.ToUpper & "</h4>"
            retstr = retstr & "<h5 align = center>" & "Stylewise-FOB Report".ToUpper & "</h5>"
            retstr = retstr & headings()

            Dim AllRowCount As Integer = ds.Tables(1).Rows.Count
            retstr = retstr & "<Table  border = 1 bordercolorlight = gray bordercolordark = white cellspacing = 0>"
            retstr = retstr & "<TR bordercolordark=White  bordercolorlight=Gray>"
            retstr = retstr & "<TD align=center><font face=verdana size=2><B>Slno</B></font></TD>"
            retstr = retstr & "<TD align=center><font face=verdana size=2><B>Style #</B></font></TD>"
            retstr = retstr & "<TD align=center><font face=verdana size=2><B>FOB</B></font></TD>"
            retstr = retstr & "<TD align=center><font face=verdana size=2><B>IPO's</B></font></TD>"
            retstr = retstr & "</TR>"
            Dim i As Integer = 1
            For Each dw As DataRow In ds.Tables(0).Rows

                Dim xfob As Double = 0.0

                retstr = retstr & "<TR bordercolordark=White  bordercolorlight=Gray>"
                retstr = retstr & "<TD align=Left><font face=verdana size=2>" & i.ToString & "&nbsp;</font></TD>"
                retstr = retstr & "<TD align=Left><font face=verdana size=2>" & Trim(dw("Style")) & "&nbsp;</font></TD>"
                retstr = retstr & "<TD align=Left><font face=verdana size=2>" & Trim(dw("Rate")) & "&nbsp;</font></TD>"

                Dim rows As DataRow() = ds.Tables(1).Select("Style='" & Trim(dw("Style")) & "' and Rate='" & Trim(dw("Rate")) & "'")
                Dim ipo As String = ""
                ' The first matching row starts the list; each later number is added only when the
                ' list text does not already contain it, and the last one is added without a
                ' trailing separator.
                For r As Integer = 0 To rows.Length - 1
                    If r = 0 Then
                        ipo = rows(r)("IPono").ToString
                    End If
                    If r = rows.Length - 1 Then
                        If InStr(ipo, rows(r)("IPono").ToString) <= 0 Then
                            ipo = ipo & rows(r)("IPono").ToString
                        End If
                    Else
                        If InStr(ipo, rows(r)("IPono").ToString) <= 0 Then
                            ipo = ipo & rows(r)("IPono").ToString & ", "
                        End If
                    End If
                Next

                retstr = retstr & "<TD align=Left><font face=verdana size=2>" & ipo.ToString & "&nbsp;</font></TD>"
                retstr = retstr & "</TR>"
                i = i + 1
            Next
            retstr = retstr & "</Table>"
            retstr = retstr & "<p align = Left><font face=verdana size=2><b>Prepared by:</b>" & gblUserName & "</font></h4></p>"
            retstr = retstr & "</BODY></HTML>"
            Return retstr
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Builds the reconciliation page from table 0, whose columns are col, OrderQty, ShipQty and
    ''' ShipPer. The first data column is titled with the current classification text, such as Style
    ''' or Season.
    ''' </summary>
    Function RECANCELReport(ByVal ds As DataSet) As String
        Try
            Dim retstr As String = ""
            retstr = ""
            retstr = "<HTML><BODY>"
            retstr = retstr & "<h4 align = center>" & gblCompDet.Company.ToUpper & "</h4>"
            retstr = retstr & "<h5 align = center>" & "Export Reconciliation Report".ToUpper & "(" & cmbclassify.Text & ")</h5>"
            retstr = retstr & headings()
            retstr = retstr & "<Table  border = 1 bordercolorlight = gray bordercolordark = white cellspacing = 0>"
            retstr = retstr & "<TR bordercolordark=White  bordercolorlight=Gray>"
            retstr = retstr & "<TD align=center><font face=verdana size=2><B>Slno</B></font></TD>"
            retstr = retstr & "<TD align=center><font face=verdana size=2><B>" & cmbclassify.Text & "</B></font></TD>"
            retstr = retstr & "<TD align=center><font face=verdana size=2><B>Order Qty</B></font></TD>"
            retstr = retstr & "<TD align=center><font face=verdana size=2><B>Shipped Qty</B></font></TD>"
            retstr = retstr & "<TD align=center><font face=verdana size=2><B>Shipped(%)</B></font></TD>"
            retstr = retstr & "<TD align=center><font face=verdana size=2><B>Rejected(%)</B></font></TD>"
            retstr = retstr & "</TR>"
            Dim i As Integer = 1
            Dim Rows As DataRow()
            For Each dr As DataRow In ds.Tables(0).Rows

                Dim RejectionShipment As Double
                Dim sa As Double = 0.0

                retstr = retstr & "<TR bordercolordark=White  bordercolorlight=Gray>"
                retstr = retstr & "<TD align=Left><font face=verdana size=2>" & i.ToString & "&nbsp;</font></TD>"
                retstr = retstr & "<TD align=Left><font face=verdana size=2>" & Trim(dr("col")) & "&nbsp;</font></TD>"
                retstr = retstr & "<TD align=Left><font face=verdana size=2>" & Val(dr("OrderQty")).ToString & "&nbsp;</font></TD>"
                retstr = retstr & "<TD align=Left><font face=verdana size=2>" & Val(dr("ShipQty")).ToString & "&nbsp;</font></TD>"
                ' "#0.00" always shows two decimals and at least one whole digit, so 0.5 prints as
                ' "0.50".
                retstr = retstr & "<TD align=Left><font face=verdana size=2>" & Format(Val(dr("ShipPer")), "#0.00") & "&nbsp;</font></TD>"
                ' Rejected percent is what remains of 100 after the shipped percent, floored at
                ' zero: ShipPer 92.5 gives 7.50, and ShipPer 104 gives 0.00 instead of a negative
                ' value.
                If Val(dr("ShipPer")) > 100 Then
                    RejectionShipment = 0.0
                Else
                    RejectionShipment = 100.0 - Val(dr("ShipPer"))
                End If
                retstr = retstr & "<TD align=Left><font face=verdana size=2>" & Format(RejectionShipment, "#0.00") & "&nbsp;</font></TD>"
                retstr = retstr & "</TR>"
                i = i + 1
            Next
            retstr = retstr & "</Table>"
            retstr = retstr & "<p align = Left><font face=verdana size=2><b>Prepared by:</b>" & gblUserName & "</font></h4></p>"
            retstr = retstr & "</BODY></HTML>"
            Return retstr
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' F2 opens the buyer lookup only while no buyer id is held; emptying the box clears the id in
    ''' KeyUp, so F2 works again.
    ''' </summary>
    Private Sub TxtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyDown
        If e.KeyCode = Keys.F2 And Val(TxtBuyer.Tag) = 0 Then
            BuyerHelp()
        End If
    End Sub

    ''' <summary>
    ''' On a confirmed pick, the buyer name goes to the Text and its id to the Tag, which Report and
    ''' the other lookups use to filter.
    ''' </summary>
    Private Sub BuyerHelp()
        Dim str As New clsGblSearch
        Dim obj As clsGblSearch.BuyerType
        obj = str.BuyerHelp(Trim(TxtBuyer.Text), True, 0)
        If Not obj.Ret Then Exit Sub

        TxtBuyer.Text = obj.Buyer
        TxtBuyer.Tag = obj.BuyerId

    End Sub

    ''' <summary>
    ''' Fills the division combo with "All" at index 0 (item data 0) and then each division, with
    ''' its Divid as item data. The counter i follows the item's position, so SetItemData pairs each
    ''' name with its own id. Any early exit leaves the combo empty.
    ''' </summary>
    Private Sub DivisionLoad()
        Try
            Dim SqlStr As String
            SqlStr = "select Divid,Division from tbldivmst order by Division"
            Dim ds As New DataSet
            ds = ExecuteQuery(SqlStr)
            If ds Is Nothing Then Exit Sub
            If ds.Tables.Count < 1 Then Exit Sub
            If ds.Tables(0).Rows.Count < 1 Then Exit Sub
            Dim i As Integer = 1
            cmbdivision.Items.Add("All")
            VB6.SetItemData(cmbdivision, 0, 0)
            For Each dr As DataRow In ds.Tables(0).Rows
                cmbdivision.Items.Add(Trim(dr("Division")))
                VB6.SetItemData(cmbdivision, i, Val(dr("Divid")))
                i = i + 1
            Next
            cmbdivision.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtseason_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If txtseason.Text.Length = 0 Then txtseason.Tag = 0
    End Sub

    ''' <summary>
    ''' Keeps the buyer id in step with the text: blank text removes the id, so Report falls back to
    ''' the user's buyer list.
    ''' </summary>
    Private Sub TxtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyer.KeyUp
        If Trim(TxtBuyer.Text) = "" Then
            TxtBuyer.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Older season lookup that stores the picked season name and its numeric id.
    ''' </summary>
    Private Sub SeasonHelp()

        Dim obj As clsGblSearch.SeasonType
        Dim str As Object = New clsGblSearch
        obj = str.SeasonMaster(Trim(txtseason.Text))
        If Not obj.Ret Then Exit Sub
        txtseason.Text = Trim(obj.Season)
        txtseason.Tag = Val(obj.SeasonId)

    End Sub
    ''' <summary>
    ''' The season link opens the lookup only when no season id is held yet.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        If Val(txtseason.Tag) = 0 Then SeasonHelpNew()

    End Sub

    Private Sub txtseason_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If Len(txtseason.Text) = 0 Then
            txtseason.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Multi-select style lookup over tblorderdtl, narrowed by the chosen buyer and season. The
    ''' Text gets a plain comma list for display, and the Tag gets a quoted list for the SQL IN
    ''' clause. For example, the picks A1 and B'2 give Text "A1,B'2" and Tag "'A1','B''2'".
    ''' </summary>
    Public Function stylehelp()
        Dim strString As String
        strString = " 1=1 "
        Dim obj As New clsGblSearch.GeneralDistinctHlpMulti
        If Val(TxtBuyer.Tag) > 0 Then
            strString = strString & " and BuyerId=" & Val(TxtBuyer.Tag)
        End If
        If Val(txtseason.Tag) > 0 Then
            strString = strString & " and F_SeasonId=" & Val(txtseason.Tag)
        End If
        obj = ObjHelp.GeneralDistinctHelpMulti("Style", "Style", "tblorderdtl", strString, Trim(txtstyle.Text))
        If obj.Ret Then
            txtstyle.Text = obj.RetVal(0)
            txtstyle.Tag = "'" & Convert.ToString(obj.RetVal(0)).Replace("'", "''") & "'"
            For i As Integer = 1 To UBound(obj.RetVal)
                txtstyle.Text = txtstyle.Text & "," & obj.RetVal(i)
                txtstyle.Tag = txtstyle.Tag & ",'" & Convert.ToString(obj.RetVal(i)).Replace("'", "''") & "'"
            Next
        End If
        obj = Nothing

    End Function

    ''' <summary>
    ''' Season lookup over QryBookedOrders that skips empty season names and narrows to the chosen
    ''' buyer. The search starts from the typed text, and the picked name and id fill the Text and
    ''' Tag.
    ''' </summary>
    Public Function SeasonHelpNew()
        ReDim StrFldName(2), StrFldCap(2)
        Dim obj As New clsGblSearch.GeneralDistinctHlp
        StrFldName(0) = "Season"
        StrFldName(1) = "SeasonId"

        StrFldCap(0) = "Season"
        StrFldCap(1) = "Seasonid"
        Dim StrCond As String = ""

        StrCond = "len(Season)>0"
        If Val(TxtBuyer.Tag) > 0 Then
            StrCond = StrCond & " and BuyerId=" & Val(TxtBuyer.Tag)
        End If
        obj = ObjHelp.GeneralDistinctHelpID("Season", "Season,SeasonId", StrFldName, StrFldCap, "QryBookedOrders", StrCond, Trim(txtseason.Text))
        If obj.Ret Then
            txtseason.Text = obj.RetVal
            txtseason.Tag = obj.RetValID
        End If
        obj = Nothing
    End Function

    Private Sub llblseason_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        SeasonHelpNew()
    End Sub

    ''' <summary>
    ''' F2 always opens the season lookup; Enter opens it only without an id; Backspace drops the
    ''' id, so the next Enter opens the lookup again even though the text is kept.
    ''' </summary>
    Private Sub txtseason_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtseason.KeyDown
        If e.KeyCode = Keys.F2 Then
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
    ''' F2 opens the style lookup, and Enter opens it only on an empty box. Backspace clears both
    ''' the text and the quoted list, so a style selection is replaced as a whole rather than
    ''' edited.
    ''' </summary>
    Private Sub txtstyle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtstyle.KeyDown
        If e.KeyCode = Keys.F2 Then
            stylehelp()
        ElseIf e.KeyCode = Keys.Enter Then
            If Trim(txtstyle.Text) = "" Then stylehelp()
        ElseIf e.KeyCode = Keys.Back Then
            txtstyle.Tag = ""
            txtstyle.Text = ""
        End If
    End Sub

    Private Sub lblstyle_LinkClicked_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblstyle.LinkClicked
        stylehelp()

    End Sub

    Private Sub LlblBuyer_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LlblBuyer.LinkClicked
        BuyerHelp()
    End Sub

    ''' <summary>
    ''' The IPO lookup needs a company name first, because the company id narrows the list.
    ''' </summary>
    Private Sub lblipono_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblipono.LinkClicked
        If Trim(txtCompany.Text) = String.Empty Then
            MsgBox("Please Select Company", MsgBoxStyle.Information, Me.Text)
            txtCompany.Focus()
            Exit Sub
        End If
        TAOrderIdHelp()

    End Sub

    ''' <summary>
    ''' Multi-select IPO lookup narrowed by buyer, season and company. Each returned list is joined
    ''' with commas, and the trailing comma is trimmed. The IPO list fills both the Text and the
    ''' Tag, the order ids go to lblipono.Tag, and the styles fill txtstyle as a plain list (Text)
    ''' and a quoted list (Tag).
    ''' </summary>
    Private Sub TAOrderIdHelp()

        ' A non-zero Val of the Tag converts to True, so the lookup does not reopen while IPOs are
        ' held; Backspace or emptying the box resets the Tag.
        If Val(txtipono.Tag) Then Exit Sub
        Dim obj As New Target.WovenServ.WovenService
        Dim retstr As String
        Dim xmldoc As New Xml.XmlDocument
        Dim clsGbl As New clsGblSearch
        Dim strs As String
        Dim IpoNos, sNos, Style, OrderId, BuyerId, Buyer As String
        Dim IpoNo, BuyerID1, OrderID1 As Integer
        Dim objhelp As clsGblSearch.TAIPONOMulti
        strs = ""
        If Val(TxtBuyer.Tag) <> 0 Then
            strs = strs & " And B.BuyerID=" & Val(TxtBuyer.Tag)
        End If
        If Val(txtseason.Tag) <> 0 Then
            strs = strs & " And H.F_SeasonId=" & Val(txtseason.Tag)
        End If
        If Val(txtCompany.Tag) <> 0 And Trim(txtCompany.Text) <> String.Empty Then
            strs = strs & " And H.CompanyId=" & Val(txtCompany.Tag)
        End If

        objhelp = clsGbl.TAIPOMultiHelp(Trim(txtipono.Text), strs, True, True, True, 1)
        If objhelp.Ret Then
            IpoNos = ""
            sNos = ""
            Style = ""
            OrderId = ""
            BuyerId = ""
            For Each IpoNo In objhelp.Ipono
                IpoNos = IpoNos & IpoNo.ToString & ","
            Next
            For Each Style1 As String In objhelp.Style
                Style = Style & "'" & Style1.ToString.Replace("'", "''") & "',"
            Next
            For Each SNo As String In objhelp.Style
                sNos = sNos & SNo.ToString & ","
            Next
            ' Each pass overwrites the buyer text, so the buyer of the last returned item is kept;
            ' the buyer Tag is not changed here.
            For Each Buyer1 As String In objhelp.Buyer
                TxtBuyer.Text = Buyer1.ToString
            Next
            For Each BuyerID1 In objhelp.BuyerID
                BuyerId = BuyerId & BuyerID1.ToString & ","
            Next
            For Each OrderID1 In objhelp.OrderID
                OrderId = OrderId & OrderID1.ToString & ","
            Next

            If IpoNos.EndsWith(",") Then IpoNos = IpoNos.Substring(0, IpoNos.Length - 1)
            If sNos.EndsWith(",") Then sNos = sNos.Substring(0, sNos.Length - 1)
            If Style.EndsWith(",") Then Style = Style.Substring(0, Style.Length - 1)
            If BuyerId.EndsWith(",") Then BuyerId = BuyerId.Substring(0, BuyerId.Length - 1)
            If OrderId.EndsWith(",") Then OrderId = OrderId.Substring(0, OrderId.Length - 1)
            txtipono.Text = IpoNos
            txtipono.Tag = IpoNos
            lblipono.Tag = OrderId
            txtstyle.Text = sNos
            txtstyle.Tag = Style
        End If
    End Sub

    ''' <summary>
    ''' Simpler IPO lookup narrowed by buyer and season; it puts the comma-joined IPO numbers into
    ''' both the Text and the Tag.
    ''' </summary>
    Private Sub OrderIdHelp()

        If Val(txtipono.Tag) Then Exit Sub
        Dim clsGbl As New clsGblSearch
        Dim objhelp As clsGblSearch.IPONOMulti
        Dim ipos As String
        Dim ipo As Integer

        Dim Cond As String = ""
        If Val(TxtBuyer.Tag) <> 0 Then
            Cond = Cond & " And BuyerID=" & Val(TxtBuyer.Tag)
        End If
        If Val(txtseason.Tag) <> 0 Then
            Cond = Cond & " And SeasonId=" & Val(txtseason.Tag)
        End If

        objhelp = clsGbl.IPOHelpMulti(Trim(txtipono.Text), Cond, False, False, False)
        If objhelp.Ret Then
            ipos = ""
            For Each ipo In objhelp.Ipono
                ipos = ipos & ipo.ToString & ","
            Next
            If ipos.EndsWith(",") Then ipos = ipos.Substring(0, ipos.Length - 1)
            txtipono.Text = ipos
            txtipono.Tag = ipos
        End If
    End Sub
    ''' <summary>
    ''' F2 opens the critical-path IPO lookup; Backspace sets the Tag to 0, so the lookup can open
    ''' again while text remains.
    ''' </summary>
    Private Sub txtipono_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtipono.KeyDown
        If e.KeyCode = Keys.F2 Then
            TAOrderIdHelp()
        ElseIf e.KeyCode = Keys.Back Then
            txtipono.Tag = 0
        End If
    End Sub

    Private Sub txtipono_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtipono.TextChanged

    End Sub

    ''' <summary>
    ''' An empty IPO box clears the Tag, which removes the IPO clause in Report.
    ''' </summary>
    Private Sub txtipono_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtipono.KeyUp
        If Len(txtipono.Text) = 0 Then
            txtipono.Tag = ""

        End If

    End Sub

    Private Sub lblQtyUnit_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblQtyUnit.LinkClicked
        If Len(TxtQtyUnit.Text) = 0 Then UnitHelp()

    End Sub

    ''' <summary>
    ''' Multi-select unit lookup over QryBookedOrders, narrowed by buyer and season, with no
    ''' starting text. Like the style lookup, it fills the Text with a plain list and the Tag with a
    ''' quoted list for the IN clause.
    ''' </summary>
    Public Sub UnitHelp()
        Dim clsGbl As New clsGblSearch
        Dim Obj As New clsGblSearch.GeneralDistinctHlpMulti
        Dim Cond As String

        Cond = "len(Unit)>0"
        If Val(TxtBuyer.Tag) > 0 Then
            Cond = Cond & " and BuyerId=" & Val(TxtBuyer.Tag)
        End If
        If Val(txtseason.Tag) > 0 Then
            Cond = Cond & " and SeasonId=" & Val(txtseason.Tag)
        End If
        Obj = clsGbl.GeneralDistinctHelpMulti("Unit", "Unit", "QryBookedOrders", Cond, "")

        If Obj.Ret Then
            TxtQtyUnit.Text = Obj.RetVal(0)
            TxtQtyUnit.Tag = "'" & Convert.ToString(Obj.RetVal(0)).Replace("'", "''") & "'"
            For i As Integer = 1 To UBound(Obj.RetVal)
                TxtQtyUnit.Text = TxtQtyUnit.Text & "," & Obj.RetVal(i)
                TxtQtyUnit.Tag = TxtQtyUnit.Tag & ",'" & Convert.ToString(Obj.RetVal(i)).Replace("'", "''") & "'"
            Next
        End If
        Obj = Nothing
    End Sub

    Private Sub lblCutProc_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblCutProc.LinkClicked

    End Sub

    ''' <summary>
    ''' Any key pressed while the unit box is empty opens the lookup, so units are chosen from the
    ''' list rather than typed.
    ''' </summary>
    Private Sub TxtQtyUnit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQtyUnit.KeyDown
        If Len(TxtQtyUnit.Text) = 0 Then UnitHelp()
    End Sub

    Private Sub llbUser_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbUser.LinkClicked
        UserHelp()
    End Sub

    ''' <summary>
    ''' On a confirmed pick, the user name and id fill tbUser; Report filters TU.UserID only when
    ''' that id is above zero.
    ''' </summary>
    Private Sub UserHelp()
        Dim obj As clsGblSearch.UsersType
        Dim str As New clsGblSearch
        obj = str.UsersHelp(Trim(tbUser.Text), 2, "Y", "Users Help")
        If Not obj.Ret Then Exit Sub
        tbUser.Text = obj.UserName
        tbUser.Tag = obj.userid
    End Sub

    Private Sub lbltrackno_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbltrackno.LinkClicked
        TAHelp()
    End Sub

    ''' <summary>
    ''' Lists critical-path headers for choosing a track number. The column arrays and HelpQry are
    ''' filled before frmHelp is created and populated, and the chosen row is read back from HelpDT.
    ''' </summary>
    Public Sub TAHelp()
        StrColName = New Object(6) {}
        StrColCap = New Object(6) {}
        StrColWidth = New Object(6) {}
        ' The seven column entries follow the seven select columns in order; BuyerId has width 0
        ' so it is kept in the row without taking space.
        StrColName(0) = "TANO" : StrColCap(0) = "CP. No" : StrColWidth(0) = 60
        StrColName(1) = "TADt" : StrColCap(1) = "CP.DATE" : StrColWidth(1) = 80
        StrColName(2) = "Company" : StrColCap(2) = "Company" : StrColWidth(2) = 100
        StrColName(3) = "Buyer" : StrColCap(3) = "Buyer" : StrColWidth(3) = 150
        StrColName(4) = "OrderNo" : StrColCap(4) = "Order No" : StrColWidth(4) = 100

        StrColName(5) = "Style" : StrColCap(5) = "Style" : StrColWidth(5) = 100
        StrColName(6) = "BuyerId" : StrColCap(6) = "BuyerId" : StrColWidth(6) = 0

        Dim frm As frmHelp
        Dim cond As String = ""
        Dim rslt As DialogResult
        ' The list is narrowed by the buyer id, the first IPO number in the box (Val of "101,102"
        ' is 101) and the template name.
        If Val(TxtBuyer.Tag) <> 0 Then
            cond = cond & " And C.BuyerID=" & Val(TxtBuyer.Tag)
        End If
        If Val(txtipono.Text) <> 0 Then
            cond = cond & " And A.Ipono=" & Val(txtipono.Text)
        End If

        If Len(TxtTATemplate.Text) > 0 Then
            cond = cond & " And A.Template_Type='" & Trim(TxtTATemplate.Text).Replace("'", "''") & "'"

        End If
        ' Convert style 103 shows the date as dd/mm/yyyy, and the newest numbers come first.
        HelpQry = " Select a.TANo ,Convert(varchar(10),a.TADt,103) ,b.cOMPANY , c.Buyer ,a.OrderNo ,a.Style,C.BuyerId     From tblcphdr A ,tblcompANYmst  B, tblbuyermst  C  where  B.Companyid = A.CompanyID and A.BuyerID = C.BuyerID " & cond & " ORDER BY a.tano DESC "
        frm = New frmHelp
        If frm.PopulateControls(1, "CP.No Description", 1, "", True) Then
            rslt = frm.ShowDialog()
            ' Not binds tighter than Or, so any result other than OK leaves without touching the
            ' fields.
            If Not rslt = System.Windows.Forms.DialogResult.OK Or rslt = DialogResult.None Then
                Exit Sub
            End If
        End If
        ' The first chosen row fills the track number, the buyer name and id, the IPO text and the
        ' style, with a quoted style Tag ready for the IN clause.
        If HelpDT.Rows.Count <> 0 Then
            txttrackNo.Text = HelpDT.Rows(0)("TANO")
            TxtBuyer.Text = HelpDT.Rows(0)("Buyer")
            TxtBuyer.Tag = HelpDT.Rows(0)("BuyerId")
            txtipono.Text = HelpDT.Rows(0)("OrderNo")
            txtstyle.Text = HelpDT.Rows(0)("Style")
            txtstyle.Tag = "'" + Convert.ToString(HelpDT.Rows(0)("Style")).Replace("'", "''") + "'"
        End If
    End Sub

    Private Sub lilblTaskName_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lilblTaskName.LinkClicked
        ' The task link opens the lookup only while no task ids are held.
        If Val(txtTaskName.Tag) = 0 Then TaskHelp()

    End Sub


    ''' <summary>
    ''' Multi-select task lookup that requires a group or template first. The chosen names are
    ''' joined into the Text, and the ids into the Tag, which Report places in the TD.TrackID IN
    ''' clause.
    ''' </summary>
    Private Sub TaskHelp()
        Dim obj As clsGblSearch.TrackMulti
        Dim StrCond As String
        Dim strs1 As String
        Dim strs2 As String
        Dim Count As String

        ' Val of an id list such as "3,7" is 3, so the lookup stays closed while any ids are held,
        ' until the Tag is emptied as Clear does.
        If Val(txtTaskName.Tag) <> 0 Then Exit Sub
        If Len(TxtTATemplate.Text) = 0 And Len(txtTAGroup.Text) = 0 Then
            MsgBox("Select Critical Path Group or Template", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        Dim obj1 As New clsGblSearch
        StrCond = ""
        obj = obj1.TrackHelpMulti(Trim(txtTaskName.Text), "", False, False, False, 1, "", "")
        If obj.Ret Then
            strs1 = ""
            strs2 = ""
            For Each Task1 As String In obj.TrackName
                strs1 = strs1 & Task1.ToString & ","
            Next
            For Each Count In obj.TrackId
                strs2 = strs2 & Count.ToString & ","
            Next
            If strs1.EndsWith(",") Then strs1 = strs1.Substring(0, strs1.Length - 1)
            If strs2.EndsWith(",") Then strs2 = strs2.Substring(0, strs2.Length - 1)

            txtTaskName.Text = strs1
            txtTaskName.Tag = strs2
        End If
    End Sub

    Private Sub Panel4_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel4.Paint

    End Sub

    ''' <summary>
    ''' The template lookup runs only when the company box has text.
    ''' </summary>
    Private Sub lblTATemplate_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblTATemplate.LinkClicked
        If txtCompany.Text = String.Empty Then
            MsgBox("Please Select Ipono", MsgBoxStyle.Information, Me.Text)
            txtCompany.Focus()
            Exit Sub
        End If
        TrackTemplateRetrive()

    End Sub

    ''' <summary>
    ''' Lists the distinct template types found in critical-path headers. When a group is entered, a
    ''' join to tblTrackAssign narrows the list to that group's types. The first column of the
    ''' chosen row becomes the template text.
    ''' </summary>
    Public Sub TrackTemplateRetrive(Optional ByVal StartingWith As String = "")
        StrColName = New Object(1) {}
        StrColCap = New Object(1) {}
        StrColWidth = New Object(1) {}
        Dim frm As New frmHelp
        StrColName(0) = "Template" : StrColCap(0) = "Template" : StrColWidth(0) = 120
        StrColName(1) = "TemplateGroup" : StrColCap(1) = "TemplateGroup" : StrColWidth(1) = 120

        HelpQry = "select distinct Template_Type from tblCPhdr "
        If Len(txtTAGroup.Text) > 0 Then
            HelpQry = HelpQry & " , tblTrackAssign A Where Template_Type = A.Type and A.TemplateGroup='" & Trim(txtTAGroup.Text).Replace("'", "''") & "'"

        End If
        If frm.PopulateControls(0, "Template Help", 1, StartingWith, True) Then frm.ShowDialog()
        If HelpDT.Rows.Count = 0 Then Exit Sub
        TxtTATemplate.Text = HelpDT.Rows(0).Item(0)
    End Sub

    ''' <summary>
    ''' Lists the distinct non-empty template groups in name order, starting from the given text,
    ''' and puts the chosen group into txtTAGroup.
    ''' </summary>
    Public Sub TrackTemplateGroupRetrive(Optional ByVal StartingWith As String = "")
        StrColName = New Object(0) {}
        StrColCap = New Object(0) {}
        StrColWidth = New Object(0) {}
        Dim frm As frmHelp
        StrColName(0) = "TemplateGroup" : StrColCap(0) = "TemplateGroup" : StrColWidth(0) = 250

        HelpQry = " select distinct TemplateGroup from tblTrackAssign Where len(TemplateGroup)>0 order by TemplateGroup "

        frm = New frmHelp

        If frm.PopulateControls(0, "Template Group Help", 1, StartingWith, True) Then frm.ShowDialog()
        If HelpDT.Rows.Count = 0 Then Exit Sub
        txtTAGroup.Text = HelpDT.Rows(0).Item("TemplateGroup")
    End Sub

    Private Sub TxtTATemplate_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTATemplate.KeyDown
        If e.KeyCode = Keys.F2 Then
            TrackTemplateRetrive()
        End If

    End Sub

    Private Sub TxtBuyer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBuyer.TextChanged

    End Sub

    ''' <summary>
    ''' An emptied season box sets the id to 0, which Val reads the same as an empty Tag.
    ''' </summary>
    Private Sub txtseason_KeyUp1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtseason.KeyUp
        If Len(txtseason.Text) = 0 Then
            txtseason.Tag = 0
        End If

    End Sub

    Private Sub txtseason_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtseason.TextChanged

    End Sub

    Private Sub TxtTATemplate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTATemplate.TextChanged

    End Sub


    Private Sub lblTAGroup_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblTAGroup.LinkClicked
        TrackTemplateGroupRetrive(Trim(txtTAGroup.Text))
    End Sub

    Private Sub txtTAGroup_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTAGroup.KeyDown
        If e.KeyCode = Keys.F2 Then
            TrackTemplateGroupRetrive(Trim(txtTAGroup.Text))
        End If
    End Sub

    Private Sub txtTAGroup_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTAGroup.TextChanged

    End Sub

    Private Sub HistorySave()

    End Sub

    ''' <summary>
    ''' The text typed into the input box is stored in the label's Tag; Clear empties it again.
    ''' </summary>
    Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        Me.LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
    End Sub

    Private Sub txtCompany_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        CompanyHelp()
    End Sub

    ''' <summary>
    ''' Opens the company lookup with no starting text. On a pick, it sets the name and id and moves
    ''' to the buyer box, the next filter to fill.
    ''' </summary>
    Private Sub CompanyHelp()
        Dim obj As clsGblSearch.CompanyType
        Dim str As New clsGblSearch
        obj = New clsGblSearch.CompanyType
        obj = str.CompanyHelp("")
        If obj.Ret Then
            txtCompany.Text = Trim(obj.Company)
            txtCompany.Tag = Val(obj.CompanyId)

            TxtBuyer.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Emptying the company box clears its id, so Enter or F12 can open the lookup again.
    ''' </summary>
    Private Sub txtCompany_KeyUp_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        If Trim(txtCompany.Text) = "" Then
            txtCompany.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Builds an F12 key event and sends it to the KeyDown handler, so the link follows the same
    ''' rule as the keyboard.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim eventt As New System.Windows.Forms.KeyEventArgs(Keys.F12)
        txtCompany_KeyDown(sender, eventt)
    End Sub

    ''' <summary>
    ''' F12 or Enter opens the company lookup only when no company id is held.
    ''' </summary>
    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If e.KeyCode = Keys.F12 Or e.KeyCode = Keys.Enter Then
            If Val(txtCompany.Tag) = 0 Then
                CompanyHelp()

            End If
        End If

    End Sub

    ''' <summary>
    ''' "None" (index 2) disables both pickers and resets them to 1/1/1900 through today, like
    ''' Clear; the headings date line still prints these values. Any other basis enables the pickers
    ''' and keeps their dates.
    ''' </summary>
    Private Sub cmbdate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbdate.SelectedIndexChanged
        If Me.cmbdate.SelectedIndex = 2 Then
            Me.DtpFrom.Enabled = False
            Me.DtpTo.Enabled = False
            DtpFrom.Value = Date.Parse("1/1/1900")
            DtpTo.Value = Today
        Else
            Me.DtpFrom.Enabled = True
            Me.DtpTo.Enabled = True
        End If
    End Sub


End Class
