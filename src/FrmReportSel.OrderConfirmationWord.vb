' Builds an order confirmation Word document for one IPO number and handles several buttons and
' key presses on the report selection form. OrdConfRptWORD queries order, buyer, season, garment
' and country data through the WovenService query call. It opens a Word template from the
' Templates folder, fills three of its tables and saves the result under LatestReports. The header
' values come from the first row, and the per-line values come from every row joined together. The
' click handlers either reset the Closed or Cancelled flag of the order whose id is in
' TxtOrderNo.Tag, or call a print routine chosen by the form's Tag. The key handlers open lookups
' on F2 or Enter.
Option Strict Off
Option Explicit On

Partial Public Class FrmReportSel
    Inherits System.Windows.Forms.Form

    Private Sub OrdConfRptWORD(ByVal IpoNo As Integer)
        Dim WovenProxy As New WovenServ.WovenService
        Dim StrSql As String
        Dim RepadrX() As String
        Dim RepTop As String
        Dim TotQty As Double
        Dim oXMLDoc As New System.Xml.XmlDocument
        Dim RsRepX As New DataSet

        ' A zero IPO number ends the method without any message.
        If Val(IpoNo) = 0 Then Exit Sub

        ' The query returns one row for each order detail line of the IPO, and the header and
        ' buyer columns repeat on every row, so row 0 supplies them below. The dates come back as
        ' dd/mm/yyyy text through convert style 103.
        StrSql = " Select OD.Dest,OD.curr,OD.OrderId as OrderId,Company,Buyer, OD.OrderNo as OrderNo, OD.Style as Style,OD.ArtNo as ArtNo,B.Buyer,B.Addr1,B.Addr2,B.Area,B.City,B.Pincode,B.Country,B.State,  OM.IPONO as IpoNo,convert(varchar(10),OM.IPODt,103) as IpoDt,CO.Country as CountryName,OM.Term1,OM.Term2, S.Season as Season,convert(varchar(10),OD.OrderDt,103) as OrderDt,convert(varchar(10),OD.ShipDt,103) as ShipDt,Od.ShipMode,B.Person, Convert(varchar(10),OD.ShipDt,103) as ShipDt,G.Garment as Garment,OD.Qty as Qty,Od.Rate,(OD.RATe*OD.Qty) as amt,Od.Unit From tblOrderDtl OD, tblOrderHdr OM,tblCompanyMst C,  tblBuyerMst B,  tblSeasonMst S,tblGarmentMst  G,tblCountryMst CO  Where OM.CompanyId=C.CompanyId and OM.BuyerId=B.BuyerId and S.SeasonId=OD.SeasonId  and G.GarmentId=Od.GarmentId and OM.Ipono = OD.Ipono And CO.CountryID=Od.CountryID  and OD.Ipono=" & Val(IpoNo)

        Dim XmlData As String = Nothing
        ' The returned XML is passed to GetDataSet, and everything after this point reads its
        ' first table.
        XmlData = WovenProxy.ExecuteQuery(Trim(StrSql)).OuterXml
        RsRepX = GetDataSet(XmlData, "")

        ' A result with no tables is reported as no records and stops before Word is started.
        If RsRepX.Tables.Count = 0 Then
            MsgBox("Records not found", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If

        ' RepadrX starts with one empty slot. Each address part below fills the last slot and then
        ' grows the array by one, so there is always one spare slot at the end.
        ReDim RepadrX(0)

        ' Dir gives back no name when the template is missing, so the user is told and Word is
        ' never started.
        If Len(Dir(Application.StartupPath & "\Templates\OrderConfReport.Doc")) = 0 Then
            MsgBox("Required File Not Found in Following Location," & vbCrLf & Application.StartupPath & "\Templates\OCReport.Doc,Pls Contact Administrator", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Order Confirmation Report")
            Exit Sub
        End If
        Dim RepFileX As Word.Application
        Dim DocumentX As Word.Document
        RepFileX = New Word.Application
        DocumentX = New Word.Document

        Dim TblX As Word.Table
        Try
            RepFileX = New Word.Application
            ' The template is opened and shown, so the user can watch the cells being filled.
            DocumentX = RepFileX.Documents.Open(Application.StartupPath & "\Templates\OrderConfReport.Doc")
            RepFileX.Visible = True
            RepFileX.ShowMe()
            RepFileX.Activate()


            ' Table 1 receives the IPO number and date in its first cell and the buyer's contact
            ' person in row 2, column 2.
            TblX = DocumentX.Tables.Item(1)
            TblX.Cell(1, 1).Range.Text = "IPO No - Date : " & Trim(RsRepX.Tables(0).Rows(0).Item("IpoNo")) & " - " & Trim(RsRepX.Tables(0).Rows(0).Item("IpoDt"))
            TblX.Cell(2, 2).Range.Text = Trim(RsRepX.Tables(0).Rows(0).Item("Person"))
            TblX = Nothing

            If Trim(RsRepX.Tables(0).Rows(0).Item("Addr1")).Length > 0 Then
                RepadrX(UBound(RepadrX)) = Trim(RsRepX.Tables(0).Rows(0).Item("Addr1"))
                ReDim Preserve RepadrX(UBound(RepadrX) + 1)
            End If
            If Trim(RsRepX.Tables(0).Rows(0).Item("Addr2").ToString).Length > 0 Then
                RepadrX(UBound(RepadrX)) = Trim(RsRepX.Tables(0).Rows(0).Item("Addr2").ToString)
                ReDim Preserve RepadrX(UBound(RepadrX) + 1)
            End If
            ' The city and pincode are joined with " - " only when both are present. For example,
            ' Area "X", City "C" and Pincode "P" give "X,C - P". City "C" with no pincode gives "C
            ' " alone.
            If Trim(RsRepX.Tables(0).Rows(0).Item("Area").ToString).Length > 0 Or Trim(RsRepX.Tables(0).Rows(0).Item("City")).Length > 0 Or Trim(RsRepX.Tables(0).Rows(0).Item("Pincode")).Length > 0 Then
                Dim cpin As String
                cpin = ""
                If Trim(RsRepX.Tables(0).Rows(0).Item("City")).Length > 0 And Trim(RsRepX.Tables(0).Rows(0).Item("Pincode")).Length > 0 Then
                    cpin = Trim(RsRepX.Tables(0).Rows(0).Item("City")) & " - " & Trim(RsRepX.Tables(0).Rows(0).Item("Pincode"))
                Else
                    cpin = Trim(RsRepX.Tables(0).Rows(0).Item("City")) & " " & Trim(RsRepX.Tables(0).Rows(0).Item("Pincode"))
                End If
                If Trim(cpin).Length > 0 And Trim(RsRepX.Tables(0).Rows(0).Item("Area").ToString).Length > 0 Then
                    RepadrX(UBound(RepadrX)) = Trim(RsRepX.Tables(0).Rows(0).Item("Area").ToString) & "," & cpin
                Else
                    RepadrX(UBound(RepadrX)) = Trim(RsRepX.Tables(0).Rows(0).Item("Area").ToString) & cpin
                End If
                ReDim Preserve RepadrX(UBound(RepadrX) + 1)
            End If

            ' The state and country are joined with " , " when both exist. Otherwise, whichever
            ' one is present is used, with a space beside it.
            If Trim(RsRepX.Tables(0).Rows(0).Item("state").ToString).Length > 0 Or Trim(RsRepX.Tables(0).Rows(0).Item("Country")).Length > 0 Then
                If Trim(RsRepX.Tables(0).Rows(0).Item("state").ToString).Length > 0 And Trim(RsRepX.Tables(0).Rows(0).Item("Country")).Length > 0 Then
                    RepadrX(UBound(RepadrX)) = Trim(RsRepX.Tables(0).Rows(0).Item("state").ToString) & " , " & Trim(RsRepX.Tables(0).Rows(0).Item("Country"))
                Else
                    RepadrX(UBound(RepadrX)) = Trim(RsRepX.Tables(0).Rows(0).Item("state").ToString) & " " & Trim(RsRepX.Tables(0).Rows(0).Item("Country"))
                End If
                ReDim Preserve RepadrX(UBound(RepadrX) + 1)
            End If
            ' This drops the spare slot. With no address parts at all, the bound becomes -1 and
            ' the array is empty, so every address cell below is blanked.
            ReDim Preserve RepadrX(UBound(RepadrX) - 1)

            ' IPO Starting Page
            TblX = DocumentX.Tables.Item(2)
            TblX.Cell(1, 3).Range.Text = Trim(RsRepX.Tables(0).Rows(0).Item("OrderNo")) & " - " & Trim(RsRepX.Tables(0).Rows(0).Item("OrderDt"))
            TblX.Cell(2, 3).Range.Text = "M/S." & Trim(RsRepX.Tables(0).Rows(0).Item("Buyer"))
            ' At most four address lines can be built, one per block above, so rows 3 to 6 of
            ' column 3 hold all of them and missing lines are written as empty.
            If RepadrX.Length >= 1 Then
                TblX.Cell(3, 3).Range.Text = RepadrX(0)
            Else
                TblX.Cell(3, 3).Range.Text = ""
            End If

            If RepadrX.Length >= 2 Then
                TblX.Cell(4, 3).Range.Text = RepadrX(1)
            Else
                TblX.Cell(4, 3).Range.Text = ""
            End If
            If RepadrX.Length >= 3 Then
                TblX.Cell(5, 3).Range.Text = RepadrX(2)
            Else
                TblX.Cell(5, 3).Range.Text = ""
            End If
            If RepadrX.Length >= 4 Then
                TblX.Cell(6, 3).Range.Text = RepadrX(3)
            Else
                TblX.Cell(6, 3).Range.Text = ""
            End If

            RepTop = ""
            ' The garments of all rows are joined. Because RepTop is trimmed before each append,
            ' the trailing space of " - " is lost: "Shirt" and "Trouser" give "Shirt -Trouser".
            For I As Integer = 0 To RsRepX.Tables(0).Rows.Count - 1

                If I > 0 Then
                    RepTop = Trim(RepTop) & " - "
                End If

                RepTop = Trim(RepTop) & Trim(RsRepX.Tables(0).Rows(I).Item("Garment"))
            Next

            TblX.Cell(7, 3).Range.Text = RepTop


            RepTop = ""
            ' Each row contributes "Style / ArtNo", and rows are separated the same way as the
            ' garments.
            For i As Integer = 0 To RsRepX.Tables(0).Rows.Count - 1
                If i > 0 Then
                    RepTop = Trim(RepTop) & " - "
                End If
                RepTop = Trim(RepTop) & Trim(RsRepX.Tables(0).Rows(i).Item("Style")) & " / " & Trim(RsRepX.Tables(0).Rows(i).Item("ArtNo"))
            Next
            TblX.Cell(8, 3).Range.Text = Trim(RepTop)
            ' The unit comes from the first row and is followed by every quantity. Quantities 500
            ' and 300 with unit "PCS" trace to "PCS 500", then "PCS 500 /", then "PCS 500 / 300".
            RepTop = Trim(RsRepX.Tables(0).Rows(0).Item("Unit"))
            For i As Integer = 0 To RsRepX.Tables(0).Rows.Count - 1
                If i > 0 Then
                    RepTop = Trim(RepTop) & " /"
                End If
                RepTop = Trim(RepTop) & " " & Trim(Val(RsRepX.Tables(0).Rows(i).Item("Qty")).ToString)
            Next
            TblX.Cell(10, 3).Range.Text = Trim(RepTop)

            RepTop = ""
            ' The rates are joined with " /" after trimming. TotQty adds up the amt column, which
            ' is rate times quantity per row. Rates 2.5 and 3 on quantities 500 and 300 give 1250
            ' + 900 = 2150.
            For i As Integer = 0 To RsRepX.Tables(0).Rows.Count - 1
                If i > 0 Then
                    RepTop = Trim(RepTop) & " / "
                End If
                RepTop = Trim(RepTop) & Trim(Val(RsRepX.Tables(0).Rows(i).Item("Rate")).ToString)
                TotQty = TotQty + Val(RsRepX.Tables(0).Rows(i).Item("amt"))
            Next
            TblX.Cell(11, 3).Range.Text = Trim(RsRepX.Tables(0).Rows(0).Item("Term2")) & " " & Trim(RsRepX.Tables(0).Rows(0).Item("curr")) & " " & Trim(RepTop)
            ' Row 12 shows the summed amount, prefixed by Term2 and the currency, with two
            ' decimals: 2150 becomes "2150.00".
            TblX.Cell(12, 3).Range.Text = Trim(RsRepX.Tables(0).Rows(0).Item("Term2")) & " " & Trim(RsRepX.Tables(0).Rows(0).Item("curr")) & " " & Format(Val(TotQty), "#0.00")

            RepTop = ""
            ' ParseExact throws on any other text shape, which sends control to the Catch block.
            ' The parsed Date is turned back into text by the concatenation, so its shown form
            ' follows the current culture.
            For i As Integer = 0 To RsRepX.Tables(0).Rows.Count - 1
                If i > 0 Then
                    RepTop = Trim(RepTop) & " - "
                End If
                ' ShipDt arrives as dd/mm/yyyy text (SQL style 103) and is parsed with that
                ' exact pattern.
                RepTop = Trim(RepTop) & Date.ParseExact(Trim(RsRepX.Tables(0).Rows(i).Item("ShipDt").ToString), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
            Next
            TblX.Cell(13, 3).Range.Text = Trim(RepTop)

            RepTop = ""
            ' The ship modes of all rows are joined for row 14.
            For i As Integer = 0 To RsRepX.Tables(0).Rows.Count - 1
                If i > 0 Then
                    RepTop = Trim(RepTop) & " / "
                End If
                RepTop = Trim(RepTop) & Trim(RsRepX.Tables(0).Rows(i).Item("ShipMode"))
            Next
            TblX.Cell(14, 3).Range.Text = Trim(RepTop)

            RepTop = ""
            ' Each row gives "Dest/ CountryName", and the rows are joined for row 17. Row 18 then
            ' takes Term1 from the first row.
            For i As Integer = 0 To RsRepX.Tables(0).Rows.Count - 1
                If i > 0 Then
                    RepTop = Trim(RepTop) & " - "
                End If
                RepTop = Trim(RepTop) & Trim(RsRepX.Tables(0).Rows(i).Item("Dest")) & "/ " & Trim(RsRepX.Tables(0).Rows(i).Item("CountryName"))
            Next
            TblX.Cell(17, 3).Range.Text = Trim(RepTop)
            TblX.Cell(18, 3).Range.Text = Trim(RsRepX.Tables(0).Rows(0).Item("Term1"))
            TblX = Nothing

            ' Table 3 holds the signature line, which names the company from the first row.
            TblX = DocumentX.Tables.Item(3)
            TblX.Cell(1, 2).Range.Text = "For " & Trim(RsRepX.Tables(0).Rows(0).Item("Company"))
            TblX = Nothing


            ' Pending window messages are processed before the save, while Word stays open and
            ' visible.
            Application.DoEvents()
            ' SaveAs writes the filled document to the LatestReports path, so the template file on
            ' disk keeps its blank cells.
            DocumentX.SaveAs(Application.StartupPath & "\LatestReports\OrderCR.Doc")

            System.Windows.Forms.Cursor.Current = Cursors.Default
            MsgBox("Report created SuccessFully", MsgBoxStyle.Information, "Order Confirmation Reports")
        Catch ex As Exception
            ' For any failure other than Word's "already open elsewhere" message, whatever was
            ' filled so far is saved under a second name and the full exception text is shown. For
            ' that message, only the cursor is reset.
            If InStr(ex.ToString, "Word cannot save this file because it is already open elsewhere") = 0 Then
                DocumentX.SaveAs(Application.StartupPath & "\LatestReports\OrderCRep.Doc")
                MsgBox(ex.ToString, MsgBoxStyle.Information, "OC Reports")
            End If
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' After Rep_Validation passes, this sets Closed to 'N' for the OrderId held in TxtOrderNo.Tag
    ''' and then clears the form.
    ''' </summary>
    Private Sub CmdUndoOrdClosing_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdUndoOrdClosing.Click
        If Rep_Validation = False Then Exit Sub
        Dim StrSql, RetValue As String
        Dim WovenProxy As New WovenServ.WovenService

        StrSql = "Update tblOrderDtl set Closed  = 'N' " & " Where OrderId = " & Val(TxtOrderNo.Tag) & ""
        RetValue = WovenProxy.ExecuteQuery(StrSql).OuterXml
        MsgBox("Undo Order Closed", MsgBoxStyle.Information, "Order Closing")
        Clear()
    End Sub

    Private Sub TxtIpono_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TxtIpono.KeyDown
        ' F2 or Enter opens a lookup chosen by the form's Tag: the buyer approval help, the
        ' shipment IPO help for "CT", or the order id help for any other tag.
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Or eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then
            If Me.Tag = "BuyerApproval" Then
                BuyerApprovalHelp()
            ElseIf Me.Tag = "CT" Then
                ShipIPOHelp()
            Else
                OrderIdHelp()
            End If
        End If

    End Sub

    Private Sub TxtSeason_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TxtSeason.KeyDown
        ' The season lookup opens only while the numeric value of TxtSeason.Tag is zero.
        If Val(TxtSeason.Tag) = 0 And (eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Or eventArgs.KeyCode = System.Windows.Forms.Keys.Enter) Then Season()
    End Sub

    Private Sub CmdDosPrint_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CmdDosPrint.Click
        Dim RetValue As String
        Dim WovenProxy As New WovenServ.WovenService

        If Rep_Validation = False Then Exit Sub

        ' The form's Tag chooses the print routine. The tags "PP", "PPS", "OrderReview" and any
        ' unlisted tag run nothing.
        Select Case Me.Tag
            Case "CL"
                Dos_CheckList(Trim(txtCompany.Tag), Trim(txtBuyerName.Tag), Val(TxtIpono.Text), Trim(TxtOrderNo.Tag), Trim(TxtStyle.Text), Val(TxtOrderNo.Tag), Trim(TxtGarment.Tag))
            Case "Purchase Status of IPONO"
                Dos_PurchaseStatuts_OrderWise(Val(TxtOrderNo.Tag))
            Case "PP", "PPS", "OrderReview"
            Case "RAW"
                Dos_RawMaterial(Trim(txtCompany.Tag), Trim(txtBuyerName.Tag), Val(TxtIpono.Text), Trim(TxtOrderNo.Tag), Trim(TxtStyle.Text), Val(TxtOrderNo.Tag), Trim(TxtGarment.Tag))
            Case "ProdPlanStatus"
                ProductionPlaningReport(TxtOrderNo.Text, Val(TxtOrderNo.Tag), txtCompany.Text, TxtIpono.Text, txtBuyerName.Text, strsd, strdt, TxtStyle.Text, TxtGarment.Text)
            Case "ProdPlan"
                ProdPlaningReport(TxtOrderNo.Text, Val(TxtOrderNo.Tag), txtCompany.Text, TxtIpono.Text, txtBuyerName.Text, strsd, strdt, TxtStyle.Text, TxtGarment.Text)
            Case "OrderCancel"
                ' This sets Cancelled back to 'N' for the OrderId in TxtOrderNo.Tag and then
                ' clears the form.
                StrQuery = "Update tblOrderDtl set Cancelled  = 'N' " & " Where OrderId = " & Val(TxtOrderNo.Tag) & ""
                RetValue = WovenProxy.ExecuteQuery(StrQuery).OuterXml
                MsgBox("Undo Order Cancelled ", MsgBoxStyle.Information, "Order Cancelling")
                Clear()
            Case Else
        End Select


    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
