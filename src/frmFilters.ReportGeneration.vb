' Builds report queries from the filter controls, runs them through a web service and turns the
' result into a paged HTML page shown in a report form. GenerateReports builds two SELECT
' statements over QryBookedOrders with one shared WHERE clause. Each filter that is set narrows
' that clause and puts its column in the one-row header query; each filter left open becomes a
' per-row column of the detail query. WriteHTML sends both statements as one batch, expects two
' tables back, and writes a header table plus a detail table that restarts its heading row after
' each page break. The other members reset filters, switch control enablement and fill the column
' pickers.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class frmFilters
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each filter branch does one of two things. Example: with txtBuyer.Tag = 12, strWhere gains "
    ''' and BuyerId=12" and the header query gains " Buyer,". With no buyer set, Buyer is listed as
    ''' a column of every detail row instead.
    ''' </summary>
    Private Sub GenerateReports()
        ' strWhere starts as Nothing, and VB concatenation treats Nothing as empty. So the first
        ' filter yields " and ...", which follows "where 1=1 ". With no filters at all, nothing is
        ' appended.
        Dim strWhere As String
        Dim StrDtFrom As String
        Dim StrDtTo As String

        qryHead = "Select Top 1 'DummyField',"  'Added 'DummyField' becoz, if there ae only string fields , then column 0 is not exported
        qryDet = "Select"

        ' Tag holds the numeric id; Val of an empty Tag gives 0, which is read as "no filter". The
        ' KeyUp handlers below empty Tag when the text box is cleared.
        If Val(txtCompany.Tag) > 0 Then
            strWhere = strWhere & " and CompanyId=" & Val(txtCompany.Tag)
            qryHead = qryHead & " Company,"
        Else
            qryDet = qryDet & " Company,"
        End If
        If Val(txtBuyer.Tag) > 0 Then
            strWhere = strWhere & " and BuyerId=" & Val(txtBuyer.Tag)
            qryHead = qryHead & " Buyer,"
        Else
            qryDet = qryDet & " Buyer,"
        End If
        If Val(txtGarment.Tag) > 0 Then
            strWhere = strWhere & " and GarmentId=" & Val(txtGarment.Tag)
            qryHead = qryHead & " Garment,"
        Else
            qryDet = qryDet & " Garment,"
        End If
        If Val(txtCountry.Tag) > 0 Then
            strWhere = strWhere & " and CountryId=" & Val(txtCountry.Tag)
            qryHead = qryHead & " Country,"
        Else
            qryDet = qryDet & " Country,"
        End If
        If Val(txtSeason.Tag) > 0 Then
            strWhere = strWhere & " and SeasonId=" & Val(txtSeason.Tag)
            qryHead = qryHead & " Season,"
        Else
            qryDet = qryDet & " Season,"
        End If
        If Trim(txtCurrency.Text) <> "" Then
            ' Single quotes are doubled so a value containing an apostrophe stays inside the SQL
            ' string literal.
            strWhere = strWhere & " and Curr='" & Replace(Trim(txtCurrency.Text), "'", "''") & "'"
            qryHead = qryHead & " Curr,"
        Else
            qryDet = qryDet & " Curr,"
        End If

        If Len(Trim(txtOrdNo.Text)) > 0 Then
            strWhere = strWhere & " and Style='" & Replace(Trim(txtOrdNo.Text), "'", "''") & "'"
            qryHead = qryHead & " Style,"
        Else
            qryDet = qryDet & " Style,"
        End If

        ' The IPO filter reads Text, not Tag; Val returns 0 for non-numeric text, so such text
        ' leaves IPONO as a detail column.
        If Val(txtIPONO.Text) > 0 Then
            strWhere = strWhere & " and MIPONO=" & Val(txtIPONO.Text)
            qryHead = qryHead & " IPONO,"
        Else
            qryDet = qryDet & " IPONO,"
        End If

        ' Any selection adds a filter, including index 0, which Clear sets. Only SelectedIndex -1
        ' leaves ShipMode as a detail column.
        If cboShipMode.SelectedIndex >= 0 Then
            qryHead = qryHead & " ShipMode,"
            strWhere = strWhere & " and ShipMode='" & Replace(Trim(cboShipMode.Text), "'", "''") & "'"
        Else
            qryDet = qryDet & " ShipMode,"
        End If

        ' The rate columns are appended with no leading comma, relying on the previous branch's
        ' trailing comma, e.g. "... ShipMode,Rate,Qty*Rate as [TotAmount]". For any other Tag the
        ' detail list keeps a trailing comma, which is stripped below.
        Select Case Me.Tag
            Case "Booked Orders Report"
                qryDet = qryDet & "Rate,Qty*Rate as [TotAmount]"
            Case "Shipped Orders Report"
                qryDet = qryDet & "Rate,ShipQty*Rate as [TotAmount]"
        End Select

        ' The header always ends with a comma, at least from "'DummyField',", so its last comma is
        ' always removed before FROM is added.
        If Microsoft.VisualBasic.Right(Trim(qryHead), 1) = "," Then
            qryHead = Microsoft.VisualBasic.Left(qryHead, Len(qryHead) - 1)
        End If

        If Microsoft.VisualBasic.Right(qryDet, 1) = "," Then
            qryDet = Microsoft.VisualBasic.Left(qryDet, Len(qryDet) - 1)
        End If

        ' "where 1=1" lets every condition in strWhere begin with " and" whether or not it is
        ' first.
        qryHead = qryHead & " From QryBookedOrders where 1=1 "
        qryDet = qryDet & " From QryBookedOrders where 1=1 "
        Select Case Me.Tag
            Case "Booked Orders Report"
                ' These row conditions go only on the detail query. The header query stays limited
                ' to strWhere.
                qryDet = qryDet & " and AssortQty-ShipQty <>0"
            Case "Shipped Orders Report"
                qryDet = qryDet & " and ShipQty <>0"
        End Select


        If chkDateFilter.Checked Then
            ' Dates are passed as unquoted yyyymmdd text; month 3, day 5 become "0305" after the
            ' year.
            StrDtFrom = cnvtToString(dtShipFrom.Value)
            StrDtTo = cnvtToString(dtShipTo.Value)

            strWhere = strWhere & " and ShipDt between " & StrDtFrom & " and  " & StrDtTo


        End If
        ' Both queries get the same strWhere, so the header values describe the same rows as the
        ' detail.
        qryHead = qryHead & strWhere
        qryDet = qryDet & strWhere
        ' Sorting is applied only to booked orders with the date filter on; radSDAsc picks
        ' ascending, otherwise descending.
        Select Case Me.Tag
            Case "Booked Orders Report"
                If chkDateFilter.Checked Then
                    If radSDAsc.Checked Then
                        qryDet = qryDet & " Order By shipDt Asc"
                    Else
                        qryDet = qryDet & " Order By ShipDt Desc"
                    End If
                End If
            Case "Shipped Orders Report"
        End Select


        ' WriteHTML reads qryHead and qryDet from the form-level fields set above, so it must run
        ' after they are built.
        WriteHTML()
    End Sub

    ''' <summary>
    ''' Pads month and day to two digits, so a four-digit year gives an eight-character value that
    ''' sorts and compares in date order.
    ''' </summary>
    Private Function cnvtToString(ByVal iDate As Date) As String
        cnvtToString = Year(iDate) & IIf(Month(iDate) < 10, "0" & Month(iDate), Month(iDate)) & IIf(Day(iDate) < 10, "0" & Day(iDate), Day(iDate))
    End Function

    Private Sub WriteHTML()
        Dim obj As New WovenServ.WovenService
        Dim i As Int32, j As Int32
        Dim startHTML As String
        Dim headerHTML As String
        Dim detailHTML As String
        Dim endHTML As String
        Dim firstDis As Boolean
        Dim strAlign As String
        Dim HTMLXML As New Xml.XmlDocument
        Dim CompleteQry As String
        Dim lineCnt As Int32
        Dim ColName As String

        ' Joined with ";" so the service runs both statements in one call; Tables(0) is then the
        ' header and Tables(1) the detail.
        CompleteQry = qryHead & ";" & qryDet
        Try
            ' The combined query is written to a text file on file number 11; the empty Catch
            ' ignores any failure, and Finally closes the number either way.
            FileOpen(11, "C:\test.txt", OpenMode.Output, OpenAccess.Write)
            PrintLine(11, CompleteQry)
        Catch
        Finally
            FileClose(11)
        End Try

        'first line is for Headings
        lineCnt = 5

        Try
            ' The service result's XML is reloaded into an XmlDocument and converted into
            ' DsReport, which DetailHeaders also reads.
            HTMLXML.LoadXml(obj.ExecuteQuery(CompleteQry).OuterXml)
            DsReport = cnvtToDs(HTMLXML)
            ' Exit Sub inside Try still runs Finally, but firstDis is still False, so file 1 is
            ' not closed, and the report form is not shown.
            If DsReport.Tables.Count < 1 Then
                MsgBox("No Records found", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
            ' Dir returns an empty string when the file is missing, so Kill runs only for an
            ' existing file.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) Then Kill(Application.CommonAppDataPath & "\Report.html")
            FileOpen(1, Application.CommonAppDataPath & "\Report.html", OpenMode.Output, OpenAccess.Write)
            ' firstDis marks file 1 as open so Finally closes it only when it was opened.
            firstDis = True
            startHTML = "<HTML><BODY><FONT FACE=VERDANA SIZE=1>" & vbCrLf
            endHTML = "</BODY></html>"
            headerHTML = "<p align=center><font face=verdana size=3><b>" & reportHeading & "<br><br>"
            ' Only a two-table result gets header and detail HTML. Otherwise the page holds just
            ' the heading text, and detailHTML stays Nothing and prints as an empty line.
            If DsReport.Tables.Count = 2 Then
                Dim dt As DataTable

                headerHTML = headerHTML & "<TABLE BORDER=1 CELLSPACING=0 CELLPADDING=0  WIDTH=600 ALIGN=CENTER bordercolordark=White  bordercolorlight=Gray><FONT FACE=VERDANA SIZE=1>"
                dt = DsReport.Tables(0)

                ' Starting at column 1 skips DummyField. Columns are laid out two per row: when
                ' (i-1) is even a row opens, otherwise it closes. With 5 columns, i=1..4 fills two
                ' full rows.
                For i = 1 To dt.Columns.Count - 1
                    If (i - 1) Mod 2 = 0 Then
                        headerHTML = headerHTML & "<TR bordercolordark=White  bordercolorlight=Gray><TD width=100><Font face=verdana size=1><b>" & dt.Columns(i).ColumnName & "</td>"
                        headerHTML = headerHTML & "<TD width=310><Font face=verdana size=1>" & dt.Rows(0).Item(i) & "</td>"
                    Else
                        headerHTML = headerHTML & "<TD width=100><Font face=verdana size=1><b>" & dt.Columns(i).ColumnName & "</td>"
                        headerHTML = headerHTML & "<TD width=315><Font face=verdana size=1>" & dt.Rows(0).Item(i) & "</td></tr>"
                    End If
                Next i
                ' An odd number of real columns leaves the last row open. Example: 4 columns give
                ' 3, so two blank cells are added and the row closed.
                If ((dt.Columns.Count - 1) Mod 2 = 0) = False Then
                    headerHTML = headerHTML & "<TD><Font face=verdana size=1>&nbsp</td>"
                    headerHTML = headerHTML & "<TD><Font face=verdana size=1>&nbsp</td></tr>"
                End If
                headerHTML = headerHTML & "</TABLE><br>"
                dt = Nothing

                If DsReport.Tables(0).Columns.Count > 0 Then
                    ' Adds about one line per header row. Columns.Count/2 is a Double, and
                    ' assigning to the Int32 rounds half to even: 5 columns give 5+2.5 = 7.5,
                    ' stored as 8.
                    lineCnt = lineCnt + (DsReport.Tables(0).Columns.Count / 2)
                End If
                detailHTML = DetailHeaders()
                Dim dtDet As DataTable = DsReport.Tables(1)
                For j = 0 To dtDet.Rows.Count - 1
                    detailHTML = detailHTML & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    For i = 0 To dtDet.Columns.Count - 1
                        ColName = dtDet.Columns(i).ColumnName
                        ' Exact, case-sensitive names pick the right-aligned numeric columns;
                        ' every other column is left-aligned.
                        If ColName = "Qty" OrElse ColName = "Rate" OrElse ColName = "TotAmount" Then
                            strAlign = "Right"
                        Else
                            strAlign = "Left"
                        End If
                        detailHTML = detailHTML & "<TD Align=" & strAlign & "><Font face=verdana size=1>" & dtDet.Rows(j).Item(i) & "</TD>"
                    Next i
                    detailHTML = detailHTML & "</TR>" & vbCrLf
                    lineCnt = lineCnt + 1
                    ' Past TOTALLINES, the open table is closed before the page-break paragraph
                    ' and a fresh table with headings starts after it. The new heading row is why
                    ' counting restarts low.
                    If lineCnt > TOTALLINES Then
                        ' Dont change this order
                        detailHTML = detailHTML & "</table>"
                        detailHTML = detailHTML & "<P STYLE=""page-break-after:always"">"
                        detailHTML = detailHTML & DetailHeaders()
                        lineCnt = 2 'because by the time the detail is Printed, details will come into second page
                    End If
                Next j
                detailHTML = detailHTML & "</TABLE>"
                dtDet = Nothing
            End If
            ' The four parts are written in page order: opening tags, header block, detail,
            ' closing tags.
            PrintLine(1, startHTML)
            PrintLine(1, headerHTML)
            PrintLine(1, detailHTML)
            PrintLine(1, endHTML)
        Catch ex As Exception
            ' Errors are only reported. Execution then continues to show whatever Report.html
            ' exists.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        Finally
            If firstDis Then FileClose(1)
        End Try

        ' The form opens as an MDI child of the active form, even after an exception above.
        Dim f As New frmReports
        f.FileName = Application.CommonAppDataPath & "\Report.html"
        f.MdiParent = Form.ActiveForm
        f.Show()
    End Sub

    ''' <summary>
    ''' Returns an opening table tag and one bold heading cell per column of Tables(1). Callers need
    ''' DsReport to hold at least two tables. It is used at the start and after every page break so
    ''' each page repeats the headings.
    ''' </summary>
    Private Function DetailHeaders() As String
        Dim i As Int32
        Dim di As DataTable
        Dim detail As String = ""

        di = DsReport.Tables(1)
        detail = detail & "<TABLE BORDER=1 CELLSPACING=0 CellPadding=0 WIDTH=725  id=AutoNumber1 bordercolordark=White  bordercolorlight=Gray><FONT FACE=VERDANA SIZE=1>"
        detail = detail & "<TR bordercolordark=White  bordercolorlight=Gray>"
        For i = 0 To di.Columns.Count - 1
            detail = detail & "<TD><Font face=verdana size=1><b>" & di.Columns(i).ColumnName & "</td>"
        Next i
        detail = detail & "</TR>" & vbCrLf
        di = Nothing
        DetailHeaders = detail
    End Function

    ''' <summary>
    ''' Clearing both Text and Tag makes Val(Tag) 0, so every text filter drops. Company is then
    ''' restored from gblCompDet, so the company filter stays on after a clear.
    ''' </summary>
    Private Sub Clear()
        ' Let the functions name as it is
        For Each obj As Control In Me.Panel1.Controls
            If TypeOf obj Is TextBox Then
                obj.Text = ""
                obj.Tag = ""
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
        txtCompany.Text = Trim(gblCompDet.Company)
        txtCompany.Tag = Val(gblCompDet.CompanyId)


    End Sub

    ''' <summary>
    ''' Array positions map to controls by index; 10 through 13 are not read. The array needs at
    ''' least 16 elements, or indexing throws.
    ''' </summary>
    Private Sub DisableControls(ByVal arrayValue() As Boolean)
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


    Private Sub butClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClear.Click
        Clear()
    End Sub


    Private Sub butExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butExit.Click
        Me.Close()
    End Sub

    Private Sub chkDateFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDateFilter.Click
    End Sub

    ''' <summary>
    ''' Clearing the text also clears Tag so the old id no longer filters; the Buyer, Country and
    ''' Garment handlers do the same.
    ''' </summary>
    Private Sub txtCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        If Len(txtCompany.Text) = 0 Then txtCompany.Tag = ""
    End Sub

    Private Sub txtBuyer_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyUp
        If Len(txtBuyer.Text) = 0 Then txtBuyer.Tag = ""
    End Sub

    Private Sub txtCountry_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCountry.KeyUp
        If Len(txtCountry.Text) = 0 Then txtCountry.Tag = ""
    End Sub

    Private Sub txtGarment_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarment.KeyUp
        If Len(txtGarment.Text) = 0 Then txtGarment.Tag = ""
    End Sub
    ''' <summary>
    ''' For the two status tags the field selector is widened and centred: a form 800 wide and a
    ''' panel 400 wide give x = 200. Any other tag shows the simpler GrpCustomize box.
    ''' </summary>
    Private Sub btnColumn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnColumn.Click
        If Me.Tag = "OrdFabStatus" Then
            Me.PnlFieldSelector.Width = Panel1.Width + 5
            PnlFieldSelector.Location = New Point((Me.Width - PnlFieldSelector.Width) / 2, (Me.Height - PnlFieldSelector.Height) / 2)
            PnlFieldSelector.Visible = True
            PnlFieldSelector.BringToFront()
            FldColumn.Visible = True
            FldColumn.BringToFront()
        ElseIf Me.Tag = "OrdTrimStatus" Then

            Me.PnlFieldSelector.Width = Panel1.Width + 5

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
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GrpCustomize.Visible = False
        GrpCustomize.SendToBack()

    End Sub

    ''' <summary>
    ''' Refills the checklist with a fixed set of columns; the second argument sets each item's
    ''' initial checked state.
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
    ''' Color is offered only when cmbStyle index 1 is selected, and FacDelDt only when the form's
    ''' Tag is "BOR".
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
        If Me.Tag = "BOR" Then ChkLstCol.Items.Add("FacDelDt", True)
    End Function
    ''' <summary>
    ''' The column set depends on Tag. "BORC" drops DelvDt and ShipQty but adds WoNo and Factory.
    ''' BalQty appears only for BOR, POR, SOR and ASOR.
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
            ChkLstCol.Items.Add("BalQty", True) 'New Fields
        End If
        ChkLstCol.Items.Add("Rate", True)
        ChkLstCol.Items.Add("Curr", False)
        If Me.Tag = "BORC" Then
            ChkLstCol.Items.Add("WoNo", True)
            ChkLstCol.Items.Add("Factory", True)
        End If
    End Sub
    ''' <summary>
    ''' Keeps both date pickers enabled only while the date filter is checked.
    ''' </summary>
    Private Sub chkDateFilter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDateFilter.CheckedChanged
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
    ''' Unselects picker columns whose value a filter already fixes to one value. Company is cleared
    ''' on either text or Tag. IpoNo is cleared on any non-blank text, even non-numeric text.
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

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        PnlFieldSelector.Visible = False
    End Sub
    ''' <summary>
    ''' StrFields gets the selected tags joined by commas. The panel stays open until at least one
    ''' field is chosen.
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
