' Builds a budget-versus-actual report from a filter form. Four lookup boxes (company, buyer,
' merchandiser and country) are filled from search dialogs. Each dialog puts the display name in
' Text and the id in Tag, and the buyer and merchandiser boxes can hold several picks joined by "
' , ". When Show is pressed, Print turns those Tags, the year pickers and the grouping options
' into two SQL condition strings, then runs one of two stored procedures through the web service.
' It then picks one of four RDLC layouts and opens the result in a report viewer with caption and
' per-month flag parameters. The KeyUp handlers and ClearText keep Text and Tag in step, and a
' buyer-login flag read at load locks the merchandiser box to the current user.
Imports Microsoft.Reporting.WinForms
Public Class GblbudgetVvActalReport
    ''' <summary>
    ''' Opens the company search seeded with whatever is typed. On a confirmed pick, the trimmed
    ''' name goes to Text and the id to Tag, and focus moves on to the buyer box when that box can
    ''' take it. A cancelled search leaves both Text and Tag untouched.
    ''' </summary>
    Private Sub CompanyHelp()
        Dim oSearch As New clsGblSearch
        Dim p_Company As New clsGblSearch.CompanyType
        ' The wait cursor covers only the search call and is put back before the result is
        ' examined.
        Me.Cursor = Cursors.WaitCursor
        p_Company = oSearch.CompanyHelp(txtCompany.Text)
        Me.Cursor = Cursors.Default
        If p_Company.Ret = True Then
            txtCompany.Text = Trim(p_Company.Company)
            ' The id is stored as a number, so Print's Val test on this Tag sees a non-zero value
            ' only after a real pick.
            txtCompany.Tag = Val(p_Company.CompanyId)
            If txtbuyer.Enabled = True Then
                txtbuyer.Focus()
            End If
        Else : Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Lets the user pick one or more users, limited to active ones and, when a buyer is chosen, to
    ''' the chosen buyer ids. The picks are merged into the box so that its Tag becomes a " ,
    ''' "-joined list that can be placed inside an SQL in (...) clause.
    ''' </summary>
    Public Sub MerchandiserHelp()
        Dim k As Integer
        Dim oSearch As New clsGblSearch
        Dim p_Buyer As New clsGblSearch.MerchMultiBudgetCompare
        Dim StrCondition As String
        StrCondition = "And Active='Y'"
        If Trim(txtbuyer.Text) <> "" Then
            ' The buyer Tag is pasted in verbatim, so a multi-buyer Tag such as "12 , 15" becomes
            ' BuyerId in (12 , 15).
            StrCondition = StrCondition & "And BL.BuyerId in (" & Trim(txtbuyer.Tag) & ")"
        End If
        p_Buyer = oSearch.MerchandaiserMultiHelpBudgetCompare(Trim(txtmerchendiser.Text), 1, Trim(StrCondition), "Users Help")
        If p_Buyer.Ret = True Then
            For k = 0 To p_Buyer.userid.Length - 1
                ' Val reads only the leading number, so an empty Tag gives 0 and the first pick
                ' replaces the box contents. Once the Tag is non-zero, later picks append: with an
                ' empty Tag, picking ids 9 and 11 yields Tag "9 , 11", and picking them again
                ' after that appends them a second time.
                If Val(txtmerchendiser.Tag) = 0 Then
                    txtmerchendiser.Text = Trim(p_Buyer.UserName(k).ToString)
                    txtmerchendiser.Tag = Val(p_Buyer.userid(k).ToString)
                Else
                    txtmerchendiser.Text = txtmerchendiser.Text & " , " & Trim(p_Buyer.UserName(k).ToString)
                    txtmerchendiser.Tag = txtmerchendiser.Tag & " , " & Val(p_Buyer.userid(k).ToString)
                End If
            Next k
        End If
    End Sub
    ''' <summary>
    ''' Same merge as the merchandiser lookup, but over buyers. The resulting " , "-joined Tag is
    ''' spliced by Print into in (...) clauses and is also read by the merchandiser and country
    ''' lookups.
    ''' </summary>
    Private Sub BuyerHelp()
        Dim oSearch As New clsGblSearch
        Dim p_Buyer As New clsGblSearch.BuyerTypeMUltiBudgetCompare
        Dim b As Integer
        p_Buyer = oSearch.BuyerHelpMultiForBudgetComaprison(Trim(txtbuyer.Text), False, 0)
        If p_Buyer.Ret = True Then
            ' Buyer and BuyerId are read at the same index, pairing each name with its id.
            For b = 0 To p_Buyer.BuyerId.Length - 1
                ' An empty Tag (Val gives 0) means the first chosen buyer overwrites the box, and
                ' each further buyer is appended: ids 4 then 6 give Tag "4 , 6" and Text "name4 ,
                ' name6".
                If Val(txtbuyer.Tag) = 0 Then
                    txtbuyer.Text = Trim(p_Buyer.Buyer(b).ToString)
                    txtbuyer.Tag = Val(p_Buyer.BuyerId(b).ToString)
                Else
                    txtbuyer.Text = txtbuyer.Text & " , " & Trim(p_Buyer.Buyer(b).ToString)
                    txtbuyer.Tag = txtbuyer.Tag & " , " & Val(p_Buyer.BuyerId(b).ToString)
                End If
            Next b
        End If
    End Sub
    ''' <summary>
    ''' Picks a single sales country, and the result replaces the box contents instead of being
    ''' appended.
    ''' </summary>
    Public Sub CountryHelp()
        Dim oSearch As New clsGblSearch
        Dim p_Country As New clsGblSearch.CountryType
        Dim StrCondition As String = Nothing
        ' Val stops at the first comma, so with buyer Tag "4 , 6" the country list is narrowed by
        ' buyer 4 alone. With no buyer, StrCondition stays Nothing and no extra condition is
        ' passed.
        If Val(txtbuyer.Tag) <> 0 Then
            StrCondition = " And C.CountryId=AC.CountryId"
            StrCondition = StrCondition & " And BuyerId=" & Val(txtbuyer.Tag)
        End If
        p_Country = oSearch.SalesCountryMaster(StrCondition, "Country", "", 0)
        If p_Country.Ret = True Then
            txtCountry.Text = Trim(p_Country.Country)
            txtCountry.Tag = Val(p_Country.CountryId)
        End If
    End Sub
    Private Sub butexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butexit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Resets every filter to its starting state. It also runs on load, so the values set here are
    ''' the defaults the user first sees.
    ''' </summary>
    Private Sub ClearText()
        txtbuyer.Text = ""
        txtbuyer.Tag = ""
        txtCompany.Text = ""
        txtCompany.Tag = ""
        ' For a buyer login the merchandiser box holds the logged-in user, set at load, so
        ' pressing Clear must not wipe it.
        If Buyerlog <> "True" Then
            txtmerchendiser.Text = ""
            txtmerchendiser.Tag = ""
        End If
        txtCountry.Text = ""
        txtCountry.Tag = ""
        ' Index 0 of the year-type list is single-year mode and index 1 is two-year mode, as
        ' butShow, Print and the year-type handler read them.
        CmbYearType.SelectedIndex = 0
        CmbmonthType.SelectedIndex = 0
        ' The custom "yyyy" format makes each picker's Text a bare four-digit year, which Print
        ' inserts straight into the Year in (...) condition and butShow compares with Val.
        DtpYear2.Format = DateTimePickerFormat.Custom
        DtpYear2.Value = System.DateTime.Now
        DtpYear2.CustomFormat = "yyyy"
        DTPyear.Format = DateTimePickerFormat.Custom
        DTPyear.Value = System.DateTime.Now
        DTPyear.CustomFormat = "yyyy"
        ' Index 12 is the last entry handled by the month switches in Print. In the cumulative
        ' month mode it sets all twelve month flags to "False".
        CmbMonth.SelectedIndex = 12
        ' Checking the buyer-wise option raises its CheckedChanged handler when the value changes,
        ' and that handler disables the merchandiser box.
        RbtBuyerwise.Checked = True
    End Sub
    Private Sub txtCompany_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        ' Only F12 or Enter opens the search. Typing alone edits just the text, so the Tag keeps
        ' the last picked id until a search or the KeyUp handler changes it.
        If e.KeyCode = Keys.F12 Or e.KeyCode = Keys.Enter Then
            CompanyHelp()
        End If
    End Sub
    Private Sub lblCompany_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        ' Clicking the caption label reuses the key handler by faking an F12 key press, so the
        ' label and the keyboard open the same search.
        Dim ee As New KeyEventArgs(Keys.F12)
        txtCompany_KeyDown(sender, ee)
    End Sub
    Private Sub Label2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.Click
        Dim ee As New KeyEventArgs(Keys.F12)
        txtbuyer_KeyDown(sender, ee)
    End Sub
    Private Sub txtbuyer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtbuyer.KeyDown
        If e.KeyCode = Keys.F12 Or e.KeyCode = Keys.Enter Then
            BuyerHelp()
        End If
    End Sub
    Private Sub butClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClear.Click
        ClearText()
    End Sub
    Private Sub txtmerchendiser_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtmerchendiser.KeyDown
        If e.KeyCode = Keys.F12 Or e.KeyCode = Keys.Enter Then
            MerchandiserHelp()
        End If
    End Sub
    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        Dim ee As New KeyEventArgs(Keys.F12)
        txtmerchendiser_KeyDown(sender, ee)
    End Sub
    Private Sub txtCountry_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCountry.KeyDown
        If e.KeyCode = Keys.F12 Or e.KeyCode = Keys.Enter Then
            CountryHelp()
        End If
    End Sub
    Private Sub Label4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.Click
        Dim ee As New KeyEventArgs(Keys.F12)
        txtCountry_KeyDown(sender, ee)
    End Sub
    Private Sub Html_Print()
        Try

        Catch ee As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Builds two filter strings from the form, fetches data from one of two stored procedures,
    ''' then configures and shows the RDLC viewer.
    ''' </summary>
    Private Sub Print()
        Dim ds As New DataSet
        Dim ServiceObj As New WovenServ.WovenService
        Dim pMCond As New WovenServ.SqlParameter
        Dim pMCond2 As New WovenServ.SqlParameter
        Dim Param() As WovenServ.SqlParameter
        Dim doc As New Xml.XmlDataDocument
        ' strCons holds conditions on unprefixed columns (CompanyID, BuyerId, UserId), while
        ' strCons2 holds conditions under the GBH and GBD aliases. Every piece begins with "And",
        ' so each string is a chain of extra conditions rather than a full WHERE clause.
        Dim strCons, strCons2 As String
        strCons = ""
        strCons2 = ""
        Try
            ' A company id of 0 (no pick, or a Tag cleared to "") adds no company condition to
            ' either string.
            If Val(txtCompany.Tag) <> 0 Then
                strCons = strCons & " And CompanyID = " & Val(txtCompany.Tag)
                strCons2 = strCons2 & "And GBH.CompanyId=" & Val(txtCompany.Tag)
            End If
            ' A sales country is the budget row's own; the orders count through their buyer's
            ' assigned countries.
            If Val(txtCountry.Tag) <> 0 Then
                strCons = strCons & " And BuyerId in (Select BuyerId From tblCountryAssignDtl Where CountryId = " & Val(txtCountry.Tag) & ")"
                strCons2 = strCons2 & " And GBD.SalesCountryId = " & Val(txtCountry.Tag)
            End If
            ' Both groupings filter buyers the same way. They differ in the merchandiser filter:
            ' buyer-wise mode puts it only into strCons2, while the other mode puts it into both
            ' strings, matching UserId on the strCons side.
            If RbtBuyerwise.Checked = True Then
                ' Only the first id decides whether the filter applies, but the whole Tag list
                ' goes into the clause, so Tag "4 , 6" gives " And BuyerId in (4 , 6)".
                If Val(txtbuyer.Tag) <> 0 Then
                    strCons = strCons & " And BuyerId in (" & Trim(txtbuyer.Tag) & ")"
                    strCons2 = strCons2 & " And GBD.BuyerId in ( " & Trim(txtbuyer.Tag) & ")"
                End If
                ' Len checks the Tag's text, so a Tag of "" (set by ClearText or KeyUp) skips the
                ' filter. Otherwise the id list is inserted as it stands.
                If Len(txtmerchendiser.Tag) <> 0 Then
                    strCons2 = strCons2 & " And MerchandiserId in (" & Trim(txtmerchendiser.Tag) & ")"
                End If
            Else
                If Val(txtbuyer.Tag) <> 0 Then
                    strCons = strCons & " And BuyerId in (" & Trim(txtbuyer.Tag) & ")"
                    strCons2 = strCons2 & " And GBD.BuyerId in ( " & Trim(txtbuyer.Tag) & ")"
                End If
                If Len(txtmerchendiser.Tag) <> 0 Then
                    ' The same id list filters the budget rows by MerchandiserId and the strCons
                    ' rows by UserId.
                    strCons2 = strCons2 & " And GBD.MerchandiserId in ( " & Trim(txtmerchendiser.Tag) & ")"
                    strCons = strCons & " And UserId in (" & Trim(txtmerchendiser.Tag) & ")"
                End If
            End If
            If Val(CmbYearType.SelectedIndex = 0) <> 0 Then
                strCons = strCons & " And GBH.Year  in (" & Trim(DTPyear.Text) & ")"
                strCons2 = strCons2 & " And GBH.Year  in (" & Trim(DTPyear.Text) & ")"
            Else
                ' Both picker years go into one in (...) list, for example "Year in (Y,Y-1)", and
                ' that list is applied to the GBH header year in both strings.
                strCons = strCons & " And GBH.Year  in (" & Trim(DTPyear.Text) & "," & Trim(DtpYear2.Text) & ")"
                strCons2 = strCons2 & " And GBH.Year  in (" & Trim(DTPyear.Text) & "," & Trim(DtpYear2.Text) & ")"
            End If
            ' The two strings travel as procedure parameters, and the procedure is looked up by
            ' these exact names, @StrCond and @StrCond2.
            pMCond.ParameterName = "@StrCond"
            pMCond.DbType = WovenServ.DbType.String
            pMCond.Value = Trim(strCons)
            pMCond2.ParameterName = "@StrCond2"
            pMCond2.DbType = WovenServ.DbType.String
            pMCond2.Value = Trim(strCons2)
            ' The (1) is the upper bound, so the array holds exactly the two parameters in this
            ' order.
            Param = New WovenServ.SqlParameter((1)) {pMCond, pMCond2}
            ' The grouping option picks the procedure here and the layout family further down, so
            ' both choices follow the same radio button.
            If RbtBuyerwise.Checked = True Then
                ds = ServiceObj.ReturnDatasetFromProcedure("spSelectGlobalBudgets", Param)
            Else
                ds = ServiceObj.ReturnDatasetFromProcedure("spSelectGlobalBudgets2", Param)
            End If
            ' A call that returns no table, or an empty first table, stops here with a message and
            ' no viewer. Only Tables(0) is used after this point.
            If ds.Tables.Count = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            ElseIf ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            Dim frm As New frmRDLCReportViewer
            Dim strNRepPath As String
            ' There are four layouts: buyer-wise or the other grouping, each in a two-year or
            ' single-year form. All of them are loaded from the RDLC folder beside the executable.
            If RbtBuyerwise.Checked = True Then
                If CmbYearType.SelectedIndex = 1 Then
                    strNRepPath = System.Windows.Forms.Application.StartupPath + "\RDLC\" + "TempBudgetVSActual_For2YearsRpt.rdlc"
                Else
                    strNRepPath = System.Windows.Forms.Application.StartupPath + "\RDLC\" + "TempBudgetVSActual_Rpt.rdlc"
                End If
            Else
                If CmbYearType.SelectedIndex = 1 Then
                    strNRepPath = System.Windows.Forms.Application.StartupPath + "\RDLC\" + "RRTempBudgetVSActual_For2YearsRpt.rdlc"
                Else
                    strNRepPath = System.Windows.Forms.Application.StartupPath + "\RDLC\" + "RRTempBudgetVSActual_Rpt.rdlc"
                End If
            End If
            frm.ReportViewer1.LocalReport.ReportPath = strNRepPath

            ' The caption parameters are display strings. An empty box becomes "All", and the
            ' trailing commas are part of the text the report prints.
            Dim Company As New ReportParameter()
            Company.Name = "Company"
            If Len(txtCompany.Text) > 0 Then
                Company.Values.Add("Company :" & txtCompany.Text & ",")

            Else
                Company.Values.Add("Company : All , ")
            End If

            Dim Year As New ReportParameter()
            Year.Name = "Year"
            If Len(DTPyear.Text) > 0 Then
                Year.Values.Add("Year :" & DTPyear.Text)

            Else
                Year.Values.Add("Year : All , ")
            End If

            Dim Buyer As New ReportParameter()
            Buyer.Name = "Buyer"
            If Len(txtbuyer.Text) > 0 Then
                Buyer.Values.Add("Buyer :" & txtbuyer.Text & ",")

            Else
                Buyer.Values.Add("Buyer : All , ")
            End If
            Dim Merchandaiser As New ReportParameter()
            Merchandaiser.Name = "Merchandaiser"
            If Len(txtmerchendiser.Text) > 0 Then
                Merchandaiser.Values.Add("Merchandiser :" & txtmerchendiser.Text & ",")

            Else
                Merchandaiser.Values.Add("Merchandiser : All , ")
            End If

            Dim ChkOFBfrMnth As New ReportParameter()
            ChkOFBfrMnth.Name = "ChkOFBfrMnth"
            ' Month-type index 0 sends "BM" and any other index sends "OM". The same index also
            ' picks which month-flag pattern is built below.
            If CmbmonthType.SelectedIndex = 0 Then
                ChkOFBfrMnth.Values.Add("BM")
            Else
                ChkOFBfrMnth.Values.Add("OM")
            End If

            Dim Country As New ReportParameter()
            Country.Name = "Country"
            If Len(txtCountry.Text) > 0 Then
                Country.Values.Add("Country :" & txtCountry.Text)

            Else
                Country.Values.Add("Country : All ")
            End If

            ' These are twelve parameters, one per month, and each receives the string "True" or
            ' "False".
            Dim Jan As New ReportParameter()
            Jan.Name = "Jan"
            Dim Feb As New ReportParameter()
            Feb.Name = "Feb"
            Dim Mar As New ReportParameter()
            Mar.Name = "Mar"
            Dim Apr As New ReportParameter()
            Apr.Name = "Apr"
            Dim May As New ReportParameter()
            May.Name = "May"
            Dim Jun As New ReportParameter()
            Jun.Name = "Jun"
            Dim Jul As New ReportParameter()
            Jul.Name = "Jul"
            Dim Aug As New ReportParameter()
            Aug.Name = "Aug"
            Dim Sep As New ReportParameter()
            Sep.Name = "Sep"
            Dim Oct As New ReportParameter()
            Oct.Name = "Oct"
            Dim Nov As New ReportParameter()
            Nov.Name = "Nov"
            Dim Dec As New ReportParameter()
            Dec.Name = "Dec"
            ' With month type 1, only the chosen month is set to "False". CmbMonth index 1 maps to
            ' case 0 and sets Jan alone to "False", and index 12 maps to case 11 and sets Dec
            ' alone.
            If CmbmonthType.SelectedIndex = 1 Then
                Select Case CmbMonth.SelectedIndex - 1
                    Case 0
                        Jan.Values.Add("False")
                        Feb.Values.Add("True")
                        Mar.Values.Add("True")
                        Apr.Values.Add("True")
                        May.Values.Add("True")
                        Jun.Values.Add("True")
                        Jul.Values.Add("True")
                        Aug.Values.Add("True")
                        Sep.Values.Add("True")
                        Oct.Values.Add("True")
                        Nov.Values.Add("True")
                        Dec.Values.Add("True")
                    Case 1
                        Jan.Values.Add("True")
                        Feb.Values.Add("False")
                        Mar.Values.Add("True")
                        Apr.Values.Add("True")
                        May.Values.Add("True")
                        Jun.Values.Add("True")
                        Jul.Values.Add("True")
                        Aug.Values.Add("True")
                        Sep.Values.Add("True")
                        Oct.Values.Add("True")
                        Nov.Values.Add("True")
                        Dec.Values.Add("True")
                    Case 2
                        Jan.Values.Add("True")
                        Feb.Values.Add("True")
                        Mar.Values.Add("False")
                        Apr.Values.Add("True")
                        May.Values.Add("True")
                        Jun.Values.Add("True")
                        Jul.Values.Add("True")
                        Aug.Values.Add("True")
                        Sep.Values.Add("True")
                        Oct.Values.Add("True")
                        Nov.Values.Add("True")
                        Dec.Values.Add("True")
                    Case 3
                        Jan.Values.Add("True")
                        Feb.Values.Add("True")
                        Mar.Values.Add("True")
                        Apr.Values.Add("False")
                        May.Values.Add("True")
                        Jun.Values.Add("True")
                        Jul.Values.Add("True")
                        Aug.Values.Add("True")
                        Sep.Values.Add("True")
                        Oct.Values.Add("True")
                        Nov.Values.Add("True")
                        Dec.Values.Add("True")
                    Case 4
                        Jan.Values.Add("True")
                        Feb.Values.Add("True")
                        Mar.Values.Add("True")
                        Apr.Values.Add("True")
                        May.Values.Add("False")
                        Jun.Values.Add("True")
                        Jul.Values.Add("True")
                        Aug.Values.Add("True")
                        Sep.Values.Add("True")
                        Oct.Values.Add("True")
                        Nov.Values.Add("True")
                        Dec.Values.Add("True")
                    Case 5
                        Jan.Values.Add("True")
                        Feb.Values.Add("True")
                        Mar.Values.Add("True")
                        Apr.Values.Add("True")
                        May.Values.Add("True")
                        Jun.Values.Add("False")
                        Jul.Values.Add("True")
                        Aug.Values.Add("True")
                        Sep.Values.Add("True")
                        Oct.Values.Add("True")
                        Nov.Values.Add("True")
                        Dec.Values.Add("True")
                    Case 6
                        Jan.Values.Add("True")
                        Feb.Values.Add("True")
                        Mar.Values.Add("True")
                        Apr.Values.Add("True")
                        May.Values.Add("True")
                        Jun.Values.Add("True")
                        Jul.Values.Add("False")
                        Aug.Values.Add("True")
                        Sep.Values.Add("True")
                        Oct.Values.Add("True")
                        Nov.Values.Add("True")
                        Dec.Values.Add("True")
                    Case 7
                        Jan.Values.Add("True")
                        Feb.Values.Add("True")
                        Mar.Values.Add("True")
                        Apr.Values.Add("True")
                        May.Values.Add("True")
                        Jun.Values.Add("True")
                        Jul.Values.Add("True")
                        Aug.Values.Add("False")
                        Sep.Values.Add("True")
                        Oct.Values.Add("True")
                        Nov.Values.Add("True")
                        Dec.Values.Add("True")
                    Case 8
                        Jan.Values.Add("True")
                        Feb.Values.Add("True")
                        Mar.Values.Add("True")
                        Apr.Values.Add("True")
                        May.Values.Add("True")
                        Jun.Values.Add("True")
                        Jul.Values.Add("True")
                        Aug.Values.Add("True")
                        Sep.Values.Add("False")
                        Oct.Values.Add("True")
                        Nov.Values.Add("True")
                        Dec.Values.Add("True")
                    Case 9
                        Jan.Values.Add("True")
                        Feb.Values.Add("True")
                        Mar.Values.Add("True")
                        Apr.Values.Add("True")
                        May.Values.Add("True")
                        Jun.Values.Add("True")
                        Jul.Values.Add("True")
                        Aug.Values.Add("True")
                        Sep.Values.Add("True")
                        Oct.Values.Add("False")
                        Nov.Values.Add("True")
                        Dec.Values.Add("True")
                    Case 10
                        Jan.Values.Add("True")
                        Feb.Values.Add("True")
                        Mar.Values.Add("True")
                        Apr.Values.Add("True")
                        May.Values.Add("True")
                        Jun.Values.Add("True")
                        Jul.Values.Add("True")
                        Aug.Values.Add("True")
                        Sep.Values.Add("True")
                        Oct.Values.Add("True")
                        Nov.Values.Add("False")
                        Dec.Values.Add("True")
                    Case 11
                        Jan.Values.Add("True")
                        Feb.Values.Add("True")
                        Mar.Values.Add("True")
                        Apr.Values.Add("True")
                        May.Values.Add("True")
                        Jun.Values.Add("True")
                        Jul.Values.Add("True")
                        Aug.Values.Add("True")
                        Sep.Values.Add("True")
                        Oct.Values.Add("True")
                        Nov.Values.Add("True")
                        Dec.Values.Add("False")
                End Select
            Else
                ' Otherwise the flags are cumulative: index n sets the first n months to "False"
                ' and the rest to "True". For example, index 3 gives Jan to Mar "False" and Apr to
                ' Dec "True", and index 12 (the ClearText default) sets all twelve to "False".
                Select Case Val(CmbMonth.SelectedIndex)
                    Case 1
                        Jan.Values.Add("False")
                        Feb.Values.Add("True")
                        Mar.Values.Add("True")
                        Apr.Values.Add("True")
                        May.Values.Add("True")
                        Jun.Values.Add("True")
                        Jul.Values.Add("True")
                        Aug.Values.Add("True")
                        Sep.Values.Add("True")
                        Oct.Values.Add("True")
                        Nov.Values.Add("True")
                        Dec.Values.Add("True")
                    Case 2
                        Jan.Values.Add("False")
                        Feb.Values.Add("False")
                        Mar.Values.Add("True")
                        Apr.Values.Add("True")
                        May.Values.Add("True")
                        Jun.Values.Add("True")
                        Jul.Values.Add("True")
                        Aug.Values.Add("True")
                        Sep.Values.Add("True")
                        Oct.Values.Add("True")
                        Nov.Values.Add("True")
                        Dec.Values.Add("True")
                    Case 3
                        Jan.Values.Add("False")
                        Feb.Values.Add("False")
                        Mar.Values.Add("False")
                        Apr.Values.Add("True")
                        May.Values.Add("True")
                        Jun.Values.Add("True")
                        Jul.Values.Add("True")
                        Aug.Values.Add("True")
                        Sep.Values.Add("True")
                        Oct.Values.Add("True")
                        Nov.Values.Add("True")
                        Dec.Values.Add("True")
                    Case 4
                        Jan.Values.Add("False")
                        Feb.Values.Add("False")
                        Mar.Values.Add("False")
                        Apr.Values.Add("False")
                        May.Values.Add("True")
                        Jun.Values.Add("True")
                        Jul.Values.Add("True")
                        Aug.Values.Add("True")
                        Sep.Values.Add("True")
                        Oct.Values.Add("True")
                        Nov.Values.Add("True")
                        Dec.Values.Add("True")
                    Case 5
                        Jan.Values.Add("False")
                        Feb.Values.Add("False")
                        Mar.Values.Add("False")
                        Apr.Values.Add("False")
                        May.Values.Add("False")
                        Jun.Values.Add("True")
                        Jul.Values.Add("True")
                        Aug.Values.Add("True")
                        Sep.Values.Add("True")
                        Oct.Values.Add("True")
                        Nov.Values.Add("True")
                        Dec.Values.Add("True")
                    Case 6
                        Jan.Values.Add("False")
                        Feb.Values.Add("False")
                        Mar.Values.Add("False")
                        Apr.Values.Add("False")
                        May.Values.Add("False")
                        Jun.Values.Add("False")
                        Jul.Values.Add("True")
                        Aug.Values.Add("True")
                        Sep.Values.Add("True")
                        Oct.Values.Add("True")
                        Nov.Values.Add("True")
                        Dec.Values.Add("True")
                    Case 7
                        Jan.Values.Add("False")
                        Feb.Values.Add("False")
                        Mar.Values.Add("False")
                        Apr.Values.Add("False")
                        May.Values.Add("False")
                        Jun.Values.Add("False")
                        Jul.Values.Add("False")
                        Aug.Values.Add("True")
                        Sep.Values.Add("True")
                        Oct.Values.Add("True")
                        Nov.Values.Add("True")
                        Dec.Values.Add("True")
                    Case 8
                        Jan.Values.Add("False")
                        Feb.Values.Add("False")
                        Mar.Values.Add("False")
                        Apr.Values.Add("False")
                        May.Values.Add("False")
                        Jun.Values.Add("False")
                        Jul.Values.Add("False")
                        Aug.Values.Add("False")
                        Sep.Values.Add("True")
                        Oct.Values.Add("True")
                        Nov.Values.Add("True")
                        Dec.Values.Add("True")
                    Case 9
                        Jan.Values.Add("False")
                        Feb.Values.Add("False")
                        Mar.Values.Add("False")
                        Apr.Values.Add("False")
                        May.Values.Add("False")
                        Jun.Values.Add("False")
                        Jul.Values.Add("False")
                        Aug.Values.Add("False")
                        Sep.Values.Add("False")
                        Oct.Values.Add("True")
                        Nov.Values.Add("True")
                        Dec.Values.Add("True")
                    Case 10
                        Jan.Values.Add("False")
                        Feb.Values.Add("False")
                        Mar.Values.Add("False")
                        Apr.Values.Add("False")
                        May.Values.Add("False")
                        Jun.Values.Add("False")
                        Jul.Values.Add("False")
                        Aug.Values.Add("False")
                        Sep.Values.Add("False")
                        Oct.Values.Add("False")
                        Nov.Values.Add("True")
                        Dec.Values.Add("True")
                    Case 11
                        Jan.Values.Add("False")
                        Feb.Values.Add("False")
                        Mar.Values.Add("False")
                        Apr.Values.Add("False")
                        May.Values.Add("False")
                        Jun.Values.Add("False")
                        Jul.Values.Add("False")
                        Aug.Values.Add("False")
                        Sep.Values.Add("False")
                        Oct.Values.Add("False")
                        Nov.Values.Add("False")
                        Dec.Values.Add("True")
                    Case 12
                        Jan.Values.Add("False")
                        Feb.Values.Add("False")
                        Mar.Values.Add("False")
                        Apr.Values.Add("False")
                        May.Values.Add("False")
                        Jun.Values.Add("False")
                        Jul.Values.Add("False")
                        Aug.Values.Add("False")
                        Sep.Values.Add("False")
                        Oct.Values.Add("False")
                        Nov.Values.Add("False")
                        Dec.Values.Add("False")
                End Select
            End If


            ' The two year parameters are built every time, but they are added to the list only in
            ' two-year mode, so the single-year layouts never receive them.
            Dim CurrYear As New ReportParameter()
            CurrYear.Name = "CurrYear"
            CurrYear.Values.Add(DTPyear.Text)

            Dim DiffYear As New ReportParameter()

            DiffYear.Name = "DiffYear"
            DiffYear.Values.Add(DtpYear2.Text)

            ' SetParameters matches parameters by Name, so their order in this list does not
            ' matter. Every name passed, however, has to be declared in the chosen layout.
            Dim ParamArr As New List(Of ReportParameter)()
            ParamArr.Add(Company)
            ParamArr.Add(Year)
            ParamArr.Add(Buyer)
            ParamArr.Add(Merchandaiser)
            ParamArr.Add(Country)
            ParamArr.Add(Jan)
            ParamArr.Add(Feb)
            ParamArr.Add(Mar)
            ParamArr.Add(Apr)
            ParamArr.Add(May)
            ParamArr.Add(Jun)
            ParamArr.Add(Jul)
            ParamArr.Add(Aug)
            ParamArr.Add(Sep)
            ParamArr.Add(Oct)
            ParamArr.Add(Nov)
            ParamArr.Add(Dec)
            If CmbYearType.SelectedIndex = 1 Then
                ParamArr.Add(CurrYear)
                ParamArr.Add(DiffYear)
            End If
            ' The month-type flag is passed to every layout, whichever year mode is active.
            ParamArr.Add(ChkOFBfrMnth)


            ' The data source name has to equal the dataset name inside the layout. All four
            ' layouts receive this same name and the same first table.
            frm.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("BudgetVsActual_DS_spSelectGlobalBudgets", ds.Tables(0)))

            frm.ReportViewer1.LocalReport.SetParameters(ParamArr)
            ' The viewer form is shown modeless, so several reports can be open at once while this
            ' form stays usable.
            frm.ShowInTaskbar = True
            frm.ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
            frm.ReportViewer1.ZoomPercent = 100
            frm.ReportViewer1.ZoomMode = ZoomMode.[Percent]
            frm.ReportViewer1.RefreshReport()
            frm.Show()
        Catch ex As Exception
            ' Any failure from building the filters through to showing the viewer lands here as a
            ' single message, and the viewer form is not shown.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub butShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butShow.Click
        ' In two-year mode the second year must differ from the first and must not exceed it. With
        ' the first picker at Y, a second year of Y or Y+1 is refused, while Y-1 passes.
        If CmbYearType.SelectedIndex = 1 Then
            If Val(DTPyear.Text) = Val(DtpYear2.Text) Then
                MessageBox.Show("Both Years Should Not Be Same", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If Val(DtpYear2.Text) > Val(DTPyear.Text) Then
                MessageBox.Show("Difference Year Cannot Be Greater Than Current Year", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If
        Print()
    End Sub

    Private Sub txtCompany_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        ' Emptying the box also drops the stored id, so Print stops filtering on a choice the user
        ' has erased. A partial edit keeps the old Tag.
        If Len(Trim(txtCompany.Text)) = 0 Then
            txtCompany.Tag = ""
        End If
    End Sub

    Private Sub txtbuyer_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtbuyer.KeyUp
        ' This matters beyond Print, because the merchandiser and country lookups read the buyer
        ' Tag to narrow their own lists.
        If Len(Trim(txtbuyer.Text)) = 0 Then
            txtbuyer.Tag = ""
        End If
    End Sub

    Private Sub txtmerchendiser_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtmerchendiser.KeyUp
        If Len(Trim(txtmerchendiser.Text)) = 0 Then
            txtmerchendiser.Tag = ""
        End If
    End Sub

    Private Sub txtCountry_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCountry.KeyUp
        If Len(Trim(txtCountry.Text)) = 0 Then
            txtCountry.Tag = ""
        End If
    End Sub

    Private Sub GblbudgetReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ClearText runs first. For a buyer login, the merchandiser box is then filled with the
        ' current user's name and id and disabled, so the user cannot change this filter.
        ClearText()
        Buyerlog = Trim(gblUserDet.blnBuyerlog)
        If Trim(Buyerlog) = "True" Then
            Label3.Enabled = False
            txtmerchendiser.Enabled = False
            txtmerchendiser.Text = gblUserName
            txtmerchendiser.Tag = gblUserId
        End If
    End Sub

    Private Sub CmbYearType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbYearType.SelectedIndexChanged
        ' The second year picker is usable only in two-year mode (index 1). Print still reads its
        ' Text in either mode.
        If CmbYearType.SelectedIndex = 0 Then
            DtpYear2.Enabled = False
        Else
            DtpYear2.Enabled = True
        End If
    End Sub

    Private Sub RbtBMWise_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtBMWise.CheckedChanged
        ' For a buyer login the merchandiser box and its label stay locked whatever option is
        ' chosen. Otherwise they are usable only while this option is checked.
        If Buyerlog <> "True" Then
            If RbtBMWise.Checked = True Then
                txtmerchendiser.Enabled = True
                Label3.Enabled = True
            Else
                txtmerchendiser.Enabled = False
                Label3.Enabled = False
            End If
        End If
    End Sub

    Private Sub RbtBuyerwise_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtBuyerwise.CheckedChanged
        ' Runs whenever this option's state changes, checked or unchecked, and disables the
        ' merchandiser box and its label both times without looking at Checked.
        txtmerchendiser.Enabled = False
        Label3.Enabled = False
    End Sub
End Class
