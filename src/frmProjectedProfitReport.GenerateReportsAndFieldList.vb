' Turns the filter controls into two SQL queries over QryBookedOrders, runs them through the web
' service and writes the results as an HTML report that opens in a frmReports window.
' GenerateReports puts each filter that has a value into the one-row head query and a shared
' condition string, and puts each filter without a value into the per-line detail query as a
' column. WriteHTML sends both queries in one call and reads back a DataSet. It writes a
' name/value header from the first table and a paged detail table from the second. The remaining
' methods reset and enable the filters, fill the column-choice lists, and show or hide the
' field-selector panels that fill StrFields.
Option Strict Off
Option Explicit On
Partial Public Class frmProjectedProfitReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Highest value lineCount may reach in WriteHTML before a page break is written and the detail
    ''' headers are repeated.
    ''' </summary>
    Private Const TOTALLINES As Integer = 65


    ''' <summary>
    ''' Each filter is either fixed or open. A fixed filter has a nonzero Tag id or non-blank text;
    ''' its column goes into qryHead and a condition goes into wcDET. An open filter puts its column
    ''' into qryDet, so every detail line shows it. Example: txtBuyer.Tag = 12 adds " and
    ''' BuyerId=12" to wcDET and " Buyer," to qryHead, and leaves Buyer out of the detail columns.
    ''' </summary>
    Private Sub GenerateReports()
        ' The literal first column means the head query always has at least one column, even when
        ' every filter is open. WriteHTML's header loop starts at column 1, so this column is
        ' never printed.
        qryHead = "Select Top 1 'DummyField',"
        qryDet = "Select"
        ' wcDET starts as Nothing, which concatenates as an empty string, so each condition can
        ' simply be appended with a leading " and".
        Dim wcDET As String
        ' Val of an empty or cleared Tag is 0, so an id-based filter counts as fixed only when a
        ' positive id was stored in Tag.
        If Val(txtCompany.Tag) > 0 Then
            wcDET = wcDET & " and CompanyId=" & Val(txtCompany.Tag)
            qryHead = qryHead & " Company,"
        Else
            qryDet = qryDet & " Company,"
        End If

        If Val(txtBuyer.Tag) > 0 Then
            wcDET = wcDET & " and BuyerId=" & Val(txtBuyer.Tag)
            qryHead = qryHead & " Buyer,"
        Else
            qryDet = qryDet & " Buyer,"
        End If

        If Val(txtGarment.Tag) > 0 Then
            wcDET = wcDET & " and GarmentId=" & Val(txtGarment.Tag)
            qryHead = qryHead & " Garment,"
        Else
            qryDet = qryDet & " Garment,"
        End If

        If Val(txtCountry.Tag) > 0 Then
            wcDET = wcDET & " and CountryId=" & Val(txtCountry.Tag)
            qryHead = qryHead & " Country,"
        Else
            qryDet = qryDet & " Country,"
        End If

        If Val(txtSeason.Tag) > 0 Then
            wcDET = wcDET & " and SeasonId=" & Val(txtSeason.Tag)
            qryHead = qryHead & " Season,"
        Else
            qryDet = qryDet & " Season,"
        End If

        If Len(Trim(txtCurrency.Text)) > 0 Then
            ' Single quotes are doubled so the typed text stays inside the SQL string literal.
            wcDET = wcDET & " and Curr='" & Replace(Trim(txtCurrency.Text), "'", "''") & "'"
            qryHead = qryHead & " Curr,"
        Else
            qryDet = qryDet & " Curr,"
        End If

        If Len(Trim(txtOrdNo.Text)) > 0 Then
            wcDET = wcDET & " and Style='" & Replace(Trim(txtOrdNo.Text), "'", "''") & "'"
            qryHead = qryHead & " Style,"
        Else
            qryDet = qryDet & " Style,"
        End If

        ' The IPONO filter reads the typed number from Text, not an id from Tag; blank, zero or
        ' non-numeric text leaves it open.
        If Val(txtIPONO.Text) > 0 Then
            wcDET = wcDET & " and MIPONO=" & Val(txtIPONO.Text)
            qryHead = qryHead & " IPONO,"
        Else
            qryDet = qryDet & " IPONO,"
        End If
        ' Any selected item fixes the ship-mode filter, including index 0. Clear sets index 0, so
        ' after Clear the first item's text is applied as a filter.
        If cboShipMode.SelectedIndex >= 0 Then
            qryHead = qryHead & " ShipMode,"
            wcDET = wcDET & " and ShipMode='" & Replace(Trim(cboShipMode.Text), "'", "''") & "'"
        Else
            qryDet = qryDet & " ShipMode,"
        End If

        ' The amount columns are appended straight after the last open column's comma, for example
        ' "Select Company,Rate,Qty*Rate as [TotAmount]". For any other Tag the trailing comma is
        ' trimmed just below.
        Select Case Me.Tag
            Case "Booked Orders Report"
                qryDet = qryDet & "Rate,Qty*Rate as [TotAmount]"
            Case "Shipped Orders Report"
                qryDet = qryDet & "Rate,ShipQty*Rate as [TotAmount]"
        End Select
        ' Drops the trailing comma left by the last fixed column, e.g. "Select Top 1 'DummyField',
        ' Buyer," becomes "... Buyer".
        If Strings.Right(Trim(qryHead), 1) = "," Then
            qryHead = Strings.Left(qryHead, Len(qryHead) - 1)
        End If
        If Strings.Right(qryDet, 1) = "," Then
            qryDet = Strings.Left(qryDet, Len(qryDet) - 1)
        End If

        ' "where 1=1" lets every condition in wcDET start with " and" without a special case for
        ' the first one.
        qryHead = qryHead & " From QryBookedOrders where 1=1 "
        qryDet = qryDet & " From QryBookedOrders where 1=1 "
        ' Only the detail query is limited, to lines with outstanding quantity for booked orders
        ' and to lines with shipped quantity for shipped orders. The head query still returns its
        ' single row of fixed values.
        Select Case Me.Tag
            Case "Booked Orders Report"
                qryDet = qryDet & " and AssortQty-ShipQty <>0"
            Case "Shipped Orders Report"
                qryDet = qryDet & " and ShipQty <>0"
        End Select
        If chkDateFilter.Checked = True Then
            Dim strShipFrom As String
            Dim strShipTo As String
            ' The dates go into the SQL as unquoted eight-digit numbers built by cnvtToString.
            strShipFrom = cnvtToString(dtShipFrom.Value)
            strShipTo = cnvtToString(dtShipTo.Value)

            ' wcDET is added to both queries only after this point, so the ship-date range limits
            ' the header row and the detail lines alike.
            wcDET = wcDET & " and ShipDt between " & strShipFrom & " and  " & strShipTo
        End If
        qryHead = qryHead & wcDET
        qryDet = qryDet & wcDET


        ' Rows are sorted only for the booked report with the date filter on; radSDAsc picks
        ' ascending, otherwise descending.
        Select Case Me.Tag
            Case "Booked Orders Report"
                If chkDateFilter.Checked = True Then
                    If radSDAsc.Checked = True Then
                        qryDet = qryDet & " Order By shipDt Asc"
                    Else
                        qryDet = qryDet & " Order By ShipDt Desc"
                    End If
                End If
            Case "Shipped Orders Report"
        End Select
        WriteHTML()

    End Sub
    ''' <summary>
    ''' Builds the year, then month and day each padded to two digits. For example, month 3 and day
    ''' 7 become "03" and "07". The year is taken as it stands.
    ''' </summary>
    Private Function cnvtToString(ByVal iDate As Date) As String
        cnvtToString = Year(iDate) & IIf(Month(iDate) < 10, "0" & Month(iDate), Month(iDate)) & IIf(Day(iDate) < 10, "0" & Day(iDate), Day(iDate))
    End Function

    ''' <summary>
    ''' Runs the queries built by GenerateReports, stores the result in DsReport, and writes the
    ''' report file in one pass. It then opens the viewer on that file.
    ''' </summary>
    Private Sub WriteHTML()
        Dim strDetail As String
        Dim WcFlag As Boolean
        Dim strAlign As String
        Dim cnt As Integer
        Dim strFooter As String
        Dim strHeader As String
        Dim objWS As WovenServ.WovenService = New WovenServ.WovenService()
        Dim objFrmRep As frmReports
        Dim strOutStr As String
        Dim rowIndex As Integer
        Dim strReport As String
        Dim lineCount As Integer

        Dim xmlDoc As System.Xml.XmlDocument = New System.Xml.XmlDocument

        ' Both statements go in one call, joined by a semicolon. The code expects the head result
        ' as Tables(0) and the detail result as Tables(1).
        strOutStr = qryHead & ";" & qryDet
        ' The copy of the query is optional; the report runs without it.
        Try
            ' A copy of the query text goes to a fixed path through file number 11; any error here
            ' is swallowed.
            FileOpen(11, "C:\test.txt", OpenMode.Output, OpenAccess.Write)
            PrintLine(11, strOutStr)
            FileClose(11)
        Catch
        End Try
        ' Starts at 5 to count the heading lines written above the detail table toward the first
        ' page.
        lineCount = 5
        Try
            xmlDoc.LoadXml(objWS.ExecuteQuery(strOutStr).OuterXml)
            DsReport = cnvtToDs(xmlDoc)
            ' With no tables the method returns before opening the report file, so WcFlag stays
            ' False and Finally closes nothing. The viewer is also not shown on this path.
            If DsReport.Tables.Count < 1 Then
                MsgBox("No Records found", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
            ' Dir returns the file name only when the file exists, so an old report is deleted
            ' before it is rewritten.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then
                Kill(Application.CommonAppDataPath & "\Report.html")
            End If

            FileOpen(1, Application.CommonAppDataPath & "\Report.html", OpenMode.Output, OpenAccess.Write)
            ' Set right after FileOpen so that Finally closes file 1 only when it was really
            ' opened.
            WcFlag = True

            strReport = "<HTML><BODY><FONT FACE=VERDANA SIZE=1>" & vbNewLine
            strFooter = "</BODY></html>"
            strHeader = "<p align=center><font face=verdana size=3><b>" & reportHeading & "<br><br>"
            ' Any table count other than 2 leaves strHeader with only the heading and strDetail
            ' empty, so the file holds just the heading and the wrapper tags.
            If DsReport.Tables.Count = 2 Then
                strHeader = strHeader & "<TABLE BORDER=1 CELLSPACING=0 CELLPADDING=0  WIDTH=600 ALIGN=CENTER bordercolordark=White  bordercolorlight=Gray><FONT FACE=VERDANA SIZE=1>"
                Dim dt As DataTable
                dt = DsReport.Tables(0)
                ' Lays the fixed values out two per row as name and value cells. With columns
                ' DummyField, Buyer, Season and Curr, Buyer opens a row, Season closes it and Curr
                ' opens another. Because 3 columns is odd, the two blank cells below close that
                ' last row.
                For cnt = 1 To dt.Columns.Count - 1
                    If (cnt - 1) Mod 2 = 0 Then
                        strHeader = strHeader & "<TR bordercolordark=White  bordercolorlight=Gray><TD width=100><Font face=verdana size=1><b>" & dt.Columns(cnt).ColumnName & "</td>"
                        ' Reads row 0 of the head result; if the head query returned no row, this
                        ' throws and the Catch below reports the message.
                        strHeader = strHeader & "<TD width=310><Font face=verdana size=1>" & dt.Rows(0)(cnt) & "</td>"
                    Else
                        strHeader = strHeader & "<TD width=100><Font face=verdana size=1><b>" & dt.Columns(cnt).ColumnName & "</td>"
                        strHeader = strHeader & "<TD width=315><Font face=verdana size=1>" & dt.Rows(0)(cnt) & "</td></tr>"
                    End If
                Next
                If (dt.Columns.Count - 1) Mod 2 <> 0 Then
                    strHeader = strHeader & "<TD><Font face=verdana size=1>&nbsp</td>"
                    strHeader = strHeader & "<TD><Font face=verdana size=1>&nbsp</td></tr>"
                End If
                strHeader = strHeader & "</TABLE><br>"
                dt = Nothing
                If DsReport.Tables(0).Columns.Count > 0 Then
                    ' With Option Strict Off the half is a Double, and the sum is rounded when it
                    ' is stored back. For example, 4 columns give 5+2 = 7, while 5 columns give
                    ' 5+2.5 = 7.5, which rounds to 8.
                    lineCount += DsReport.Tables(0).Columns.Count / 2
                End If
                strDetail = DetailHeaders()
                Dim dtLines As DataTable
                dtLines = DsReport.Tables(1)
                For rowIndex = 0 To dtLines.Rows.Count - 1
                    strDetail = strDetail & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    For cnt = 0 To dtLines.Columns.Count - 1
                        Select Case dtLines.Columns(cnt).ColumnName
                            ' Numeric columns are right-aligned by name; every other column is
                            ' left-aligned.
                            Case "Qty", "Rate", "TotAmount"
                                strAlign = "Right"
                            Case Else
                                strAlign = "Left"
                        End Select
                        strDetail = strDetail & "<TD Align=" & strAlign & "><Font face=verdana size=1>" & dtLines.Rows(rowIndex)(cnt) & "</TD>"
                    Next
                    strDetail = strDetail & "</TR>" & vbNewLine
                    lineCount += 1

                    ' Closes the current table, forces a printed page break and reopens a table
                    ' with the column titles. lineCount then restarts at 2. Starting from 7, the
                    ' first break comes after row 59, and each later break comes after 64 more
                    ' rows.
                    If lineCount > TOTALLINES Then
                        strDetail = strDetail & "</table>"
                        'Write PageBreak
                        strDetail = strDetail & "<P STYLE=" & Chr(34) & "page-break-after:always" & Chr(34) & ">"
                        strDetail = strDetail & DetailHeaders()
                        lineCount = 2
                    End If


                Next

                strDetail = strDetail & "</TABLE>"
                dtLines = Nothing
            End If

            ' The four parts are written in page order: opening tags, header table, detail table,
            ' closing tags.
            PrintLine(1, strReport)
            PrintLine(1, strHeader)
            PrintLine(1, strDetail)
            PrintLine(1, strFooter)

        Catch excp As Exception
            ' Errors from the service, the conversion or file writing are shown, and Finally still
            ' closes the file. Execution then continues to the viewer, so a partial or earlier
            ' report file may be displayed.
            MsgBox(excp.Message, MsgBoxStyle.Critical, Me.Text)
        Finally
            If WcFlag Then
                FileClose(1)
            End If
        End Try
        objFrmRep = New frmReports
        objFrmRep.FileName = Application.CommonAppDataPath & "\Report.html"
        ' The viewer is parented to whichever form is active when the report finishes.
        objFrmRep.MdiParent = Form.ActiveForm
        objFrmRep.Show()
    End Sub


    ''' <summary>
    ''' Returns an opening detail table and a bold title row built from the column names of
    ''' Tables(1). The table is left open, so the caller adds the data rows and the closing tag.
    ''' WriteHTML calls this at the start and at each page break, so every printed page repeats the
    ''' titles.
    ''' </summary>
    Private Function DetailHeaders() As String
        Dim tmpcnt As Integer
        Dim strHeader As String

        strHeader = ""
        Dim dtHead As DataTable
        dtHead = DsReport.Tables(1)
        strHeader = strHeader & "<TABLE BORDER=1 CELLSPACING=0 CellPadding=0 WIDTH=725  id=AutoNumber1 bordercolordark=White  bordercolorlight=Gray><FONT FACE=VERDANA SIZE=1>"
        strHeader = strHeader & "<TR bordercolordark=White  bordercolorlight=Gray>"

        For tmpcnt = 0 To dtHead.Columns.Count - 1
            strHeader = strHeader & "<TD><Font face=verdana size=1><b>" & dtHead.Columns(tmpcnt).ColumnName & "</td>"
        Next
        strHeader = strHeader & "</TR>" & vbNewLine
        dtHead = Nothing
        DetailHeaders = strHeader
    End Function

    ''' <summary>
    ''' Empties both Text and Tag of every TextBox placed directly in Panel1, then sets the combo
    ''' boxes back to their first entries.
    ''' </summary>
    Private Sub Clear()
        Dim ctl As Control
        For Each ctl In Panel1.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Text = ""
                ctl.Tag = ""
            End If
        Next

        cmbgartype.Text = "All"
        cboType.SelectedIndex = 0
        cboShipMode.SelectedIndex = 0

        GrpCustomize.Visible = False
        radSDAsc.Checked = True
        CboDiv.SelectedIndex = 0
        cmborderby.SelectedIndex = 0
        cboShipType.SelectedIndex = 0

        ' The company filter is restored from gblCompDet right after being emptied, so it is
        ' applied by default. The Tag gets a number because GenerateReports reads it with Val.
        txtCompany.Text = Trim(gblCompDet.Company)
        txtCompany.Tag = Val(gblCompDet.CompanyId)
        ' Empties the detail grid.
        GrdDetails.MaxRows = 0
    End Sub

    ''' <summary>
    ''' Each array slot enables one filter control; slots 10 to 13 are not read. The array needs at
    ''' least 16 elements, or reading index 15 throws.
    ''' </summary>
    Private Sub DisableControls(ByVal arrayValue() As Boolean)
        'in Filters Table sorteded form o the controls displayed in the form

        txtCompany.Enabled = arrayValue(0)
        txtBuyer.Enabled = arrayValue(1)
        txtGarment.Enabled = arrayValue(2)
        cboType.Enabled = arrayValue(3)
        txtCountry.Enabled = arrayValue(4)
        txtSeason.Enabled = arrayValue(5)
        txtCurrency.Enabled = arrayValue(6)
        txtOrdNo.Enabled = arrayValue(7)
        txtIPONO.Enabled = arrayValue(8)
        cboShipMode.Enabled = arrayValue(9)
        dtShipFrom.Enabled = arrayValue(14)
        dtShipTo.Enabled = arrayValue(15)

    End Sub
    Private Sub butClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butClear.Click
        Clear()
    End Sub

    Private Sub butExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butExit.Click
        Me.Close()
    End Sub
    Private Sub chkDateFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDateFilter.Click

    End Sub
    ''' <summary>
    ''' Once the box is emptied its stored id is dropped too, so GenerateReports and
    ''' FieldSelectorValidate treat the company filter as open.
    ''' </summary>
    Private Sub txtCompany_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        If Len(txtCompany.Text) = 0 Then
            txtCompany.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Same as the company box: deleting the text removes the buyer id.
    ''' </summary>
    Private Sub txtBuyer_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyUp
        If Len(txtBuyer.Text) = 0 Then
            txtBuyer.Tag = ""
        End If
    End Sub

    Private Sub txtCountry_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCountry.KeyUp
        If Len(txtCountry.Text) = 0 Then
            txtCountry.Tag = ""
        End If
    End Sub

    Private Sub txtGarment_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarment.KeyUp
        If Len(txtGarment.Text) = 0 Then
            txtGarment.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' For the two status tags, the field-selector panel is sized just wider than Panel1 and
    ''' centred on the form by halving the spare width and height. Every other tag shows the
    ''' customize group instead.
    ''' </summary>
    Private Sub btnColumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColumn.Click
        If Me.Tag = "OrdFabStatus" Then
            PnlFieldSelector.Width = Panel1.Width + 5
            PnlFieldSelector.Location = New Point((Me.Width - PnlFieldSelector.Width) / 2, (Me.Height - PnlFieldSelector.Height) / 2)
            PnlFieldSelector.Visible = True
            PnlFieldSelector.BringToFront()
            FldColumn.Visible = True
            FldColumn.BringToFront()
        ElseIf Me.Tag = "OrdTrimStatus" Then
            PnlFieldSelector.Width = Panel1.Width + 5
            PnlFieldSelector.Location = New Point((Me.Width - PnlFieldSelector.Width) / 2, (Me.Height - PnlFieldSelector.Height) / 2)
            PnlFieldSelector.Visible = True
            PnlFieldSelector.BringToFront()
            FldColumn.Visible = True
            FldColumn.BringToFront()
        Else
            GrpCustomize.Visible = True
            GrpCustomize.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Hides the customize group and sends it behind the other controls.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GrpCustomize.Visible = False
        GrpCustomize.SendToBack()
    End Sub
    ''' <summary>
    ''' Refills the column checklist with a shorter set of names, each with its default checked
    ''' state; the list's earlier items are cleared first.
    ''' </summary>
    Private Function ListAddStyle()
        ChkLstCol.Items.Clear()
        ChkLstCol.MultiColumn = True

        ChkLstCol.Items.Add("Company", False)
        ChkLstCol.Items.Add("Ipono", True)
        ChkLstCol.Items.Add("Merchant", True)
        ChkLstCol.Items.Add("Buyer", True)
        ChkLstCol.Items.Add("Style", True)
        ChkLstCol.Items.Add("ShipMode", False)
        ChkLstCol.Items.Add("Unit", False)
        ChkLstCol.Items.Add("ShipDt", True)
        ChkLstCol.Items.Add("FacDelDt", False)
        ChkLstCol.Items.Add("CancelQty", False)
        ChkLstCol.Items.Add("HoldQty", False)
        ChkLstCol.Items.Add("ShipQty", True)
    End Function
    ''' <summary>
    ''' Builds the fuller column list. Color is added only when cmbStyle's index is 1, and FacDelDt
    ''' only when the form's Tag is "BOR".
    ''' </summary>
    Private Function ListAdd()
        ChkLstCol.Items.Clear()
        ChkLstCol.MultiColumn = True

        ChkLstCol.Items.Add("Company", False)
        ChkLstCol.Items.Add("Ipono", True)
        ChkLstCol.Items.Add("OrderNo", True)
        ChkLstCol.Items.Add("OrderDt", False)
        ChkLstCol.Items.Add("Merchant", True)
        ChkLstCol.Items.Add("Buyer", True)
        ChkLstCol.Items.Add("Season", False)
        ChkLstCol.Items.Add("Style", True)
        ChkLstCol.Items.Add("ArtNo", False)
        ChkLstCol.Items.Add("Fabric", True)
        ChkLstCol.Items.Add("Garment", True)
        Select Case cmbStyle.SelectedIndex
            Case 0
            Case 1
                ChkLstCol.Items.Add("Color", True)
        End Select
        ChkLstCol.Items.Add("Country", False)
        ChkLstCol.Items.Add("Dest", False)
        ChkLstCol.Items.Add("ShipMode", False)
        ChkLstCol.Items.Add("Qty", True)
        ChkLstCol.Items.Add("Unit", True)
        ChkLstCol.Items.Add("Rate", False)
        ChkLstCol.Items.Add("Curr", False)
        ChkLstCol.Items.Add("ShipQty", True)
        If Me.Tag = "BOR" Then
            ChkLstCol.Items.Add("FacDelDt", True)
        End If
    End Function
    ''' <summary>
    ''' Builds the column list by the form's Tag. "BORC" drops DelvDt and ShipQty but adds WoNo and
    ''' Factory. BalQty is added only for BOR, POR, SOR and ASOR, and FacDelDt only for BOR.
    ''' </summary>
    Sub LstAdd()
        ChkLstCol.Items.Clear()
        ChkLstCol.MultiColumn = True
        ChkLstCol.Items.Add("Company", False)
        ChkLstCol.Items.Add("Ipono", False)
        ChkLstCol.Items.Add("OrderNo", False)
        ChkLstCol.Items.Add("OrderDt", False)
        ChkLstCol.Items.Add("Merchant", True)
        ChkLstCol.Items.Add("Buyer", True)
        ChkLstCol.Items.Add("Season", False)
        ChkLstCol.Items.Add("Style", True)
        ChkLstCol.Items.Add("ArtNo", False)
        ChkLstCol.Items.Add("Garment", False)
        ChkLstCol.Items.Add("Country", True)
        ChkLstCol.Items.Add("Dest", True)
        ChkLstCol.Items.Add("ShipMode", False)
        ChkLstCol.Items.Add("Unit", True)
        ChkLstCol.Items.Add("ShipDt", True)
        If Me.Tag = "BOR" Then
            ChkLstCol.Items.Add("FacDelDt", True)
        End If
        If Me.Tag <> "BORC" Then
            ChkLstCol.Items.Add("DelvDt", True)
        End If
        ChkLstCol.Items.Add("Qty", True)
        If Me.Tag <> "BORC" Then
            ChkLstCol.Items.Add("ShipQty", True)
        End If
        If Me.Tag = "BOR" Or Me.Tag = "POR" Or Me.Tag = "SOR" Or Me.Tag = "ASOR" Then
            ChkLstCol.Items.Add("BalQty", True)
        End If
        ChkLstCol.Items.Add("Rate", True)
        ChkLstCol.Items.Add("Curr", False)
        If Me.Tag = "BORC" Then
            ChkLstCol.Items.Add("WoNo", True)
            ChkLstCol.Items.Add("Factory", True)
        End If
    End Sub
    ''' <summary>
    ''' Keeps both ship-date pickers enabled exactly when the date filter is checked.
    ''' </summary>
    Private Sub chkDateFilter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDateFilter.CheckedChanged
        If chkDateFilter.Checked Then
            Ena_DisShipDt(True)
        Else
            Ena_DisShipDt(False)
        End If
    End Sub
    Private Sub Ena_DisShipDt(ByVal Ena As Boolean)
        dtShipFrom.Enabled = Ena
        dtShipTo.Enabled = Ena
    End Sub
    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
    ''' <summary>
    ''' Unchecks the columns whose filters are fixed, because their single value already appears in
    ''' the report header. Company is tested by both text and Tag, and IPONO by both its numeric
    ''' value and its text. A filled order number clears both OrderNo and Style.
    ''' </summary>
    Private Sub FieldSelectorValidate()
        With FldColumn
            If Trim(txtCompany.Text) <> "" Then
                .IsSelected("company") = False
            End If
            If Val(txtCompany.Tag) <> 0 Then
                .IsSelected("company") = False
            End If
            If Val(txtBuyer.Tag) <> 0 Then
                .IsSelected("Buyer") = False
            End If
            If Val(txtSeason.Tag) <> 0 Then
                .IsSelected("Season") = False
            End If
            If Val(txtGarment.Tag) <> 0 Then
                .IsSelected("Garment") = False
            End If
            If Val(txtIPONO.Text) <> 0 Then
                .IsSelected("IpoNo") = False
            End If
            If Trim(txtIPONO.Text) <> "" Then
                .IsSelected("IpoNo") = False
            End If
            If Trim(txtOrdNo.Text) <> "" Then
                .IsSelected("OrderNo") = False
                .IsSelected("Style") = False
            End If
        End With
    End Sub


    ''' <summary>
    ''' Hides the field selector without changing StrFields.
    ''' </summary>
    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        PnlFieldSelector.Visible = False
    End Sub

    ''' <summary>
    ''' StrFields receives the selected tags as one comma-separated string. If it is blank, the
    ''' panel stays open and the user is asked to choose at least one field.
    ''' </summary>
    Private Sub CmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOk.Click
        StrFields = FldColumn.GetSelectedTagAsString(",")
        If Trim(StrFields) = "" Then
            MsgBox("Please select Any One Value", MsgBoxStyle.Critical, "Order Status for Fabric")
        Else
            PnlFieldSelector.Visible = False
        End If
    End Sub
End Class
