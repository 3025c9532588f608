' Builds an order confirmation Word document for one IPO number. It runs a joined query over order
' lines, header, company, buyer, season, garment and country tables through the web service's
' ExecuteQuery, and turns the returned XML into a DataSet with GetDataSet. It then opens the
' template .Doc, fills its three tables and saves a copy under LatestReports. Header values such
' as IPO, buyer, address, terms and company come from the first row, while line values such as
' garment, style, quantity, rate, ship date, ship mode and destination are joined across all rows.
' The rest of the partial form reverses order closing or cancelling by updating tblOrderDtl, opens
' lookups on F2/Enter, and dispatches text-mode reports, with the form's Tag choosing the
' behaviour in each case.
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient

Partial Public Class FrmReportSelNew
    Inherits System.Windows.Forms.Form

    '1    S.N.
    '2-    IPO No Date
    '3-    Order No Date
    '4-    Remarks if any
    '5-    Company
    '6-    Our Merchant
    '7-    M/S Buyer (Name and address)
    '8-    Sales Person
    '9-    Our Contact Person
    '10-    Concerned Persons mobile No and Email if any
    '11-    Payment Terms
    '12-    Shipment Period Dt 2 DT
    '13-    Garment Type
    '14-    Style (Description)
    '15-    Season And Country
    '16-    Unit
    '17-    Quantity
    '18 -    Rate
    '19-    Ship mode
    '20-    Shipped qty
    '21-    Invoice No/Dt
    '22-    Balance ship qty
    '23-    Shpi  country
    '24    Delivery Note

    'Modified On 10-oct-2011
    Private Sub OrdConfRptWORD(ByVal IpoNo As Integer)
        Dim objWSService As New WovenServ.WovenService
        Dim wordXmlDocument As New Xml.XmlDocument
        Dim strQuery As String
        Dim strResult As String
        Dim ds As New DataSet
        Dim Strval As String
        Dim Amountbase As Double
        Dim i, J, K, M, N, O, p As Integer

        ' Val of an integer gives the number itself, so an IPO of zero leaves before any query or
        ' Word work is done.
        If VB.Val(IpoNo) = 0 Then Exit Sub

        ' Inner joins mean an order line appears only when its season, garment and country rows
        ' exist and its header matches a company and buyer. Dates come back as dd/mm/yyyy text
        ' through convert style 103, and the IPO number is appended as a number via Val.
        strQuery = " Select OD.Dest,OD.curr,OD.OrderId as OrderId,Company,Buyer, OD.OrderNo as OrderNo, OD.Style as Style,OD.ArtNo as ArtNo," & _
        "B.Buyer,B.Addr1,B.Addr2,B.Area,B.City,B.Pincode,B.Country,B.State, " & _
        " OM.IPONO as IpoNo,convert(varchar(10),OM.IPODt,103) as IpoDt,CO.Country as CountryName,OM.Term1,OM.Term2, S.Season as Season," & _
        "convert(varchar(10),OD.OrderDt,103) as OrderDt,convert(varchar(10),OD.ShipDt,103) as ShipDt,Od.ShipMode,B.Person," & _
        " Convert(varchar(10),OD.ShipDt,103) as ShipDt,G.Garment as Garment,OD.Qty as Qty,Od.Rate,(OD.RATe*OD.Qty) as amt,Od.Unit" & _
                        " From tblOrderDtl OD, tblOrderHdr OM,tblCompanyMst C,  tblBuyerMst B,  tblSeasonMst S,tblGarmentMst  G,tblCountryMst CO " & _
                         " Where OM.CompanyId=C.CompanyId and OM.BuyerId=B.BuyerId and S.SeasonId=OD.SeasonId " & _
                        " and G.GarmentId=Od.GarmentId and OM.Ipono = OD.Ipono And CO.CountryID=Od.CountryID " & _
                        " and OD.Ipono=" & VB.Val(IpoNo)

        ' The service returns an XML node, and its OuterXml string is what GetDataSet parses.
        strResult = objWSService.ExecuteQuery(VB.Trim(strQuery)).OuterXml
        ds = GetDataSet(strResult, "")
        ' Only an empty table collection stops here. A table with zero rows passes on, the first
        ' Rows(0) access inside the Try then raises, and the Catch handles it.
        If ds.Tables.Count = 0 Then
            MsgBox("Records not found", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If

        ' strarr keeps one spare slot at its end: each accepted address line is written into the
        ' last slot and the array then grows by one, so that slot must be trimmed off before use.
        Dim strarr(0) As String
        ' Dir returns empty text when the template is absent, so a zero length means the file is
        ' missing.
        If Len(Dir(Application.StartupPath & "\Templates\OrderConfReport.Doc")) = 0 Then
            MsgBox("Required File Not Found in Following Location," & vbCrLf & Application.StartupPath & "\Templates\OrderConfReport.Doc,Pls Contact Administrator", MsgBoxStyle.Information, "Order Confirmation Report")
            Exit Sub
        End If
        Dim WDDoc As Word.Document
        Dim WDApp As Word.Application
        Dim WDTABLE As Word.Table
        Dim StrVal1 As String
        ' These instances are replaced inside the Try by a fresh ApplicationClass and the opened
        ' template.
        WDApp = New Word.Application
        WDDoc = New Word.Document
        Try
            WDApp = New Word.ApplicationClass
            WDDoc = WDApp.Documents.Open(Filename:=Application.StartupPath & "\Templates\OrderConfReport.Doc")
            ' Word is shown and brought forward before filling, and nothing here closes the
            ' document or quits Word, so it stays open for the user after saving.
            WDApp.Visible = True
            WDApp.ShowMe()
            WDApp.Activate()

            ' Table 1 of the template holds the IPO heading in row 1 and the buyer's contact
            ' person in row 2, column 2.
            WDTABLE = WDDoc.Tables.Item(1)
            WDTABLE.Cell(1, 1).Range.Text = "IPO No - Date : " & Trim(ds.Tables(0).Rows(0).Item("IpoNo")) & " - " & Trim(ds.Tables(0).Rows(0).Item("IpoDt"))
            WDTABLE.Cell(2, 2).Range.Text = Trim(ds.Tables(0).Rows(0).Item("Person"))
            WDTABLE = Nothing

            ' The buyer address is packed into at most four lines from six fields, skipping
            ' blanks, so later lines move up when earlier fields are empty.
            If Trim(ds.Tables(0).Rows(0).Item("Addr1")).Length > 0 Then
                strarr(UBound(strarr)) = Trim(ds.Tables(0).Rows(0).Item("Addr1"))
                ReDim Preserve strarr(UBound(strarr) + 1)
            End If
            If Trim(ds.Tables(0).Rows(0).Item("Addr2")).Length > 0 Then
                strarr(UBound(strarr)) = Trim(ds.Tables(0).Rows(0).Item("Addr2"))
                ReDim Preserve strarr(UBound(strarr) + 1)
            End If

            ' City and pincode are joined with " - " only when both exist, and Area gets a comma
            ' after it only when that part is non-empty; for example Area "North", City "Town",
            ' Pincode "600001" gives "North,Town - 600001".
            If Trim(ds.Tables(0).Rows(0).Item("Area")).Length > 0 Or Trim(ds.Tables(0).Rows(0).Item("City")).Length > 0 Or Trim(ds.Tables(0).Rows(0).Item("Pincode")).Length > 0 Then
                Dim strbuyer As String = ""
                If Trim(ds.Tables(0).Rows(0).Item("City")).Length > 0 And Trim(ds.Tables(0).Rows(0).Item("Pincode")).Length > 0 Then
                    strbuyer = Trim(ds.Tables(0).Rows(0).Item("City")) & " - " & Trim(ds.Tables(0).Rows(0).Item("Pincode"))
                Else
                    strbuyer = Trim(ds.Tables(0).Rows(0).Item("City")) & " " & Trim(ds.Tables(0).Rows(0).Item("Pincode"))
                End If
                If Trim(strbuyer).Length > 0 And Trim(ds.Tables(0).Rows(0).Item("Area")).Length > 0 Then
                    strarr(UBound(strarr)) = Trim(ds.Tables(0).Rows(0).Item("Area")) & "," & strbuyer
                Else
                    strarr(UBound(strarr)) = Trim(ds.Tables(0).Rows(0).Item("Area")) & strbuyer
                End If
                ReDim Preserve strarr(UBound(strarr) + 1)
            End If
            ' State and country are joined with " , " when both are present, otherwise with a
            ' single space, which leaves a leading or trailing space when one is blank.
            If Trim(ds.Tables(0).Rows(0).Item("state")).Length > 0 Or Trim(ds.Tables(0).Rows(0).Item("Country")).Length > 0 Then
                Dim chk As Boolean
                chk = Trim(ds.Tables(0).Rows(0).Item("state")).Length > 0 And Trim(ds.Tables(0).Rows(0).Item("Country")).Length > 0
                If chk = True Then
                    strarr(UBound(strarr)) = Trim(ds.Tables(0).Rows(0).Item("state")) & " , " & Trim(ds.Tables(0).Rows(0).Item("Country"))
                Else
                    strarr(UBound(strarr)) = Trim(ds.Tables(0).Rows(0).Item("state")) & " " & Trim(ds.Tables(0).Rows(0).Item("Country"))
                End If
                ReDim Preserve strarr(UBound(strarr) + 1)
            End If
            ' This drops the spare slot. With no address fields at all the upper bound goes from 0
            ' to -1, an empty array, so rows 3 to 6 all receive empty text.
            ReDim Preserve strarr(UBound(strarr) - 1)
            ' Table 2 takes order number and date, buyer name, the address lines in rows 3 to 6 of
            ' column 3, and then the line-level values.
            WDTABLE = WDDoc.Tables.Item(2)
            WDTABLE.Cell(1, 3).Range.Text = Trim(ds.Tables(0).Rows(0).Item("OrderNo")) & " - " & Trim(ds.Tables(0).Rows(0).Item("OrderDt"))
            WDTABLE.Cell(2, 3).Range.Text = "M/S." & Trim(ds.Tables(0).Rows(0).Item("Buyer"))

            ' Each address row is written even when there is no line for it, so any text left in
            ' the template cell is replaced with "".
            If strarr.Length >= 1 Then
                WDTABLE.Cell(3, 3).Range.Text = strarr(0)
            Else
                WDTABLE.Cell(3, 3).Range.Text = ""
            End If

            If strarr.Length >= 2 Then
                WDTABLE.Cell(4, 3).Range.Text = strarr(1)
            Else
                WDTABLE.Cell(4, 3).Range.Text = ""
            End If

            If strarr.Length >= 3 Then
                WDTABLE.Cell(5, 3).Range.Text = strarr(2)
            Else
                WDTABLE.Cell(5, 3).Range.Text = ""
            End If

            If strarr.Length >= 4 Then
                WDTABLE.Cell(6, 3).Range.Text = strarr(3)
            Else
                WDTABLE.Cell(6, 3).Range.Text = ""
            End If

            'Garment Type
            'Style
            ' Season
            'Unit
            'Qty
            'Rate
            'Amountin Rs
            'Ship Mode
            'Shipped Qty 
            'Invoice No./ Date
            ' B/F Ship Qty
            ' Country
            StrVal1 = ""
            ' Garment names from every order line are joined with " - "; repeated garments are
            ' listed again, not merged.
            For M = 0 To ds.Tables(0).Rows.Count - 1
                If M > 0 Then StrVal1 = Trim(StrVal1) & " - "
                StrVal1 = Trim(StrVal1) & Trim(ds.Tables(0).Rows(M).Item("Garment"))
            Next
            WDTABLE.Cell(7, 3).Range.Text = StrVal1
            StrVal1 = ""
            For N = 0 To ds.Tables(0).Rows.Count - 1
                If N > 0 Then StrVal1 = Trim(StrVal1) & " - "
                ' Each line contributes "Style / ArtNo", and lines are separated by " - ".
                StrVal1 = Trim(StrVal1) & Trim(ds.Tables(0).Rows(N).Item("Style")) & " / " & Trim(ds.Tables(0).Rows(N).Item("ArtNo"))
            Next
            WDTABLE.Cell(8, 3).Range.Text = Trim(StrVal1)
            ' The unit comes from the first line only and prefixes all quantities: unit "PCS" with
            ' quantities 100 and 250 gives "PCS 100 / 250".
            StrVal1 = Trim(ds.Tables(0).Rows(0).Item("Unit"))
            For O = 0 To ds.Tables(0).Rows.Count - 1
                If O > 0 Then StrVal1 = Trim(StrVal1) & " /"
                StrVal1 = Trim(StrVal1) & " " & Trim((VB.Val(ds.Tables(0).Rows(O).Item("Qty")).ToString))
            Next

            ' Quantities go to the row given by COLSEASON. The rows for rates, amount, ship dates
            ' and ship modes are likewise given by named constants, while destinations and terms
            ' use fixed rows 17 and 18.
            WDTABLE.Cell(COLSEASON, 3).Range.Text = Trim(StrVal1)

            StrVal1 = ""
            ' Rates are joined with " / ", and amt, the query's rate times quantity, is summed
            ' over all lines for the total.
            For p = 0 To ds.Tables(0).Rows.Count - 1
                If p > 0 Then StrVal1 = Trim(StrVal1) & " / "
                StrVal1 = Trim(StrVal1) & Trim((VB.Val(ds.Tables(0).Rows(p).Item("Rate")).ToString))
                ' Amountbase is a Double, so fractional amounts are kept. Amounts 10.40 and
                ' 10.40 give 20.80.
                Amountbase = Amountbase + VB.Val(ds.Tables(0).Rows(p).Item("amt"))
            Next
            ' Term2 and the currency from the first row prefix both the rate list and the total.
            ' The total is formatted with two decimals, so amounts 1000 and 525.5 print as
            ' "1525.50" after the prefix.
            WDTABLE.Cell(COLSHIPMODE, 3).Range.Text = Trim(ds.Tables(0).Rows(0).Item("Term2")) & " " & Trim(ds.Tables(0).Rows(0).Item("curr")) & " " & Trim(StrVal1)
            WDTABLE.Cell(COLSHIPPEDQTY, 3).Range.Text = Trim(ds.Tables(0).Rows(0).Item("Term2")) & " " & Trim(ds.Tables(0).Rows(0).Item("curr")) & " " & Format(VB.Val(Amountbase), "#0.00")

            StrVal1 = ""
            ' Ship dates from all lines are joined with " - ". Concatenating the parsed Date turns
            ' it back into text using the current culture's date format.
            For J = 0 To ds.Tables(0).Rows.Count - 1
                If J > 0 Then StrVal1 = Trim(StrVal1) & " - "
                ' The dd/mm/yyyy text is read with a fixed pattern, so the day and month are
                ' read correctly whatever the current culture.
                StrVal1 = Trim(StrVal1) & Date.ParseExact(CStr(ds.Tables(0).Rows(J).Item("ShipDt")), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
            Next
            WDTABLE.Cell(COLINVOICENO, 3).Range.Text = Trim(StrVal1)

            StrVal1 = ""
            ' Ship modes from all lines are joined with " / ".
            For K = 0 To ds.Tables(0).Rows.Count - 1
                If K > 0 Then StrVal1 = Trim(StrVal1) & " / "
                StrVal1 = Trim(StrVal1) & Trim(ds.Tables(0).Rows(K).Item("ShipMode"))
            Next
            WDTABLE.Cell(COLBALANCEQTY, 3).Range.Text = Trim(StrVal1)

            StrVal1 = ""
            ' Each destination is written as "Dest/ CountryName", with lines separated by " - ".
            For i = 0 To ds.Tables(0).Rows.Count - 1
                If i > 0 Then StrVal1 = Trim(StrVal1) & " - "
                StrVal1 = Trim(StrVal1) & Trim(ds.Tables(0).Rows(i).Item("Dest")) & "/ " & Trim(ds.Tables(0).Rows(i).Item("CountryName"))
            Next
            WDTABLE.Cell(17, 3).Range.Text = Trim(StrVal1)

            ' Row 18 takes Term1 from the first row only.
            WDTABLE.Cell(18, 3).Range.Text = Trim(ds.Tables(0).Rows(0).Item("Term1"))
            WDTABLE = Nothing

            ' In table 3, the second cell of row 1 carries the signing line "For " followed by the
            ' company name.
            WDTABLE = WDDoc.Tables.Item(3)
            WDTABLE.Cell(1, 2).Range.Text = "For " & Trim(ds.Tables(0).Rows(0).Item("Company"))
            WDTABLE = Nothing
            ' DoEvents lets pending window messages be handled before the save starts.
            Application.DoEvents()

            ' SaveAs writes the filled document as OrderCR.Doc under LatestReports, and the open
            ' document then points to that file rather than the template.
            WDDoc.SaveAs(Filename:=Application.StartupPath & "\LatestReports\OrderCR.Doc")
            Cursor.Current = Cursors.Default
            MsgBox("Report created SuccessFully", MsgBoxStyle.Information, "Order Confirmation Reports")
        Catch ex As Exception
            ' When the error text contains Word's "already open elsewhere" message, nothing is
            ' shown and no retry is made. For any other error the document is saved under
            ' OrderCRep.Doc instead, a failure of that save is ignored, and the full exception
            ' text is shown.
            If InStr(ex.ToString, "Word cannot save this file because it is already open elsewhere") = 0 Then
                Try
                    WDDoc.SaveAs(Filename:=Application.StartupPath & "\LatestReports\OrderCRep.Doc")
                Catch
                End Try
                MsgBox(ex.ToString, MsgBoxStyle.Information, "OC Reports")
            End If
            ' The cursor is reset on the error path as well as the success path.
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    'Undo Order Closing
    Private Sub CmdUndoOrdClosing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUndoOrdClosing.Click
        ' The update runs only after Rep_Validation passes. The order is picked by the numeric
        ' value of TxtOrderNo.Tag, so a non-numeric tag becomes order id 0.
        If Rep_Validation() = False Then Exit Sub
        Dim objWSService As New WovenServ.WovenService
        Dim strQuery As String
        Dim strResult As String
        strQuery = "Update tblOrderDtl set Closed  = 'N' " & _
                    " Where OrderId = " & VB.Val(TxtOrderNo.Tag) & ""
        ' The message and Clear follow whatever the service returns.
        strResult = objWSService.ExecuteQuery(strQuery).OuterXml
        MsgBox("Undo Order Closed", MsgBoxStyle.Information, "Order Closing")
        Clear()
    End Sub

    Private Sub TxtIpono_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtIpono.KeyDown
        ' F2 and Enter both open a lookup, and the form's Tag picks which one, with OrderIdHelp
        ' used for every tag other than "BuyerApproval" and "CT".
        If e.KeyCode = Windows.Forms.Keys.F2 Or e.KeyCode = Windows.Forms.Keys.Enter Then
            If Me.Tag = "BuyerApproval" Then
                BuyerApprovalHelp()
            ElseIf Me.Tag = "CT" Then
                ShipIPOHelp()
            Else
                OrderIdHelp()
            End If
        End If
    End Sub

    Private Sub TxtSeason_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSeason.KeyDown
        ' The season lookup opens only while TxtSeason.Tag holds no non-zero number, that is,
        ' before a season has been chosen.
        If VB.Val(TxtSeason.Tag) = 0 And (e.KeyCode = Windows.Forms.Keys.F2 Or e.KeyCode = Windows.Forms.Keys.Enter) Then
            Season()
        End If
    End Sub

    Private Sub CmdDosPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDosPrint.Click
        Dim strResult As String
        Dim objWSService As New WovenServ.WovenService

        If Rep_Validation() = False Then Exit Sub
        ' Me.Tag selects the report mode. "PP", "PPS" and "OrderReview" do nothing here, and tags
        ' not listed also fall through with no action.
        Select Case Me.Tag
            Case "CL"
                ModReport.Dos_CheckList(Trim(txtCompany.Tag), Trim(txtBuyerName.Tag), VB.Val(TxtIpono.Text), Trim(TxtOrderNo.Tag), Trim(TxtStyle.Text), VB.Val(TxtOrderNo.Tag), Trim(TxtGarment.Tag))
            Case "Purchase Status of IPONO"
                ModReport.Dos_PurchaseStatuts_OrderWise(VB.Val(TxtOrderNo.Tag))

            Case "PP", "PPS", "OrderReview"
            Case "RAW"
                ModReport.Dos_RawMaterial(Trim(txtCompany.Tag), Trim(txtBuyerName.Tag), VB.Val(TxtIpono.Text), Trim(TxtOrderNo.Tag), Trim(TxtStyle.Text), VB.Val(TxtOrderNo.Tag), Trim(TxtGarment.Tag))
            Case "ProdPlanStatus"
                ModReport.ProductionPlaningReport(TxtOrderNo.Text, VB.Val(TxtOrderNo.Tag), txtCompany.Text, TxtIpono.Text, txtBuyerName.Text, strsd, strdt, TxtStyle.Text, TxtGarment.Text)
            Case "ProdPlan"
                ModReport.ProdPlaningReport(TxtOrderNo.Text, VB.Val(TxtOrderNo.Tag), txtCompany.Text, TxtIpono.Text, txtBuyerName.Text, strsd, strdt, TxtStyle.Text, TxtGarment.Text)
            Case "OrderCancel"
                ' Under "OrderCancel" the button clears the Cancelled flag on the order line whose
                ' OrderId is the numeric value of TxtOrderNo.Tag, then resets the form.
                StrQuery = "Update tblOrderDtl set Cancelled  = 'N' " & _
                        " Where OrderId = " & VB.Val(TxtOrderNo.Tag) & ""
                strResult = objWSService.ExecuteQuery(StrQuery).OuterXml
                MsgBox("Undo Order Cancelled ", MsgBoxStyle.Information, "Order Cancelling")
                Clear()
        End Select
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub


End Class
