Imports System.Text

Public Class frmOrdStatusRep
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region
#Region "Declaration"
    ''' <summary>
    ''' Persists the field picker's selection to PlanOrderStatus.xml under the "OrderStatus" key.
    ''' Load reads it once the picker has been filled, and CmdExit_Click writes it back.
    ''' </summary>
    Dim XmlSet As New clsXMLsave
    ''' <summary>
    ''' Rows of tblTReportDtl marked selected = 'T'. OrderFieldSelector refreshes it, and so does
    ''' every report run. OrderReport uses it to look up widths and alignments by ColumnCaption.
    ''' </summary>
    Dim FieldDs As New DataSet
#End Region
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Resets every filter to its unfiltered state. The Tags matter more than the Text: GetHeader
    ''' and GetCondition build from the Tags. Garment type returns to Woven, so a cleared form still
    ''' filters to H.GarmentType='W'. The ship range is ignored until chkdate is checked again.
    ''' </summary>
    Private Sub ClearText()
        txtCompany.Text = ""
        txtCompany.Tag = ""
        txtBuyer.Text = ""
        txtBuyer.Tag = ""
        txtSeason.Text = ""
        txtSeason.Tag = ""
        txtGarment.Text = ""
        txtGarment.Tag = ""
        txtmerch.Text = ""
        txtmerch.Tag = ""
        txtStyle.Text = ""
        txtStyle.Tag = ""
        cboFlag.Text = ""
        cboOrderType.Text = ""
        cboGarmentType.Text = "Woven"
        cboPriority.Text = ""
        ' Today is converted to text with the current culture, so IsDate and DtToYMD later read
        ' these boxes back in that same format.
        txtIndDt.Text = Today
        txtShipFrom.Text = Today
        txtShipto.Text = ""
        chkdate.Checked = False
        txtIpoNo.Text = ""
        txtIpoNo.Tag = ""
    End Sub
    ''' <summary>
    ''' Opens the company search, seeded with the typed text. Only a confirmed pick (Ret True)
    ''' replaces the box. A cancelled search leaves both Text and Tag as they were.
    ''' </summary>
    Private Sub CompanyHelp()
        Dim retval As New clsGblSearch
        Dim CompanyId As New clsGblSearch.CompanyType
        CompanyId = retval.CompanyHelp(Trim(txtCompany.Text))
        If CompanyId.Ret = True Then
            txtCompany.Text = Trim(CompanyId.Company)
            ' The Tag holds the numeric id through Val. StyleHelp, IpoNoHelp, GetHeader and
            ' GetCondition treat a Val of 0 as "no company filter".
            txtCompany.Tag = Val(CompanyId.CompanyId)
        End If
    End Sub

    Private Sub BuyerHelp()
        Dim retval As New clsGblSearch
        Dim Buyer As New clsGblSearch.BuyerType
        ' A failed or cancelled search exits early, keeping the previous buyer name and id.
        Buyer = retval.BuyerHelp(Trim(txtBuyer.Text), True, 0)
        If Buyer.Ret = False Then
            Exit Sub
        End If
        txtBuyer.Text = Buyer.Buyer
        txtBuyer.Tag = Buyer.BuyerId
    End Sub

    Private Sub SeasonHelp()
        Dim retval As New clsGblSearch
        Dim Season As New clsGblSearch.SeasonType
        Season = retval.SeasonMaster(Trim(txtSeason.Text))
        If Season.Ret = True Then
            txtSeason.Text = Trim(Season.Season)
            txtSeason.Tag = Val(Season.SeasonId)
        End If
    End Sub

    Private Sub Garmenthelp()
        Dim retval As New clsGblSearch
        Dim Garment As New clsGblSearch.GarmentType
        'garment type is passed when the help is called
        Garment = retval.GarmentMaster(Trim(txtGarment.Text), True, Choose(cboGarmentType.SelectedIndex + 1, "W", "K", "L", "O"), "")
        If Garment.Ret = True Then
            txtGarment.Text = Trim(Garment.Garment)
            txtGarment.Tag = Val(Garment.GarmentId)
        End If
    End Sub

    ''' <summary>
    ''' Builds a style filter from whatever company, buyer and season ids are set, then offers a
    ''' multi-select of distinct styles from styleview. The picks are stored twice: Text gets a
    ''' plain comma list for display, and Tag gets a quoted SQL list. IpoNoHelp and GetCondition
    ''' place that Tag inside an IN (...) clause.
    ''' </summary>
    Private Sub StyleHelp()
        Dim tmpal As New clsGblSearch, lintloop As Integer
        Dim style As New clsGblSearch.GeneralDistinctHlpMulti
        Dim strCond As String = "len(Style)>0"
        ' Each id narrows the list only when its Tag holds a positive id, so cleared fields do not
        ' restrict the search.
        If Val(txtCompany.Tag) > 0 Then strCond = strCond & "and CompanyId=" & Val(txtCompany.Tag)
        If Val(txtBuyer.Tag) > 0 Then strCond = strCond & " and BuyerId=" & Val(txtBuyer.Tag)
        If Val(txtSeason.Tag) > 0 Then strCond = strCond & " and SeasonId=" & Val(txtSeason.Tag)
        style = tmpal.GeneralDistinctHelpMulti("Style", "Style", "styleview", strCond, "")
        If style.Ret = True Then
            txtStyle.Text = style.RetVal(0)
            txtStyle.Tag = QuoteSqlText(style.RetVal(0))
            ' Element 0 was written above, so the loop starts at 1. With a single pick, UBound is
            ' 0 and the loop body never runs. For picks A1 and O'B, Text becomes "A1,O'B" and Tag
            ' becomes "'A1','O''B'".
            For lintloop = 1 To UBound(style.RetVal)
                txtStyle.Text = txtStyle.Text & "," & style.RetVal(lintloop)
                txtStyle.Tag = txtStyle.Tag & "," & QuoteSqlText(style.RetVal(lintloop))
            Next
        End If
        style = Nothing
    End Sub

    ''' <summary>
    ''' Wraps a value as a SQL string literal, doubling any embedded quote: O'B becomes 'O''B'.
    ''' Appending "" turns Nothing into an empty string, so Nothing yields ''.
    ''' </summary>
    Private Function QuoteSqlText(ByVal Value As String) As String
        Return "'" & Replace(Value & "", "'", "''") & "'"
    End Function

    ''' <summary>
    ''' The merchandiser's numeric user id goes into the Tag. GetCondition turns it into H.UserID
    ''' and GetHeader displays it.
    ''' </summary>
    Private Sub Merchhelp()
        Dim tmpal As New clsGblSearch
        Dim merchandiser As New clsGblSearch.UsersType
        merchandiser = tmpal.UsersHelp(Trim(txtmerch.Text), 1, "Y", "Users Help")
        If merchandiser.Ret = True Then
            txtmerch.Tag = Val(merchandiser.userid)
            txtmerch.Text = Trim(merchandiser.UserName)
        End If
    End Sub
    ''' <summary>
    ''' Offers a multi-select of IPO numbers restricted by every filter already set, and always
    ''' restricted to rows with Closed = 'N'. The picks are joined into Text and a quoted Tag list,
    ''' the same way StyleHelp does it. The return value is never assigned, and both callers ignore
    ''' it.
    ''' </summary>
    Private Function IpoNoHelp() As Object
        Dim tmpal As New clsGblSearch
        Dim Ipono As New clsGblSearch.IPONOMulti, lintloop As Integer, strcond As String
        ' strcond starts as Nothing, which concatenates as empty, so the filter begins " and 1=1"
        ' and every later clause is appended after it.
        strcond = strcond & " and 1=1"
        If Val(txtCompany.Tag) > 0 Then strcond = strcond & "and CompanyId=" & Val(txtCompany.Tag)
        If Val(txtBuyer.Tag) > 0 Then strcond = strcond & " and BuyerId=" & Val(txtBuyer.Tag)
        If Val(txtSeason.Tag) > 0 Then strcond = strcond & " and SeasonId=" & Val(txtSeason.Tag)
        If Val(txtGarment.Tag) > 0 Then strcond = strcond & " and GarmentId=" & Val(txtGarment.Tag)
        ' The Tag already holds a quoted list from StyleHelp. UCase uppercases the quoted values
        ' as well as the rest of the clause.
        If Trim(txtStyle.Tag) <> "" Then strcond = strcond & " and Style in (" & UCase(Trim(txtStyle.Tag)) & ")"
        If Len(strcond) > 0 Then strcond = strcond & " and Closed = 'N'" Else strcond = strcond & " Closed = 'N'"
        Ipono = tmpal.IPOHelpMulti("", strcond, False, False, False)
        If Ipono.Ret = False Then Exit Function
        ' A single picked IPO (UBound 0) also fills company and buyer from that IPO's row. The
        ' header and the report condition then narrow to the same company and buyer.
        If UBound(Ipono.Ipono) = 0 Then
            txtCompany.Text = Trim(Ipono.Company(0))
            txtCompany.Tag = Val(Ipono.CompanyID(0))
            txtBuyer.Text = Trim(Ipono.Buyer(0))
            txtBuyer.Tag = Val(Ipono.BuyerID(0))
        End If
        ' Element 0 is read whenever Ret is True, so the help is relied on to return at least one
        ' IPO.
        txtIpoNo.Text = Trim(Ipono.Ipono(0))
        txtIpoNo.Tag = QuoteSqlText(Trim(Ipono.Ipono(0)))
        For lintloop = 1 To UBound(Ipono.Ipono)
            txtIpoNo.Text = txtIpoNo.Text & "," & Trim(Ipono.Ipono(lintloop))
            txtIpoNo.Tag = txtIpoNo.Tag & "," & QuoteSqlText(Trim(Ipono.Ipono(lintloop)))
        Next
    End Function

    ''' <summary>
    ''' Enter or F2 opens the search. The same key pattern is used for buyer, season, garment,
    ''' style, IPO and merchandiser.
    ''' </summary>
    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            CompanyHelp()
        End If
    End Sub

    Private Sub lblCompany_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        CompanyHelp()
    End Sub

    ''' <summary>
    ''' Emptying the box clears the id, so the filter drops out. An edit that leaves any text keeps
    ''' the old id, and that id still drives the filters.
    ''' </summary>
    Private Sub txtCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        If Len(txtCompany.Text) = 0 Then
            txtCompany.Tag = ""
        End If
    End Sub

    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            BuyerHelp()
        End If
    End Sub

    Private Sub lblBuyer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        BuyerHelp()
    End Sub

    Private Sub txtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyUp
        If Len(txtBuyer.Text) = 0 Then
            txtBuyer.Tag = ""
        End If
    End Sub

    Private Sub txtSeason_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            SeasonHelp()
        End If
    End Sub

    Private Sub lblSeason_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSeason.Click
        SeasonHelp()
    End Sub

    Private Sub txtSeason_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyUp
        If Len(txtSeason.Text) = 0 Then
            txtSeason.Tag = ""
        End If
    End Sub

    Private Sub txtGarment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarment.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Garmenthelp()
        End If
    End Sub

    Private Sub lblGarment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGarment.Click
        Garmenthelp()
    End Sub

    Private Sub txtGarment_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarment.KeyUp
        If Len(txtGarment.Text) = 0 Then
            txtGarment.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Style and IPO clear their quoted Tag lists on TextChanged rather than KeyUp, but only when
    ''' the text becomes blank. Partial edits keep the previous list.
    ''' </summary>
    Private Sub txtStyle_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStyle.TextChanged
        If Trim(txtStyle.Text) = "" Then
            txtStyle.Tag = ""
        End If
    End Sub

    Private Sub txtStyle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            StyleHelp()
        End If
    End Sub

    Private Sub lblStyle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStyle.Click
        StyleHelp()
    End Sub

    Private Sub txtIpoNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIpoNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            IpoNoHelp()
        End If
    End Sub

    Private Sub txtIpoNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIpoNo.TextChanged
        If Trim(txtIpoNo.Text) = "" Then
            txtIpoNo.Tag = ""
        End If
    End Sub

    Private Sub lblIpoNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblIpoNo.Click
        IpoNoHelp()
    End Sub

    Private Sub txtmerch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtmerch.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Merchhelp()
        End If
    End Sub

    Private Sub txtmerch_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtmerch.KeyUp
        If Len(txtmerch.Text) = 0 Then
            txtmerch.Tag = ""
        End If
    End Sub

    Private Sub lblMerch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMerch.Click
        Merchhelp()
    End Sub

    ''' <summary>
    ''' Shows the field picker panel above the other controls. CmdExit_Click hides it again once at
    ''' least one field is selected.
    ''' </summary>
    Private Sub btnCustomize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCustomize.Click
        pnlCustomise.Visible = True
        pnlCustomise.BringToFront()
    End Sub

    ''' <summary>
    ''' Fetches the configured extra report columns through the web service. The reply's XML is
    ''' reparsed into a DataSet by cnvtToDs. This local FieldDs hides the form-level field, so the
    ''' caller must assign the result itself.
    ''' </summary>
    Private Function GetFieldDs() As DataSet
        Dim FieldDs As New DataSet, XmlStr As String, myXmldocument As New System.Xml.XmlDocument
        Dim Wovserv As New WovenServ.WovenService, dsTempDs As New DataSet
        Dim Strcond As String

        Strcond = "select * from tblTReportDtl where selected = 'T'"
        XmlStr = Wovserv.FillDatasetFromQuery(Strcond, Nothing).OuterXml
        myXmldocument.LoadXml(XmlStr)
        FieldDs = cnvtToDs(myXmldocument)
        Return FieldDs
    End Function

    ''' <summary>
    ''' Refills the picker. It first adds twelve fixed columns, then one column per configured row.
    ''' Each AddField pairs a caption with a SQL select expression. GetSelectedTagAsString joins the
    ''' chosen expressions into GetOrderDataSet's select list, which is why the prefixes O, A and V
    ''' match that query's aliases.
    ''' </summary>
    Private Function OrderFieldSelector()
        Dim cnt As Integer
        FieldDs = New DataSet
        FieldDs = GetFieldDs()
        With FldColumn
            .CLEAR()
            .Visible = True
            .MaxRows = 10
            .AddField("Merchandiser", "O.Username as Merchandiser ", True)
            .AddField("Buyer", "O.BShCode as Buyer", True)
            .AddField("IpoNo", "O.IpoNo", True)
            .AddField("OrderNo", "O.OrderNo", True)
            ' Style 103 converts the date to dd/mm/yyyy text. The alias keeps the result column
            ' named OrderDt, which OrderReport's fixed cases match.
            .AddField("OrderDt", "convert(varchar(10),O.OrderDt,103) as OrderDt", True)
            .AddField("ShipDt", "convert(varchar(10),O.ShipDt,103) as ShipDt", True)
            .AddField("Style", "O.Style", True)
            .AddField("ArtNo", "O.ArtNo", True)
            .AddField("Season", "O.Season", True)
            .AddField("Garment", "O.Garment", True)
            .AddField("Color", "A.Color", True)
            .AddField("OrderQty", "A.OrderQty", True)

            ' Each configured row becomes "V.<ColumnName> as <ColumnCaption>". The caption
            ' therefore becomes the result column's name, and OrderReport looks that name up again
            ' in FieldDs to get the row's width and alignment.
            For cnt = 0 To FieldDs.Tables(0).Rows.Count - 1
                .AddField(FieldDs.Tables(0).Rows(cnt).Item("ColumnCaption"), "V." & FieldDs.Tables(0).Rows(cnt).Item("ColumnName") & " as " & FieldDs.Tables(0).Rows(cnt).Item("ColumnCaption"), True)
            Next
            .Show()
        End With
    End Function

    ''' <summary>
    ''' Renders the active filters as a four-cell-wide table, with two label/value pairs per row.
    ''' count tracks how many pairs have been written, and a row is closed after each even-numbered
    ''' pair. With company, buyer and season set, the row closes after buyer (count 2), and season
    ''' (count 3) is left open for the final padding step.
    ''' </summary>
    Private Function GetHeader() As String
        Dim Sb As New StringBuilder, count As Integer

        Dim Comp As Boolean

        Sb.Append("<table border = 1 width = 1000 bordercolorlight = Gray bordercolordark = white cellspacing = 0>")

        Sb.Append("<tr>")
        ' Id-based filters are shown only when their Tag holds a nonzero id, matching the tests
        ' GetCondition uses. The visible Text is what gets printed.
        If Val(txtCompany.Tag) <> 0 Then
            Sb.Append("<td width = 25%><b>Company</b></td><td width = 25%>" & txtCompany.Text & "</td>")
            count = count + 1
            ' count / 2 is floating-point division, so it equals its ceiling only for even counts.
            ' For count 3, 1.5 is compared with 2, giving False.
            Comp = count / 2 = Math.Ceiling(count / 2)
            If Comp = True Then
                Sb.Append("</tr>")
            End If
        End If

        If Val(txtBuyer.Tag) <> 0 Then
            Sb.Append("<td width = 25%><b>Buyer</b></td><td width = 25%>" & txtBuyer.Text & "</td>")
            count = count + 1
            Comp = count / 2 = Math.Ceiling(count / 2)
            If Comp = True Then
                Sb.Append("</tr>")
            End If
        End If

        If Val(txtSeason.Tag) <> 0 Then
            Sb.Append("<td width = 25%><b>Season</b></td><td width = 25%>" & txtSeason.Text & "</td>")
            count = count + 1
            Comp = count / 2 = Math.Ceiling(count / 2)
            If Comp = True Then
                Sb.Append("</tr>")
            End If
        End If

        If Val(txtGarment.Tag) <> 0 Then
            Sb.Append("<td width = 25%><b>Garment</b></td><td width = 25%>" & txtGarment.Text & "</td>")
            count = count + 1
            Comp = count / 2 = Math.Ceiling(count / 2)
            If Comp = True Then
                Sb.Append("</tr>")
            End If
        End If

        If Val(txtmerch.Tag) <> 0 Then
            Sb.Append("<td width = 25%><b>Merchandiser</b></td><td width = 25%>" & txtmerch.Text & "</td>")
            count = count + 1
            Comp = count / 2 = Math.Ceiling(count / 2)
            If Comp = True Then
                Sb.Append("</tr>")
            End If
        End If

        If Trim(txtStyle.Tag) <> "" Then
            Sb.Append("<td width = 25%><b>Style</b></td><td width = 25%>" & txtStyle.Text & "</td>")
            count = count + 1
            Comp = count / 2 = Math.Ceiling(count / 2)
            If Comp = True Then
                Sb.Append("</tr>")
            End If
        End If

        If Trim(txtIpoNo.Tag) <> "" Then
            Sb.Append("<td width = 25%><b>IpoNo</b></td><td width = 25%>" & txtIpoNo.Text & "</td>")
            count = count + 1
            Comp = count / 2 = Math.Ceiling(count / 2)
            If Comp = True Then
                Sb.Append("</tr>")
            End If
        End If

        ' Combo filters are shown whenever their text is non-empty. After ClearText the garment
        ' type reads Woven, so it normally appears.
        If Len(cboGarmentType.Text) <> 0 Then
            Sb.Append("<td width = 25%><b>Garment Type </b></td><td width = 25%>" & cboGarmentType.Text & "</td>")
            count = count + 1
            Comp = count / 2 = Math.Ceiling(count / 2)
            If Comp = True Then
                Sb.Append("</tr>")
            End If
        End If

        If Len(cboOrderType.Text) <> 0 Then
            Sb.Append("<td width = 25%><b>Order Type </b></td><td width = 25%>" & cboOrderType.Text & "</td>")
            count = count + 1
            Comp = count / 2 = Math.Ceiling(count / 2)
            If Comp = True Then
                Sb.Append("</tr>")
            End If
        End If

        If Len(cboFlag.Text) <> 0 Then
            Sb.Append("<td width = 25%><b>Flag </b></td><td width = 25%>" & cboFlag.Text & "</td>")
            count = count + 1
            Comp = count / 2 = Math.Ceiling(count / 2)
            If Comp = True Then
                Sb.Append("</tr>")
            End If
        End If

        If Len(cboPriority.Text) <> 0 Then
            Sb.Append("<td width = 25%><b>Priority </b></td><td width = 25%>" & cboPriority.Text & "</td>")
            count = count + 1
            Comp = count / 2 = Math.Ceiling(count / 2)
            If Comp = True Then
                Sb.Append("</tr>")
            End If
        End If

        ' Follows the same test as GetCondition: the indicate date appears only when the text
        ' parses as a date and chkIndt is checked. It skips the per-pair row close, and the final
        ' parity check below handles that instead.
        If IsDate(txtIndDt.Text) = True Then
            If chkIndt.Checked = True Then
                Sb.Append("<td width = 25%><b>Indicate Date </b></td><td width = 25%>" & txtIndDt.Text & "</td>")
                count = count + 1
            End If
        End If

        ' An even total closes the row. An odd total adds two empty cells first, so the last row
        ' still has four cells.
        Comp = count / 2 = Math.Ceiling(count / 2)

        If Comp = True Then
            Sb.Append("</tr>")
        Else
            Sb.Append("<td width = 25%>&nbsp;</td><td width = 25%>&nbsp;</td></tr>")
        End If
        Sb.Append("</table><br>")

        Return Sb.ToString
    End Function

    ''' <summary>
    ''' Assembles the whole report page. It writes the styles, the run date twice, and GetHeader's
    ''' filter table. Then it writes a header row and one row per order, colouring a row when its
    ''' status calls for it. The return value is the HTML string.
    ''' </summary>
    Private Function OrderReport(ByVal OrdDs As DataSet, ByVal FieldDs As DataSet)
        Dim Sb As New StringBuilder, cnt As Integer, ColStr As String, MyRow() As DataRow, TdCaption As String

        Sb.Append("<html>")
        Sb.Append("<STYLE TYPE=""text/css"">" & vbCrLf)
        Sb.Append("td {Font:0.3cm ""Verdana""; }" & vbCrLf)
        Sb.Append("</Style>")
        Sb.Append("<h6 align = right>" & Now.ToShortDateString & "</h6>")
        Sb.Append("<h4 align = center> Order Status Report as on " & Now.ToShortDateString & "</h4>")
        Sb.Append(GetHeader)

        Sb.Append("<table border = 1 bordercolorlight = Gray bordercolordark = white cellspacing = 0>")

        Sb.Append("<tr><td width = 4><b>Slno</b></td>")
        ' The bound Count - 3 stops two columns short of the end. This hides V.Closed and
        ' V.Priority, which GetOrderDataSet always appends last. With 14 columns, indexes 0 to 11
        ' are shown.
        For cnt = 0 To OrdDs.Tables(0).Columns.Count - 3

            Dim TDWidth As Double, arr() As String, r As Integer
            ' Names are compared in upper case, so casing differences in returned column names
            ' still match the fixed cases. Merchandiser has no case of its own, so it falls to
            ' Case Else.
            Select Case UCase(OrdDs.Tables(0).Columns(cnt).ColumnName)
                Case "BUYER"
                    Sb.Append("<td width = 14><b>Buyer</b></td>")
                Case "IPONO"
                    Sb.Append("<td width = 6><b>IpoNo</b></td>")
                Case "ORDERNO"
                    Sb.Append("<td width = 8><b>OrderNo</b></td>")
                Case "ORDERDT"
                    Sb.Append("<td width = 6><b>OrderDt</b></td>")
                Case "SHIPDT"
                    Sb.Append("<td width = 6><b>ShipDt</b></td>")
                Case "STYLE"
                    Sb.Append("<td width = 100><b>Style</b></td>")
                Case "ARTNO"
                    Sb.Append("<td width = 8><b>ArtNo</b></td>")
                Case "SEASON"
                    Sb.Append("<td width = 8><b>Season</b></td>")
                Case "GARMENT"
                    Sb.Append("<td width = 10><b>Garment</b></td>")
                Case "COLOR"
                    Sb.Append("<td width = 6><b>Color</b></td>")
                Case "ORDERQTY"
                    Sb.Append("<td width = 6><b>OrderQty</b></td>")
                Case Else
                    ' The picker caption is also the column name, so it finds the configured row.
                    ' Colwidth passes through Val, which turns non-numeric text into 0.
                    ' Unconfigured columns get a header cell with no width.
                    MyRow = FieldDs.Tables(0).Select("ColumnCaption = '" & Trim(OrdDs.Tables(0).Columns(cnt).ColumnName) & "'")
                    If MyRow.Length > 0 Then
                        Sb.Append("<td width = " & Val(MyRow(0).Item("Colwidth")).ToString & "><b>" & OrdDs.Tables(0).Columns(cnt).ColumnName & "</b></td>")
                    Else
                        Sb.Append("<td><b>" & OrdDs.Tables(0).Columns(cnt).ColumnName & "</b></td>")
                    End If
            End Select
        Next
        Sb.Append("</tr>")


        ' Closed = "C" colours the row blue and Priority = "H" colours it maroon. Priority is
        ' tested second, so a row that is both is maroon. The style is repeated on every cell of
        ' the row.
        For r As Integer = 0 To OrdDs.Tables(0).Rows.Count - 1
            TdCaption = ""
            If OrdDs.Tables(0).Rows(r).Item("Closed") = "C" Then
                TdCaption = "style=""COLOR: blue"""
            End If
            If OrdDs.Tables(0).Rows(r).Item("Priority") = "H" Then
                TdCaption = "style=""COLOR: maroon"""
            End If
            ' The serial number is one-based: the first data row shows 1.
            Sb.Append("<tr><td " & TdCaption & " >" & (r + 1).ToString & "</td>")
            For c As Integer = 0 To OrdDs.Tables(0).Columns.Count - 3
                Select Case UCase(OrdDs.Tables(0).Columns(c).ColumnName)
                    Case "BUYER"
                        Sb.Append("<td " & TdCaption & " >" & OrdDs.Tables(0).Rows(r).Item("Buyer") & "</td>")
                    Case "IPONO"
                        Sb.Append("<td " & TdCaption & " >" & OrdDs.Tables(0).Rows(r).Item("IpoNo") & "</td>")
                    Case "ORDERNO"
                        Sb.Append("<td " & TdCaption & " >" & OrdDs.Tables(0).Rows(r).Item("OrderNo") & "</td>")
                    Case "ORDERDT"
                        Sb.Append("<td " & TdCaption & " >" & OrdDs.Tables(0).Rows(r).Item("OrderDt") & "</td>")
                    Case "SHIPDT"
                        Sb.Append("<td " & TdCaption & " >" & OrdDs.Tables(0).Rows(r).Item("ShipDt") & "</td>")
                    Case "STYLE"
                        Sb.Append("<td " & TdCaption & " >" & OrdDs.Tables(0).Rows(r).Item("Style") & "</td>")
                    Case "ARTNO"
                        ' The trailing &nbsp; keeps the cell visible even when ArtNo is empty.
                        Sb.Append("<td " & TdCaption & " >" & OrdDs.Tables(0).Rows(r).Item("ArtNo") & "&nbsp;</td>")
                    Case "SEASON"
                        Sb.Append("<td " & TdCaption & " >" & OrdDs.Tables(0).Rows(r).Item("Season") & "</td>")
                    Case "GARMENT"
                        Sb.Append("<td " & TdCaption & " >" & OrdDs.Tables(0).Rows(r).Item("Garment") & "</td>")
                    Case "COLOR"
                        Sb.Append("<td " & TdCaption & " >" & OrdDs.Tables(0).Rows(r).Item("Color") & "</td>")
                    Case "ORDERQTY"
                        Sb.Append("<td " & TdCaption & " >" & OrdDs.Tables(0).Rows(r).Item("OrderQty") & "</td>")
                    Case Else
                        MyRow = FieldDs.Tables(0).Select("ColumnCaption = '" & Trim(OrdDs.Tables(0).Columns(c).ColumnName) & "'")
                        If MyRow.Length > 0 Then
                            ' The configured Alignment code sets the cell's alignment: 0 for left,
                            ' 1 for right, 2 for center.
                            Select Case Val(MyRow(0).Item("Alignment"))
                                Case 0
                                    Sb.Append("<td  " & TdCaption & " align = left>" & OrdDs.Tables(0).Rows(r).Item(OrdDs.Tables(0).Columns(c).ColumnName) & "&nbsp;</b></td>")
                                Case 1
                                    Sb.Append("<td  " & TdCaption & " align = right>" & OrdDs.Tables(0).Rows(r).Item(OrdDs.Tables(0).Columns(c).ColumnName) & "&nbsp;</b></td>")
                                Case 2
                                    Sb.Append("<td  " & TdCaption & " align = center>" & OrdDs.Tables(0).Rows(r).Item(OrdDs.Tables(0).Columns(c).ColumnName) & "&nbsp;</b></td>")
                            End Select
                        Else
                            ' Unconfigured extra columns, such as Merchandiser, are padded with
                            ' &nbsp; on both sides.
                            Sb.Append("<td " & TdCaption & " >&nbsp;" & OrdDs.Tables(0).Rows(r).Item(OrdDs.Tables(0).Columns(c).ColumnName) & "&nbsp;</td>")
                        End If
                End Select
            Next
            Sb.Append("</tr>")
        Next
        Sb.Append("</table>")
        Sb.Append("</html>")
        Return Sb.ToString
    End Function

    ''' <summary>
    ''' The settings file lives beside the executable. OrderFieldSelector fills FldColumn with every
    ''' field before ReadXml is given the picker.
    ''' </summary>
    Private Sub frmOrdStatusRep_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        XmlSet.FileName = System.Windows.Forms.Application.StartupPath & "\PlanOrderStatus.xml"

        OrderFieldSelector()

        XmlSet.ReadXml("OrderStatus", FldColumn)
    End Sub

    ''' <summary>
    ''' The joined tag string becomes GetOrderDataSet's select list, so an empty selection is
    ''' refused before anything is saved. Any exception while hiding the panel or writing the XML is
    ''' caught and dropped without a message.
    ''' </summary>
    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Try


            Dim Str As String = FldColumn.GetSelectedTagAsString(",")
            If Trim(Str) = "" Then
                MsgBox("Please select Any One Value", MsgBoxStyle.Critical, "Order Status")
                Exit Sub
            End If
            pnlCustomise.SendToBack()
            pnlCustomise.Visible = False
            XmlSet.WriteXml("OrderStatus", FldColumn)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Any exception raised while building or showing the report is reported in a message box under
    ''' the form's title.
    ''' </summary>
    Private Sub btnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReport.Click
        Try
            OrderStatusReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Returns a WHERE fragment in which every clause begins with "and". This lets it follow the
    ''' query's "Where 1=1". With no filters set, it returns Nothing, which concatenates as an empty
    ''' string. The aliases are O for qrybookedorders, H for tblORderhdr and V for vSettings.
    ''' </summary>
    Private Function GetCondition() As String
        Dim StrCond As String

        ' The ship date range applies only while chkdate is checked. Both ends pass through
        ' DtToYMD before being quoted.
        If chkdate.Checked = True Then
            StrCond = StrCond & " And O.ShipDT Between '" & DtToYMD(txtShipFrom.Text) & _
            "' and '" & DtToYMD(txtShipto.Text) & "'"
        End If
            If Val(txtCompany.Tag) <> 0 Then StrCond = StrCond & " And H.CompanyID=" & Val(txtCompany.Tag)
            If Val(txtBuyer.Tag) <> 0 Then StrCond = StrCond & " and H.BuyerID=" & Val(txtBuyer.Tag)
            If Val(txtSeason.Tag) <> 0 Then StrCond = StrCond & " and O.SeasonID = " & Val(txtSeason.Tag)
            If Val(txtGarment.Tag) <> 0 Then StrCond = StrCond & " And O.GarmentID=" & Val(txtGarment.Tag)
            If Val(txtmerch.Tag) <> 0 Then StrCond = StrCond & " and H.UserID=" & Val(txtmerch.Tag)
            ' These Tags already hold quoted lists built by StyleHelp and IpoNoHelp, so they go
            ' inside IN (...) as they are.
            If Trim(txtStyle.Tag) <> "" Then StrCond = StrCond & " and O.Style in (" & UCase(Trim(txtStyle.Tag)) & ")"
            If Trim(txtIpoNo.Tag) <> "" Then StrCond = StrCond & " and O.Ipono in (" & UCase(Trim(txtIpoNo.Tag)) & ")"
            ' Display text maps to one-letter codes. Text outside the listed choices adds no
            ' clause.
            If Len(cboGarmentType.Text) <> 0 Then
                If Trim(cboGarmentType.Text) = "Woven" Then
                    StrCond = StrCond & " and H.GarmentType='W'"
                ElseIf Trim(cboGarmentType.Text) = "Knit" Then
                    StrCond = StrCond & " and H.GarmentType='K'"
                ElseIf Trim(cboGarmentType.Text) = "Leather" Then
                    StrCond = StrCond & " and H.GarmentType='L'"
                ElseIf Trim(cboGarmentType.Text) = "Others" Then
                    StrCond = StrCond & " and H.GarmentType='O'"
                End If
            End If
            If Len(cboOrderType.Text) <> 0 Then
                If Trim(cboOrderType.Text) = "Bulk" Then
                    StrCond = StrCond & " and H.OrderType='B'"
                ElseIf Trim(cboOrderType.Text) = "Sample" Then
                    StrCond = StrCond & " and H.OrderType='S'"
                End If
            End If

            ' Current maps to Closed = 'C', the same code OrderReport colours blue.
            If Len(cboFlag.Text) <> 0 Then
                If Trim(cboFlag.Text) = "Active" Then
                    StrCond = StrCond & " and V.Closed ='N'"
                ElseIf Trim(cboFlag.Text) = "Close" Then
                    StrCond = StrCond & " and V.Closed='Y'"
                ElseIf Trim(cboFlag.Text) = "Current" Then
                    StrCond = StrCond & " and V.Closed='C'"

                End If
            End If
            If Len(cboPriority.Text) <> 0 Then
                If Trim(cboPriority.Text) = "Normal" Then
                    StrCond = StrCond & " and V.Priority ='N'"
                ElseIf Trim(cboPriority.Text) = "Low" Then
                    StrCond = StrCond & " and V.Priority='L'"
                ElseIf Trim(cboPriority.Text) = "High" Then
                    StrCond = StrCond & " and V.Priority='H'"
                End If
            End If
            ' Uses the same two tests as GetHeader, so the header shows the indicate date exactly
            ' when it filters.
            If IsDate(txtIndDt.Text) = True Then
                If chkIndt.Checked = True Then
                    StrCond = StrCond & " and V.NextInDt='" & DtToYMD(txtIndDt.Text) & "'"
                End If
            End If
        Return StrCond
    End Function


    ''' <summary>
    ''' Joins the picker's expressions into the select list and runs the joined query through the
    ''' web service. V.Closed and V.Priority must stay last: OrderReport drops the final two columns
    ''' by position and reads those two by name. Rows are ordered by A.OrderID.
    ''' </summary>
    Private Function GetOrderDataSet(ByVal StrCond As String) As DataSet
        Dim dsData As New DataSet, WovServ As New WovenServ.WovenService, XmlStr As String, MyXmlDoc As New System.Xml.XmlDocument
        Dim dsTempDs As New DataSet, ColStr As String, Fieldstr As String
        Fieldstr = FldColumn.GetSelectedTagAsString(",")
        ColStr = " select " & Fieldstr

        ColStr = ColStr & " ,V.Closed,V.Priority from tblAssorthdr A,vSettings V,qrybookedorders O,tblORderhdr H,tblGarmentMst G " & _
        "   Where 1=1 " & StrCond & " and h.IPONO=O.IPONO And O.OrderId=A.OrderId And O.GarmentID=G.GarmentID and A.Id = V.AssortId" & _
        " Order by A.OrderID"

        ' The service's XML reply is reparsed into a DataSet. OrderStatusReport checks that
        ' DataSet for a table named Error.
        XmlStr = WovServ.FillDatasetFromQuery(ColStr, Nothing).OuterXml
        MyXmlDoc.LoadXml(XmlStr)
        dsData = cnvtToDs(MyXmlDoc)
        Return dsData
    End Function
    ''' <summary>
    ''' Reloads FieldDs so widths and alignments reflect the current configuration, then runs
    ''' condition, query, HTML and display in that order. A DataSet with no tables shows "Records
    ''' not found". An Error table shows the Message from its first row.
    ''' </summary>
    Private Function OrderStatusReport()
        Dim dsData As New DataSet, StrCond As String, HtmlStr As String
        FieldDs = New DataSet
        FieldDs = GetFieldDs()
        StrCond = GetCondition()
        dsData = GetOrderDataSet(StrCond)
        If dsData.Tables.Count = 0 Then
            MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
        ElseIf dsData.Tables.Contains("Error") = True Then
            MsgBox(dsData.Tables("Error").Rows(0).Item("Message"), MsgBoxStyle.Information, Me.Text)
        Else
            HtmlStr = OrderReport(dsData, FieldDs)
            ShowReport(HtmlStr)

        End If

    End Function
    ''' <summary>
    ''' Writes the HTML to Report.html under the common application data path and opens it in a new
    ''' frmReports viewer. Dir returns an empty string when the file is absent, so Kill runs only on
    ''' an existing file.
    ''' </summary>
    Private Function ShowReport(ByVal HtmlStr As String)
        If Len(Dir(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html")) <> 0 Then
            Kill(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html")
        End If

        Dim fs As New System.IO.FileStream(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)
        Dim w As New System.IO.StreamWriter(fs)

        w.Write(HtmlStr)
        ' Closing the writer flushes the buffered HTML to disk before the viewer navigates to the
        ' file.
        w.Close()
        fs.Close()

        Try
            ' Each call creates a separate viewer form. Any failure to load or show it is reported
            ' with the full exception text.
            Dim ObjFrmRpt As New frmReports
            ObjFrmRpt.WebControl.Navigate2(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html")
            ObjFrmRpt.Show()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Order Status For Fabric")

        End Try

    End Function

End Class
