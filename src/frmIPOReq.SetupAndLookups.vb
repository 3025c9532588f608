' Runs a stylewise requisition screen for either fabric or trim, with the mode taken from the
' form's Tag ("FABIPO" or "TRIMIPO") when it loads. Load sets captions and visible controls for
' the mode, then Init clears the inputs and restores the default company. The company, buyer and
' IPO lookups go through clsGblSearch dialogs; each keeps the chosen name in a text box's Text and
' its numeric id in that box's Tag, and the IPO lookup filters by those ids and by mode. Footer
' lines are sent to WovenService as an XML dataset. The trim report calls a stored procedure
' through the same service and writes the result to an HTML file shown in frmReports.
Imports System.Xml
Partial Public Class frmIPOReq
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Captions and controls depend on Me.Tag, so the caller must set Tag before the form loads. A
    ''' Tag other than the two handled keeps the designer captions but still runs Init.
    ''' </summary>
    Private Sub frmIPOReq_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case Me.Tag
            ' Fabric mode locks the type combo and hides the item code filter (LinkLabel1,
            ' txtItCode, CmdFilter); trim mode enables and shows them all.
            Case "FABIPO"
                lblCaption.Text = "Fabric Stylewise Requisition"
                Me.Text = Trim(lblCaption.Text)
                cbotype.Enabled = False
                chkColor.Text = "Color Wise"
                chkProcess.Text = "Process"
                chkRemarks.Text = "Remarks"
                LinkLabel1.Visible = False
                txtItCode.Visible = False
                CmdFilter.Visible = False
            Case "TRIMIPO"
                lblCaption.Text = "Trim Stylewise Requisition"
                Me.Text = Trim(lblCaption.Text)
                cbotype.Enabled = True
                ' In trim mode chkColor is relabelled as garment and size wise; TrimIPOPrint reads
                ' it as intType 1 when checked and 0 when not.
                chkColor.Text = " Garment And Size Wise"
                chkColor.Checked = True
                chkProcess.Text = "Process"
                chkRemarks.Text = "Remarks"
                LinkLabel1.Visible = True
                txtItCode.Visible = True
                CmdFilter.Visible = True
        End Select
        GroupBox5.Visible = False
        ' Me.Text is set from the label again after the Select, so the window title matches the
        ' caption for any Tag.
        Me.Text = lblCaption.Text
        ' Init runs after the mode setup and calls clear, which unchecks chkColor, so the trim
        ' default is checked again after Init.
        Init()
        If Me.Tag = "TRIMIPO" Then chkColor.Checked = True
        ' chkSizeWise is shown only in trim mode; in fabric mode it keeps its designer visibility.
        If Me.Tag = "TRIMIPO" Then chkSizeWise.Visible = True
    End Sub

    ''' <summary>
    ''' Opens the company search seeded with the typed text. Only when the user confirms (Ret True)
    ''' are the name and id stored; a cancelled search leaves both fields as they were. Focus moves
    ''' to the buyer box only when that box is editable.
    ''' </summary>
    Private Sub CompanyHelp()
        Dim objGblSearch As New clsGblSearch
        Dim RetCompany As clsGblSearch.CompanyType
        RetCompany = New clsGblSearch.CompanyType
        RetCompany = objGblSearch.CompanyHelp(Trim(txtCompany.Text))
        If RetCompany.Ret = True Then
            txtCompany.Text = Trim(RetCompany.Company)
            ' The id is kept in Tag as a number, and the other routines test Val(txtCompany.Tag)
            ' <> 0 to decide whether a company is selected.
            txtCompany.Tag = Val(RetCompany.CompanyId)
            If txtBuyer.ReadOnly = False Then
                txtBuyer.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter or F2 opens the lookup; all other keys pass through untouched.
    ''' </summary>
    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.F2
                CompanyHelp()
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' The link works as a toggle. With Tag 5 it clears the selection; with Tag "" (Val gives 0) it
    ''' opens the search.
    ''' </summary>
    Private Sub Company_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Company.Click
        If Val(txtCompany.Tag) <> 0 Then
            txtCompany.Text = ""
            txtCompany.Tag = ""
        Else
            CompanyHelp()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as CompanyHelp, but the name is stored untrimmed and focus is not moved after a
    ''' selection.
    ''' </summary>
    Private Sub BuyerHelp()
        Dim objGblSearch As New clsGblSearch
        Dim RetBuyer As clsGblSearch.BuyerType
        RetBuyer = objGblSearch.BuyerHelp(Trim(txtBuyer.Text), True, 0)
        If RetBuyer.Ret = True Then
            txtBuyer.Text = RetBuyer.Buyer
            txtBuyer.Tag = RetBuyer.BuyerId
        End If
    End Sub

    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.F2
                BuyerHelp()
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Toggle for the buyer: a held id clears the selection, otherwise the buyer search opens.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        If Val(txtBuyer.Tag) <> 0 Then
            txtBuyer.Text = ""
            txtBuyer.Tag = ""
        Else
            BuyerHelp()
        End If
    End Sub

    ''' <summary>
    ''' Builds an SQL condition fragment that narrows the IPO search by the selected company, buyer
    ''' and mode. For company 3, buyer 12 and FABIPO it gives " And M.CompanyId = 3 and B.BuyerId=12
    ''' And M.S_FabSpec='Y'". strCond starts as Nothing, which VB concatenates as an empty string,
    ''' so each part may be missing.
    ''' </summary>
    Private Sub IPOHELP()
        Dim objGblSearch As New clsGblSearch
        Dim RetIPO As clsGblSearch.IPOsOnly
        Dim strCond As String
        If Val(txtCompany.Tag) <> 0 Then
            strCond = " And M.CompanyId = " & Val(txtCompany.Tag)
        End If
        ' The buyer filter is added only for an id above zero, while the company test is for any
        ' non-zero id.
        If Val(txtBuyer.Tag) > 0 Then
            strCond = strCond & " and B.BuyerId=" & Val(txtBuyer.Tag)
        End If
        If Me.Tag = "FABIPO" Then
            strCond = strCond & " And M.S_FabSpec='Y'"
        ElseIf Me.Tag = "TRIMIPO" Then
            strCond = strCond & " And M.S_TrimSpec='Y'"
        End If
        RetIPO = objGblSearch.IPONOHelpOnly(Trim(txtIpoNo.Text), strCond, True, True, True, 0)
        ' A confirmed IPO overwrites the company and buyer with the IPO's own, so choosing an IPO
        ' replaces any earlier company or buyer choice.
        If RetIPO.Ret = True Then
            txtIpoNo.Text = RetIPO.IPONO
            txtBuyer.Tag = RetIPO.BuyerId
            txtBuyer.Text = RetIPO.Buyer
            txtCompany.Tag = RetIPO.CompanyID
            txtCompany.Text = RetIPO.Company
            txtSampDt.Text = Trim(RetIPO.IPODate)
            objGblSearch = Nothing
            RetIPO = Nothing
        End If

    End Sub

    Private Sub txtIpoNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIpoNo.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.F2
                IPOHELP()
            Case Else
        End Select
    End Sub

    Private Sub LinkReq_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkReq.LinkClicked
        Call IPOHELP()
    End Sub

    Private Sub frmIPOReq_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    ''' <summary>
    ''' clear blanks the company, so the default company from gblCompDet must be applied after it.
    ''' Both Load and any other caller rely on this order.
    ''' </summary>
    Private Sub Init()
        clear()
        txtCompany.Text = Trim(gblCompDet.Company)
        txtCompany.Tag = Val(gblCompDet.CompanyId)
        PanFooter.Visible = False
    End Sub

    ''' <summary>
    ''' The Clear button calls clear alone, so, unlike Init, it leaves the company empty rather than
    ''' restoring the default.
    ''' </summary>
    Private Sub CmdClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClear.Click
        clear()
    End Sub


    ''' <summary>
    ''' Resets every input: text and Tag ids go blank, both dates become today, the option
    ''' checkboxes are unchecked, the source option returns to Both and the grid is emptied.
    ''' </summary>
    Private Sub clear()
        LabelTrackChanges.Tag = ""
        txtCompany.Text = ""
        txtCompany.Tag = ""
        txtBuyer.Text = ""
        txtBuyer.Tag = ""
        txtIpoNo.Text = ""
        txtItCode.Text = ""
        txtItCode.Tag = ""
        txtFooter1.Text = ""
        txtFooter2.Text = ""
        txtfooter3.Text = ""
        txtfooter4.Text = ""
        txtfooter5.Text = ""
        ' Assigning Today to Text converts the date to a string in the current culture's short
        ' date format.
        txtFirstReceived.Text = Today
        txtBulkReceived.Text = Today
        chkColor.Checked = False
        chkProcess.Checked = False
        chkRemarks.Checked = False
        OptBoth.Checked = True
        ' Setting the grid to zero rows and then back to twenty returns it with twenty rows after
        ' the old ones are dropped.
        grdOrder.MaxRows = 0
        grdOrder.MaxRows = 20
    End Sub

    ''' <summary>
    ''' Packs the five footer lines into a one-row table inside a dataset, converts the dataset to
    ''' XML with GetXMLDoc and sends it to FooterSave. The Type column is "F" or "T" by mode, and
    ''' OrderID is always 0. The returned string is not inspected.
    ''' </summary>
    Private Sub SaveFooter()
        Dim ds As New DataSet("tblFabPur")
        Dim dt As DataTable
        Dim dr As DataRow
        Dim strReturn As String
        Dim strType As String
        Dim XMLDoc As New XmlDocument
        Dim objService As WovenServ.WovenService = Nothing

        Cursor = Cursors.WaitCursor
        If Me.Tag = "FABIPO" Then
            strType = "F"
        ElseIf Me.Tag = "TRIMIPO" Then
            strType = "T"
        End If
        dt = New DataTable("tblAppMst")
        With dt
            .Columns.Add("IPONO", Type.GetType("System.Int32"))
            .Columns.Add("Type", Type.GetType("System.String"))
            .Columns.Add("OrderID", Type.GetType("System.Int32"))
            .Columns.Add("Print1", Type.GetType("System.String"))
            .Columns.Add("Print2", Type.GetType("System.String"))
            .Columns.Add("Print3", Type.GetType("System.String"))
            .Columns.Add("Print4", Type.GetType("System.String"))
            .Columns.Add("Print5", Type.GetType("System.String"))
        End With
        dr = dt.NewRow
        ' The column was added as "IPONO"; DataRow lookup by name falls back to a case-insensitive
        ' match, so "IPONo" finds it. Non-numeric IPO text gives 0 through Val.
        dr("IPONo") = Val(txtIpoNo.Text)
        dr("Type") = Trim(strType)
        dr("OrderID") = Val(0)
        dr("Print1") = Trim(txtFooter1.Text)
        dr("Print2") = Trim(txtFooter2.Text)
        dr("Print3") = Trim(txtfooter3.Text)
        dr("Print4") = Trim(txtfooter4.Text)
        dr("Print5") = Trim(txtfooter5.Text)
        dt.Rows.Add(dr)
        ds.Tables.Add(dt)
        Try
            objService = New WovenServ.WovenService
            strReturn = objService.FooterSave(GetXMLDoc(ds))
        Catch ex As Exception
            ' On failure the service is disposed here and the method leaves early, so the disposal
            ' after the Try runs only on success.
            If objService IsNot Nothing Then objService.Dispose()
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        objService.Dispose()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Dispatches printing by mode. HistorySave runs only after the print routine returns without
    ''' throwing; an exception from either is shown in a message box. Other Tag values do nothing.
    ''' </summary>
    Private Sub CmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdPrint.Click
        Try
            If Me.Tag = "FABIPO" Then
                Call Print()
                Call HistorySave()
            ElseIf Me.Tag = "TRIMIPO" Then
                Call TrimPrint()
                Call HistorySave()
            End If
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Calls TrimRequestIPO with the IPO number, the layout type, a filter fragment and the
    ''' consumption flag. It turns the XML reply into a dataset: table 0 holds the header row, table
    ''' 2 the order numbers, table 3 the styles, and PrintTrim renders the detail rows. The HTML is
    ''' written to Report.html under CommonAppDataPath and shown in frmReports.
    ''' </summary>
    Private Sub TrimIPOPrint()
        Dim intType As Integer
        Dim strCond As String
        Dim StrOrderNo As String
        Dim strStyleNo As String
        Dim dt As DataTable
        Dim strHTML As String
        Dim strHTML1 As String
        Dim strHTML2 As String
        Dim strHTML3 As String
        Dim strHTML4 As String
        Dim strHTML5 As String
        Dim strReturn As String
        Dim XMLDoc As New XmlDocument
        Dim objService As New WovenServ.WovenService
        Dim ds As New DataSet
        If chkColor.Checked = True Then
            intType = 1
        ElseIf chkColor.Checked = False Then
            intType = 0
        End If
        ' Every branch appends a clause starting with And, and " And 1=1" stands in when no source
        ' is chosen. For example, Local, type "Trim", item tag 7 and Approved give " And
        ' S.Source='Local' And Q.ItemType='T' And Q.TypeId = 7 and S.Approved = 'Y' ".
        If OptLocal.Checked = True Then
            strCond = strCond & " And S.Source='Local'"
        ElseIf optimported.Checked = True Then
            strCond = strCond & " And S.Source='Import'"
        Else
            strCond = strCond & " And 1=1 "
        End If
        ' The combo text is compared exactly; any text other than "Trim" or "Packing" adds no item
        ' type filter.
        If cbotype.Text = "Trim" Then
            strCond = strCond & " And Q.ItemType='T'"
        ElseIf cbotype.Text = "Packing" Then
            strCond = strCond & " And Q.ItemType='P'"
        Else
            strCond = strCond & " And 1=1"
        End If
        If Val(txtItCode.Tag) <> 0 Then
            strCond = strCond & " And Q.TypeId = " & Val(txtItCode.Tag)
        End If
        If RbtnApproved.Checked = True Then
            strCond = strCond & " and S.Approved = 'Y' "
        End If
        Cursor = Cursors.WaitCursor
        Try
            Dim Param0, Param1, Param2, Param3 As New WovenServ.SqlParameter()
            Param0.ParameterName = "@IPONO"
            Param0.DbType = WovenServ.DbType.Int64
            ' Non-numeric IPO text is sent as 0, because Val returns 0 for it.
            Param0.Value = Val(txtIpoNo.Text)

            Param1.ParameterName = "@intType"
            Param1.DbType = WovenServ.DbType.Int64
            Param1.Value = intType

            Param2.ParameterName = "@strCond"
            Param2.DbType = WovenServ.DbType.String
            Param2.Value = strCond

            Param3.ParameterName = "@ShowCons"
            Param3.DbType = WovenServ.DbType.String
            ' The same checkbox also adds the Cons column to the detail table header below, so the
            ' header follows the flag sent to the procedure.
            If chkShowCons.Checked = True Then
                Param3.Value = "Y"
            Else
                Param3.Value = "N"
            End If
            ' The bound is 3, so the array holds the four parameters in the order they were built.
            Dim [ParamArray](3) As WovenServ.SqlParameter
            [ParamArray](0) = Param0
            [ParamArray](1) = Param1
            [ParamArray](2) = Param2
            [ParamArray](3) = Param3
            Dim Params() As WovenServ.SqlParameter = [ParamArray]
            ' The XML returned by the service is serialised through OuterXml, parsed again and
            ' converted to a dataset by cnvtToDs.
            strReturn = objService.FillDatasetFromProcedure("TrimRequestIPO", Params).OuterXml
            XMLDoc = New XmlDocument
            XMLDoc.LoadXml(strReturn)
            ds = cnvtToDs(XMLDoc)
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' Fewer than four tables counts as no records, because tables 2 and 3 are read further on.
        If ds.Tables.Count < 4 Then
            Cursor = Cursors.Default
            MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' The service reports failure as a table named Error whose first row carries the Message
        ' shown to the user.
        If ds.Tables.Contains("Error") Then
            Cursor = Cursors.Default
            MsgBox(ds.Tables("Error").Rows(0)("Message"), MsgBoxStyle.Critical, Me.Text)
        Else
            Cursor = Cursors.Default
            dt = New DataTable
            ' Dir returns an empty string when the file is absent, so Len is non-zero only when an
            ' old report exists to delete.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) Then
                Kill(Application.CommonAppDataPath & "\Report.html")
            End If
            Try
                ' Joins the values with a trailing comma that is trimmed afterwards. Orders A1 and
                ' A2 give "A1,A2," and then "A1,A2".
                For i As Integer = 0 To ds.Tables(2).Rows.Count - 1
                    With ds.Tables(2).Rows(i)
                        StrOrderNo = StrOrderNo & Trim(CStr(.Item("OrderNO"))) & ","
                    End With
                Next
                For j As Integer = 0 To ds.Tables(3).Rows.Count - 1
                    With ds.Tables(3).Rows(j)
                        strStyleNo = strStyleNo & Trim(CStr(.Item("Style"))) & ","
                    End With
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End Try
            ' The length check keeps Mid from getting a length of -1 when no rows came back.
            If Trim(StrOrderNo).Length > 0 Then
                StrOrderNo = Mid(Trim(StrOrderNo), 1, Len(Trim(StrOrderNo)) - 1)
            End If
            If Trim(strStyleNo).Length > 0 Then
                strStyleNo = Mid(Trim(strStyleNo), 1, Len(Trim(strStyleNo)) - 1)
            End If
            Dim FileStream As System.IO.FileStream = Nothing
            Dim W As System.IO.StreamWriter = Nothing
            Try
                FileStream = New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", System.IO.FileMode.Create)
                W = New System.IO.StreamWriter(FileStream)
                strHTML = ""
                strHTML += " <Html><Body>"
                strHTML += "<H4 Align=Center > <Font Face=Verdana> Trim IPO Wise Requisition</Font></H4>"
                ' Four or more tables are guaranteed at this point, so the header block is always
                ' built. An empty table 0 makes Rows(0) throw, and the outer Catch reports it.
                If ds.Tables.Count <> 0 Then
                    With ds.Tables(0).Rows(0)
                        strHTML1 += "<TABLE border=1 cellspacing = 0 cellPadding = 0 height =5 width=700 bordercolordark=white bordercolorlight=gray>"

                        strHTML1 += "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black> Company </FONT> </TD> "
                        strHTML1 += " <TD> <Font Face=Verdana size=1> " & Trim(CStr(.Item("Company"))) & " </FONT> </TD> "
                        strHTML1 += "<TD> <Font Face=Verdana size=1 Color=Black>Ipo No/Date </FONT> </TD>"
                        ' The IPO date goes through CDate, so it is printed in the current
                        ' culture's date format.
                        strHTML1 &= " <TD> <Font Face=Verdana size=1> " & CStr(Val(.Item("IpoNo"))) & "-" & CStr(CDate(.Item("IPODT"))) & " </FONT> </TD> </TR>"

                        strHTML1 += "<TR bordercolordark=White  bordercolorlight=Gray height=5> <TD> <Font Face=Verdana size=1 color=Black>Buyer </FONT> </TD> "
                        strHTML1 += " <TD> <Font Face=Verdana size=1> " & Trim(CStr(.Item("Buyer"))) & " </FONT> </TD> "
                        strHTML1 += "<TD> <Font Face=Verdana size=1 Color=Black>TotalQty</FONT> </TD>"
                        strHTML1 += " <TD> <Font Face=Verdana size=1> " & CStr(Val(.Item("TotalQty"))) & "</FONT> </TD> </TR>"

                        strHTML1 += "<TR bordercolordark=White  bordercolorlight=Gray height=5> <TD> <Font Face=Verdana size=1 color=Black>ORderNO </FONT> </TD> "
                        strHTML1 += " <TD> <Font Face=Verdana size=1> " & Trim(StrOrderNo) & " </FONT> </TD> "
                        strHTML1 += "<TD> <Font Face=Verdana size=1 Color=Black>Style/ArtNo</FONT> </TD>"
                        strHTML1 += " <TD> <Font Face=Verdana size=1> " & Trim(strStyleNo) & "</FONT> </TD> </TR>"
                        strHTML1 += " </Table><P></P>"
                    End With
                End If
                ' Only a NullReferenceException is swallowed here, and whatever part of the detail
                ' table was already built is still written. Other exceptions reach the outer
                ' handler.
                Try
                    strHTML2 += "<TABLE border=1 cellspacing = 0 cellPadding=0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                    strHTML2 += "<TR bordercolordark=White  bordercolorlight=Gray height=5> <TD> <Font Face=Verdana size=1 color=Black><B>Type/Content</B> </FONT> </TD> "
                    strHTML2 += " <TD> <Font Face=Verdana size=1><B>Description</B></FONT> </TD> "
                    strHTML2 += " <TD> <Font Face=Verdana size=1><B>Style</B></FONT> </TD> "
                    strHTML2 += "<TD> <Font Face=Verdana size=1 Color=Black><B>Color</B></FONT> </TD>"
                    strHTML2 += "<TD> <Font Face=Verdana size=1 Color=Black><B>Size</B></FONT> </TD>"
                    If chkShowCons.Checked = True Then
                        strHTML2 += "<TD> <Font Face=Verdana size=1 Color=Black><B>Cons</B></FONT> </TD>"
                    End If
                    strHTML2 += "<TD> <Font Face=Verdana size=1 Color=Black><B>Qty</B></FONT> </TD>"
                    strHTML2 += "<TD> <Font Face=Verdana size=1 Color=Black><B>Est. Qty</B></FONT> </TD>"
                    strHTML2 += "<TD> <Font Face=Verdana size=1 Color=Black><B>Unit</B></FONT> </TD>"
                    strHTML2 += "<TD> <Font Face=Verdana size=1 Color=Black><B>Source</B></FONT> </TD>"
                    ' Process and Remarks columns appear only when their checkboxes are ticked.
                    If chkProcess.Checked = True Then
                        strHTML2 += "<TD> <Font Face=Verdana size=1 Color=Black><B>Process</B></FONT> </TD>"
                    End If
                    If chkRemarks.Checked = True Then
                        strHTML2 += "<TD> <Font Face=Verdana size=1 Color=Black><B>Remarks</B></FONT> </TD>"
                    End If

                    strHTML2 += "<TD> <Font Face=Verdana size=1 Color=Black><B>RequiredDate</B></FONT> </TD></TR>"
                    strHTML3 = PrintTrim(ds)
                    strHTML2 += strHTML3
                    strHTML2 += " </Table><P></P>"

                Catch ex As System.NullReferenceException
                End Try

                ' The footer lines come from the form's text boxes, not from the dataset. The
                ' signature block uses the logged-in user's name and the company text.
                strHTML4 += "<TABLE border=0 cellspacing = 0 height =5 width=400 bordercolordark=white bordercolorlight=gray> "
                strHTML4 += "<TR bordercolordark=White  bordercolorlight=Gray height=5><TD Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(txtFooter1.Text) & " </FONT> </TD></TR> "
                strHTML4 += "<TR bordercolordark=White  bordercolorlight=Gray height=5><TD Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(txtFooter2.Text) & " </FONT> </TD></TR> "
                strHTML4 += "<TR bordercolordark=White  bordercolorlight=Gray height=5><TD Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(txtfooter3.Text) & " </FONT> </TD></TR> "
                strHTML4 += "<TR bordercolordark=White  bordercolorlight=Gray height=5><TD Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(txtfooter4.Text) & " </FONT> </TD></TR> "
                strHTML4 += "<TR bordercolordark=White  bordercolorlight=Gray height=5><TD Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(txtfooter5.Text) & " </FONT> </TD></TR> "
                strHTML4 += "</Table><P></P>"
                strHTML4 += "<TABLE border=0 cellspacing = 0 height =5 width=700 bordercolordark=white bordercolorlight=gray> "
                strHTML4 += "<TR bordercolordark=White  bordercolorlight=Gray><TD Align=Left> <Font Face=Verdana size=1 color=Black>Signature of Merchandiser </FONT> </TD> "
                strHTML4 += "<TD Align=Right> <Font Face=Verdana size=1 color=Black>Signature of Purchase Manager </FONT> </TD></TR> "

                strHTML4 += " <TR bordercolordark=White  bordercolorlight=Gray><TD>&nbsp;</TD></TR>"
                strHTML4 += "<TR bordercolordark=White  bordercolorlight=Gray><TD Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(gblUserDet.strUserName) & " </FONT> </TD> "
                strHTML4 += "<TD Align=Right> <Font Face=Verdana size=1 color=Black> For " & Trim(txtCompany.Text) & " </FONT> </TD></TR> "
                strHTML4 += "</Table><P></P>"
                strHTML4 += "<TABLE border=0 cellspacing = 0 height =5 width=700 bordercolordark=white bordercolorlight=gray> "
                strHTML4 += "<TR bordercolordark=White  bordercolorlight=Gray><TD Align=Right> <Font Face=Verdana size=1 color=Black>Authorised Signatory</FONT></TD></TR> "
                strHTML4 += "</Table><P></P>"
                strHTML5 += "</Body></Html>"
                ' The pieces are written in page order; strHTML3 is already inside strHTML2, so it
                ' is not written separately.
                W.Write(strHTML)
                W.Write(strHTML1)
                W.Write(strHTML2)
                W.Write(strHTML4)
                W.Write(strHTML5)
                W.Close()
                FileStream.Close()
                Dim frmReports As New frmReports
                frmReports.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
                frmReports.Show()
            Catch Ex As System.Exception
                ' Both the writer and the stream are closed on failure before the error is shown,
                ' and either may still be Nothing if opening the file failed.
                If W IsNot Nothing Then W.Close()
                If FileStream IsNot Nothing Then FileStream.Close()
                Cursor = Cursors.Default
                MsgBox(Ex.Message, MsgBoxStyle.Critical, Me.Text)
            End Try
        End If
    End Sub
End Class
